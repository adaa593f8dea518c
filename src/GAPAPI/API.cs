/*
 * Shared definitions for a client that talks to the GAP service over net.pipe addresses. API
 * builds the pipe address from a service name and a process id, and it classifies file names by
 * suffix. The structs are plain data passed between client and service. The ToString overrides
 * show only a payload or status and never Result.Details, and most of them turn null fields or
 * arrays into empty text. ModuleExportSpec is the one struct with behaviour: its setters fill in
 * per-module and per-sheet export settings before the spec is sent.
 */
using System;
using System.ServiceModel;

namespace GAPAPI {
  /// <summary>
  /// Shared constants and helpers for locating the GAP service and recognising its file names.
  /// </summary>
  public static class API {
    /// <summary>
    /// Default service name used by Uri(Int32); Uri(String, Int32) accepts any other name.
    /// </summary>
    public const String SERVICE_NAME = "APIService";
    public const String TEMPLATE_DOT_EXTENSION = ".Template";
    /// <summary>
    /// The extension without its dot; IsProjectFileName works only with the dotted forms.
    /// </summary>
    public const String PROJECT_EXTENSION = "GAP4";
    public const String PROJECT_DOT_EXTENSION = ".GAP4";
    public const String PROJECT_EXTENSION_3_0 = "GAP3";
    public const String PROJECT_DOT_EXTENSION_3_0 = ".GAP3";
    /// <summary>
    /// Suffix appended to a project extension; IsProjectFileName accepts both the plain and the
    /// suffixed forms.
    /// </summary>
    public const String PROJECT_XMANIFEST = "$";
    public const String MODULE_GROUP_SEPARATOR = "/";
    /// <summary>
    /// A verbatim string, so this is a single backslash character.
    /// </summary>
    public const String MODULE_GROUP_TERMINATOR = @"\";
    public const String REFERENCE_SEPARATOR = ":";
    public const String ALIAS_SEPARATOR = "@";
    public static String Uri(Int32 processId) {
      return Uri(SERVICE_NAME, processId);
    }
    public static String Uri(String serviceName, Int32 processId) {
      // The process id forms the last path segment, so different ids give different addresses
      // under the same service name.
      return String.Format("net.pipe://localhost/GAP/{0}/{1}", serviceName, processId);
    }
    public static Boolean IsTemplateFileName(String fileName) {
      // Case-insensitive, so "x.TEMPLATE" counts as a template. A null fileName throws.
      return fileName.EndsWith(TEMPLATE_DOT_EXTENSION, StringComparison.InvariantCultureIgnoreCase);
    }
    /// <summary>
    /// Accepts .GAP4, .GAP3 and either one followed by $, all case-insensitive.
    /// </summary>
    public static Boolean IsProjectFileName(String fileName) {
      // Each test is a plain suffix match, so "Plan.gap4$" fails the first test but passes the
      // second; a null fileName throws on the first call.
      return fileName.EndsWith(PROJECT_DOT_EXTENSION, StringComparison.InvariantCultureIgnoreCase)
        || fileName.EndsWith(PROJECT_DOT_EXTENSION + PROJECT_XMANIFEST, StringComparison.InvariantCultureIgnoreCase)
        || fileName.EndsWith(PROJECT_DOT_EXTENSION_3_0, StringComparison.InvariantCultureIgnoreCase)
        || fileName.EndsWith(PROJECT_DOT_EXTENSION_3_0 + PROJECT_XMANIFEST, StringComparison.InvariantCultureIgnoreCase);
    }
  }
  /// <summary>
  /// Outcome of every service call. The other result structs wrap one of these with a payload, and
  /// the payload is meaningful only when ResultCode is SUCCESS.
  /// </summary>
  public struct Result {
    public ResultCode ResultCode;
    public String Details;
    /// <summary>
    /// Shows only the code; Details is left out of the text.
    /// </summary>
    public override string ToString() {
      return String.Format("{0}", this.ResultCode);
    }
  }
  public struct BooleanResult {
    public Result Result;
    public Boolean Value;
    public override string ToString() {
      // Shows the payload alone, whatever ResultCode says; none of the wrapper ToString overrides
      // in this file reads Result.
      return String.Format("{0}", this.Value);
    }
  }
  public struct IntegerResult {
    public Result Result;
    public Int32 Value;
    public override string ToString() {
      // String.Format renders the integer with the current culture's formatting.
      return String.Format("{0}", this.Value);
    }
  }
  public struct StringResult {
    public Result Result;
    public String Value;
    public override string ToString() {
      // Returns null when Value is null.
      return this.Value;
    }
  }
  public struct StringArrayResult {
    public Result Result;
    public String[] Value;
    public override string ToString() {
      // Value must not be null here, because String.Join throws on a null array.
      return String.Join(",", Value);
    }
  }
  public struct PublicationDetail {
    public String Revision;
    public String Date;
    public String cdrTimestamp;
    public String Approval;
    public String Description;
    public override string ToString() {
      // A detail with no Revision prints as empty text rather than throwing.
      return this.Revision ?? "";
    }
  }
  public struct PublicationsResult {
    public Result Result;
    public PublicationDetail[] Value;
    public override string ToString() {
      // Joins each detail's Revision, so revisions "A" and "B" give "A,B"; a null array gives
      // empty text.
      return this.Value == null ? "" : String.Join(",", this.Value);
    }
  }
  public struct TemplatePropertiesResult {
    public Result Result;
    public TemplateProperties Value;
    public override string ToString() {
      // Shows only the payload, formatted through its own ToString.
      return String.Format("{0}", this.Value);
    }
  }
  public struct CompletenessDetail {
    public Status Status;
    public string ItemName;
    public string Module;
    public string Sheet;
    public string UserBlock;
    public string Value;
    public string Message;
    public override string ToString() {
      // Only Status is shown; the item, location, value and message fields are left out.
      return String.Format("{0}", this.Status);
    }
  }
  public struct CompletenessResult {
    public Result Result;
    public Boolean Passed;
    public CompletenessDetail[] Details;
    public override string ToString() {
      // Shows the pass flag only; the Details are not listed.
      return String.Format("{0}", this.Passed);
    }
  }
  public struct ModuleExportSpec {
    /// <summary>
    /// Member order defines the underlying numeric values, so reordering changes what is sent to
    /// the service.
    /// </summary>
    public enum BuildProtection { Default, BuildDisabled, BuildEnabled }
    /// <summary>
    /// ReadOnly is the first member and so the zero value, which means a default-initialised spec
    /// starts with both edit protections set to ReadOnly.
    /// </summary>
    public enum EditProtection { ReadOnly, UnChanged }
    /// <summary>
    /// Default is the zero value, so a newly allocated SheetVisibility array holds Default for
    /// every sheet until a setter changes it.
    /// </summary>
    public enum Visibility { Default, Hidden, Visible }
    public String ModuleName;
    public EditProtection ModuleEditProtection;
    public BuildProtection ModuleBuildProtection;
    public Visibility[] SheetVisibility;
    public EditProtection ParameterizationEditProtection;
    /// <summary>
    /// These setters change the struct in place; if one is called on a copy, such as a value read
    /// from a list or a property, the original is left unchanged.
    /// </summary>
    public void SetEditProtectionReadOnly() { ModuleEditProtection = EditProtection.ReadOnly; }
    public void SetEditProtectionUnChanged() { ModuleEditProtection = EditProtection.UnChanged; }
    public void SetBuildProtectionDefault() { ModuleBuildProtection = BuildProtection.Default; }
    public void SetBuildDisabled() { ModuleBuildProtection = BuildProtection.BuildDisabled; }
    public void SetBuildEnabled() { ModuleBuildProtection = BuildProtection.BuildEnabled; }
    /// <summary>
    /// sheetNumber is 1-based. SheetVisibility must be allocated with at least sheetNumber entries
    /// first, otherwise this throws.
    /// </summary>
    public void SetSheetVisibilityDefault(Int32 sheetNumber) { SheetVisibility[sheetNumber - 1] = ModuleExportSpec.Visibility.Default; }
    /// <summary>
    /// Sheet 3 writes index 2; a null SheetVisibility throws NullReferenceException.
    /// </summary>
    public void SetSheetHidden(Int32 sheetNumber) { SheetVisibility[sheetNumber - 1] = ModuleExportSpec.Visibility.Hidden; }
    public void SetSheetVisible(Int32 sheetNumber) { SheetVisibility[sheetNumber - 1] = ModuleExportSpec.Visibility.Visible; }
    public void SetParameterizationEditProtectionReadOnly() { ParameterizationEditProtection = EditProtection.ReadOnly; }
    public void SetParameterizationEditProtectionUnChanged() { ParameterizationEditProtection = EditProtection.UnChanged; }
  }
  public struct DatabaseImportDetail {
    public Status Status;
    public string ItemName;
    public string Module;
    public string Sheet;
    public string UserBlock;
    public string Value;
    public string Message;
    public override string ToString() {
      return String.Format("{0}", this.Status);
    }
  }
  public struct DatabaseImportResult {
    public Result Result;
    public DatabaseImportDetail[] Details;
    public override string ToString() {
      // A null array gives empty text; otherwise the statuses are joined with commas.
      return this.Details == null ? "" : String.Join(",", this.Details);
    }
  }
  public struct ImportTunableDetail {
    public String Name; // GAP name of the component corrected or ignored.
    public Status Status;
    public String Category;
    public String BlockName;
    public String Field;
    public String Module;
    public String Sheet;
    public String GAPValue;
    public String ImportValue;
    public String Range;
    public String Message;
    public override string ToString() {
      // A null Name prints as empty text.
      return this.Name ?? "";
    }
  }
  public struct ImportTunablesResult {
    public Result Result;
    public ImportTunableDetail[] Details;
    public override string ToString() {
      // Each detail contributes its Name and the names are joined with commas; a null array gives
      // empty text.
      return this.Details == null ? "" : String.Join(",", this.Details);
    }
  }
  /// <summary>
  /// Rectangle given by a corner at X, Y with width W and height H.
  /// </summary>
  public struct Bounds {
    public Int32 X;
    public Int32 Y;
    public Int32 W;
    public Int32 H;
    public override string ToString() {
      // Each doubled brace prints as a literal brace, so X=1, Y=2, W=3, H=4 gives "{X = 1 Y = 2 W
      // = 3 H = 4}".
      return String.Format("{{X = {0} Y = {1} W = {2} H = {3}}}", X, Y, W, H);
    }
  }
  public struct BoundsResult {
    public Result Result;
    public Bounds Value;
    public override string ToString() {
      // Formats the nested Bounds through its own ToString, giving the braced form.
      return String.Format("{0}", this.Value);
    }
  }
  public struct ProjectProperties {
    public string Name;
    public Boolean ExternalMode;
    public string CoverSheetSize;
    public string Title;
    public string CompanyName;
    public string CompanyInfo;
    public string ProjectNumber;
    public string ItemNumber;
    public string CodeIdentNo;
    public string Comments;
    public string CoverSheetNotice;
    public Boolean IsPublished;
    public Boolean HasBeenPublished;
    public string LastPublishRevision;
    public string LastPublishDate;
    public string LastSaveDate;
    public string CdrTimestamp;
    public string DefaultCdrFileSpec;
    public string EffectiveCdrFileName;
    public string CoderExecutablePath;
    public string NetsimCoderExecutablePath;
    public string NetSimCE_ExecutablePath;
    public string NetSimCE_Options;
    public override string ToString() {
      // Returns Name itself, which can be null.
      return this.Name;
    }
  }
  public struct ProjectPropertiesResult {
    public Result Result;
    public ProjectProperties Value;
    public override string ToString() {
      // ProjectProperties.ToString can return null, but String.Format writes a null result as
      // empty text, so this never returns null.
      return String.Format("{0}", this.Value);
    }
  }
  public struct ModuleProperties {
    public string Name;
    public Int32 NumSheets;
    public string CoverSheetSize;
    public string Title;
    public string CompanyName;
    public string CompanyInfo;
    public string ProjectNumber;
    public string ItemNumber;
    public string CodeIdentNo;
    public string Comments;
    public string CoverSheetNotice;
    public string SheetNotice;
    public Boolean IsPublished;
    public Boolean HasBeenPublished;
    public string LastPublishRevision;
    public string LastPublishDate;
    public string LastSaveDate;
    public string CdrTimestamp;
    public Int32 SavesSinceLastPublish;
    public Int32 SavesSinceNew;
    public string ExternalBaseTimestamp;
    public string ExternalDirectory;
    public string EffectiveExternalFilename;
    public Boolean IsReadOnly;
    public Boolean HasPassword;
    public Boolean IsLocked;
    public Boolean DisallowBuildWhenLocked;
    public override string ToString() {
      // Returns Name itself, which can be null.
      return this.Name;
    }
  }
  public struct ModulePropertiesResult {
    public Result Result;
    public ModuleProperties Value;
    public override string ToString() {
      // String.Format calls ModuleProperties.ToString, so a null Name comes out as empty text.
      return String.Format("{0}", this.Value);
    }
  }
  public struct SheetProperties {
    public string Category;
    public string Description;
    public string LongDescription;
    public string Comments;
    public string SizeName;
    public Bounds DrawingBounds;
    public String LastPublishRevision;
    public String LastPublishDate;
    public String LastSaveDate;
    public String CdrTimestamp;
    public Int32 SavesSinceLastPublish;
    public Int32 SavesSinceNew;
    public Boolean AllowViewWhenLocked;
    public override string ToString() {
      // A null Category or Description is concatenated as empty text.
      return Category + " (" + Description + ")";
    }
  }
  public struct SheetPropertiesResult {
    public Result Result;
    public SheetProperties Value;
    public override string ToString() {
      return String.Format("{0}", this.Value);
    }
  }
  public struct BlockProperties {
    public string Name;
    public string Type;
    public Boolean IsHardwareBlock;
    public string Category;
    public string BlockName;
    public string Rategroup;
    public string DataType;
    public string UserDefaultValue;
    public string ExpectedReferenceValue;
    public string Description;
    public string Group;
    public string Usage;
    public string Units;
    public string DocumentationStyle;
    public Boolean IsDescriptionShown;
    public Boolean IsGroupShown;
    public Boolean IsUsageShown;
    public Boolean IsUnitsShown;
    public Boolean SuppressInputEncapsulationWarnings;
    public Boolean SuppressOutputEncapsulationWarnings;
    public string Module;
    public string Sheet;
    public Int32 SheetNumber;
    public Int32 X;
    public Int32 Y;
    public Int32 W;
    public Int32 H;
    public Boolean IsSpecialShape;
    public Boolean SupportsMinimumWidth;
    public Int32 MinimumWidth;
    public override string ToString() {
      // A null Name or Type is concatenated as empty text; for example, Name "B1" with Type "T"
      // prints "B1 (T)".
      return Name + " (" + Type + ")";
    }
  }
  public struct BlockPropertiesResult {
    public Result Result;
    public BlockProperties Value;
    public override string ToString() {
      return String.Format("{0}", this.Value);
    }
  }
  public struct FieldProperties {
    public string Name;
    public string FullName;
    public string BlockName;
    public string DataType;
    public string UserDefaultValue;
    public string ExpectedReferenceValue;
    public Boolean IsShown;
    public Boolean IsConnectedByLink;
    public Boolean HasInvertBubble;
    public Boolean IsInputField;
    public string Value;
    public Boolean IsReference;
    public Int32 NumReferences;
    public Int32 RepeatNumber;
    public Int32 GroupRepeatNumber;
    /// <summary>
    /// Shows the full field name with its data type, for example a name such as BLK.IN followed by
    /// the type in parentheses.
    /// </summary>
    public override string ToString() {
      return FullName + " (" + DataType + ")";
    }
  }
  public struct FieldPropertiesResult {
    public Result Result;
    public FieldProperties Value;
    public override string ToString() {
      return String.Format("{0}", this.Value);
    }
  }
  public struct ErrorDetail {
    public Status Status;
    public string ItemName;
    public string Value;
    public string Message;
    public override string ToString() {
      // Only Status is shown, not the item, value or message.
      return String.Format("{0}", this.Status);
    }
  }
  public struct ErrorResult {
    public Result Result;
    public ErrorDetail[] Value;
    public override string ToString() {
      // A null array gives empty text; otherwise the statuses are joined with commas.
      return this.Value == null ? "" : String.Join(",", this.Value);
    }
  }
}
