/*
 * Client-side definitions for reaching the tool's automation service. API builds the per-process
 * net.pipe address and recognises template and project file names by suffix. The structs carry
 * data and status values between the caller and the service. Each result wrapper pairs a status
 * with one payload, and its ToString prints only that payload or status. Several overrides call
 * ToString or string.Join directly, so they throw on null fields or arrays. ModuleExportSpec holds
 * export settings that its setters fill in before the spec is used.
 */
using System.ServiceModel;

namespace GAPAPI
{
    /// <summary>
    /// Shared names and helpers for the tool's automation interface.
    /// </summary>
    public static class API
    {
        /// <summary>
        /// Default service name for Uri(int); the other overload accepts any name.
        /// </summary>
        public const string SERVICE_NAME = "APIService";
        public const string TEMPLATE_DOT_EXTENSION = ".Template";
        /// <summary>
        /// The extension without its dot; the dotted form follows on the next line.
        /// </summary>
        public const string PROJECT_EXTENSION = "GAP3";
        public const string PROJECT_DOT_EXTENSION = ".GAP3";
        /// <summary>
        /// Suffix appended after the project extension, so IsProjectFileName also accepts names
        /// ending in ".GAP3$".
        /// </summary>
        public const string PROJECT_XMANIFEST = "$";
        public const string MODULE_GROUP_SEPARATOR = "/";
        /// <summary>
        /// An escaped string, so this is a single backslash character.
        /// </summary>
        public const string MODULE_GROUP_TERMINATOR = "\\";
        public const string REFERENCE_SEPARATOR = ":";
        public const string ALIAS_SEPARATOR = "@";

        public static string Uri(int processId)
        {
            return Uri(SERVICE_NAME, processId);
        }

        public static string Uri(string serviceName, int processId)
        {
            // The process id is the last path segment, so each process id yields its own address
            // under the service name.
            return "net.pipe://localhost/GAP/" + serviceName + "/" + processId.ToString();
        }

        /// <summary>
        /// Compares the ending without regard to case, so "a.TEMPLATE" matches; throws if fileName
        /// is null.
        /// </summary>
        public static bool IsTemplateFileName(string fileName)
        {
            return fileName.EndsWith(TEMPLATE_DOT_EXTENSION, System.StringComparison.InvariantCultureIgnoreCase);
        }

        /// <summary>
        /// Accepts ".GAP3" or ".GAP3$" endings in any case; throws if fileName is null.
        /// </summary>
        public static bool IsProjectFileName(string fileName)
        {
            // "Model.gap3" passes the first test; "Model.gap3$" fails it and passes the second,
            // whose suffix is built here as ".GAP3$".
            return fileName.EndsWith(PROJECT_DOT_EXTENSION, System.StringComparison.InvariantCultureIgnoreCase) ||
                   fileName.EndsWith("." + PROJECT_EXTENSION + PROJECT_XMANIFEST, System.StringComparison.InvariantCultureIgnoreCase);
        }
    }

    /// <summary>
    /// Outcome of an automation call; callers compare ResultCode with ResultCode.SUCCESS.
    /// </summary>
    public struct Result
    {
        public ResultCode ResultCode;
        public string Details;
        public override string ToString()
        {
            // Prints ResultCode only; Details is left out.
            return ResultCode.ToString();
        }
    }

    public struct BooleanResult
    {
        public Result Result;
        public bool Value;
        public override string ToString()
        {
            // Prints "True" or "False" regardless of Result; none of the wrapper ToString
            // overrides in this file reads Result.
            return Value.ToString();
        }
    }

    public struct IntegerResult
    {
        public Result Result;
        public int Value;
        public override string ToString()
        {
            // int.ToString formats with the current culture.
            return Value.ToString();
        }
    }

    public struct StringResult
    {
        public Result Result;
        public string Value;
        /// <summary>
        /// Returns the value itself, which is null when no value was set.
        /// </summary>
        public override string ToString()
        {
            return Value;
        }
    }

    public struct StringArrayResult
    {
        public Result Result;
        public string[] Value;
        /// <summary>
        /// Joins the values with commas, e.g. {"a","b"} gives "a,b"; throws if Value is null.
        /// </summary>
        public override string ToString()
        {
            return string.Join(",", Value);
        }
    }

    public struct PublicationDetail
    {
        public string Revision;
        public string Date;
        public string cdrTimestamp;
        public string Approval;
        public string Description;
        public override string ToString()
        {
            // Throws if Revision is null.
            return Revision.ToString();
        }
    }

    public struct PublicationsResult
    {
        public Result Result;
        public PublicationDetail[] Value;
        public override string ToString()
        {
            // Throws if Value is null; otherwise each element's ToString runs, so a detail with a
            // null Revision also makes this throw.
            return string.Join(",", Value);
        }
    }

    public struct TemplatePropertiesResult
    {
        public Result Result;
        public TemplateProperties Value;
        public override string ToString()
        {
            // Prints only the payload through its own ToString.
            return Value.ToString();
        }
    }

    public struct CompletenessDetail
    {
        public Status Status;
        public string ItemName;
        public string Module;
        public string Sheet;
        public string UserBlock;
        public string Value;
        public string Message;
        public override string ToString()
        {
            // Status only; the item, location, value and message fields are left out.
            return Status.ToString();
        }
    }

    public struct CompletenessResult
    {
        public Result Result;
        public bool Passed;
        public CompletenessDetail[] Details;
        public override string ToString()
        {
            // Prints "True" or "False" for Passed; the Details are not listed.
            return Passed.ToString();
        }
    }

    /// <summary>
    /// Export settings for one module; sheet settings are held per sheet in SheetVisibility.
    /// </summary>
    public struct ModuleExportSpec
    {
        /// <summary>
        /// ReadOnly is the first member and so the zero value, which a default-initialised spec
        /// holds for both edit protections.
        /// </summary>
        public enum EditProtection { ReadOnly, UnChanged };
        /// <summary>
        /// Default is the zero value, so a default spec's ModuleBuildProtection is Default.
        /// </summary>
        public enum BuildProtection { Default, BuildDisabled, BuildEnabled };
        /// <summary>
        /// Default is the zero value, so every entry of a newly allocated SheetVisibility array
        /// starts as Default.
        /// </summary>
        public enum Visibility { Default, Hidden, Visible };

        public string ModuleName;
        public EditProtection ModuleEditProtection;
        public BuildProtection ModuleBuildProtection;
        /// <summary>
        /// Must be allocated by the caller before the sheet setters are used; the default struct
        /// leaves it null.
        /// </summary>
        public Visibility[] SheetVisibility;
        public EditProtection ParameterizationEditProtection;

        /// <summary>
        /// These setters change the struct in place; if one is called on a copy, such as a value
        /// read from a list or a property, the original is left untouched.
        /// </summary>
        public void SetEditProtectionReadOnly()
        {
            ModuleEditProtection = EditProtection.ReadOnly;
        }
        public void SetEditProtectionUnChanged()
        {
            ModuleEditProtection = EditProtection.UnChanged;
        }
        public void SetBuildProtectionDefault()
        {
            ModuleBuildProtection = BuildProtection.Default;
        }
        public void SetBuildDisabled()
        {
            ModuleBuildProtection = BuildProtection.BuildDisabled;
        }
        public void SetBuildEnabled()
        {
            ModuleBuildProtection = BuildProtection.BuildEnabled;
        }
        /// <summary>
        /// Sheet numbers start at 1, so sheet 1 maps to index 0; 0 or a number past the array
        /// length throws.
        /// </summary>
        public void SetSheetVisibilityDefault(int sheetNumber)
        {
            SheetVisibility[sheetNumber - 1] = Visibility.Default;
        }
        public void SetSheetHidden(int sheetNumber)
        {
            // Sheet 3 writes index 2; a null SheetVisibility throws NullReferenceException.
            SheetVisibility[sheetNumber - 1] = Visibility.Hidden;
        }
        public void SetSheetVisible(int sheetNumber)
        {
            SheetVisibility[sheetNumber - 1] = Visibility.Visible;
        }
        public void SetParameterizationEditProtectionReadOnly()
        {
            ParameterizationEditProtection = EditProtection.ReadOnly;
        }
        public void SetParameterizationEditProtectionUnChanged()
        {
            ParameterizationEditProtection = EditProtection.UnChanged;
        }
    }

    public struct DatabaseImportDetail
    {
        public Status Status;
        public string ItemName;
        public string Module;
        public string Sheet;
        public string UserBlock;
        public string Value;
        public string Message;
        public override string ToString()
        {
            return Status.ToString();
        }
    }

    public struct DatabaseImportResult
    {
        public Result Result;
        public DatabaseImportDetail[] Details;
        public override string ToString()
        {
            // Throws if Details is null; otherwise the statuses are joined with commas.
            return string.Join(",", Details);
        }
    }

    public struct ImportTunableDetail
    {
        /// <summary>
        /// This is also the text that ToString prints for the detail.
        /// </summary>
        public string Name;
        public Status Status;
        public string Category;
        public string BlockName;
        public string Field;
        public string Module;
        public string Sheet;
        public string GAPValue;
        public string ImportValue;
        public string Range;
        public string Message;
        public override string ToString()
        {
            // Throws if Name is null.
            return Name.ToString();
        }
    }

    public struct ImportTunablesResult
    {
        public Result Result;
        public ImportTunableDetail[] Details;
        public override string ToString()
        {
            // Throws if Details is null, and also if any detail has a null Name, because each
            // element's ToString is called.
            return string.Join(",", Details);
        }
    }

    public struct Bounds
    {
        /// <summary>
        /// ToString prints the four values in this order.
        /// </summary>
        public int X, Y, W, H;
        public override string ToString()
        {
            // Doubled braces print literal braces, e.g. "{X = 1 Y = 2 W = 3 H = 4}".
            return string.Format("{{X = {0} Y = {1} W = {2} H = {3}}}", X, Y, W, H);
        }
    }

    public struct BoundsResult
    {
        public Result Result;
        public Bounds Value;
        public override string ToString()
        {
            // Delegates to Bounds.ToString, so the output is the braced form.
            return Value.ToString();
        }
    }

    public struct ProjectProperties
    {
        public string Name;
        public bool ExternalMode;
        public string CoverSheetSize;
        public string Title;
        public string CompanyName;
        public string CompanyInfo;
        public string ProjectNumber;
        public string ItemNumber;
        public string CodeIdentNo;
        public string Comments;
        public string CoverSheetNotice;
        public bool IsPublished;
        public bool HasBeenPublished;
        public string LastPublishRevision;
        public string LastPublishDate;
        public string LastSaveDate;
        public string CdrTimestamp;
        public string DefaultCdrFileSpec;
        public string EffecticeCdrFileName;
        public string CoderExecutablePath;
        public string NetsimCoderExecutablePath;
        public string NetSimCE_ExecutablePath;
        public string NetSimCE_Options;
        public override string ToString()
        {
            // Returns Name itself, which can be null.
            return Name;
        }
    }

    public struct ProjectPropertiesResult
    {
        public Result Result;
        public ProjectProperties Value;
        public override string ToString()
        {
            // Calls ProjectProperties.ToString directly, so a null Name makes this return null.
            return Value.ToString();
        }
    }

    public struct ModuleProperties
    {
        public string Name;
        public int NumSheets;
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
        public bool IsPublished;
        public bool HasBeenPublished;
        public string LastPublishRevision;
        public string LastPublishDate;
        public string LastSaveDate;
        public string CdrTimestamp;
        public int SavesSinceLastPublish;
        public int SavesSinceNew;
        public string ExternalBaseTimestamp;
        public string ExternalDirectory;
        public string EffectiveExternalFilename;
        public bool IsReadOnly;
        public bool HasPassword;
        public bool IsLocked;
        public bool DisallowBuildWhenLocked;
        public override string ToString()
        {
            // Returns Name itself, which can be null.
            return Name;
        }
    }

    public struct ModulePropertiesResult
    {
        public Result Result;
        public ModuleProperties Value;
        public override string ToString()
        {
            // Calls ModuleProperties.ToString directly, so a null Name makes this return null.
            return Value.ToString();
        }
    }

    public struct SheetProperties
    {
        public string Category;
        public string Description;
        public string LongDescription;
        public string Comments;
        public string SizeName;
        public Bounds DrawingBounds;
        public string LastPublishRevision;
        public string LastPublishDate;
        public string LastSaveDate;
        public string CdrTimestamp;
        public int SavesSinceLastPublish;
        public int SavesSinceNew;
        public bool AllowViewWhenLocked;
        public override string ToString()
        {
            // A null Category or Description is concatenated as empty text; for example, Category
            // "C" with no Description gives "C ()".
            return Category + " (" + Description + ")";
        }
    }

    public struct SheetPropertiesResult
    {
        public Result Result;
        public SheetProperties Value;
        public override string ToString()
        {
            return Value.ToString();
        }
    }

    public struct BlockProperties
    {
        public string Name;
        public string Type;
        public string Category;
        public string BlockName;
        public string Rategroup;
        public string Description;
        public string Group;
        public string Usage;
        public string Units;
        public string DocumentationStyle;
        public bool IsDescriptionShown;
        public bool IsGroupShown;
        public bool IsUsageShown;
        public bool IsUnitsShown;
        public string Module;
        public string Sheet;
        /// <summary>
        /// SheetNumber is an integer index that sits beside the Sheet name.
        /// </summary>
        public int SheetNumber;
        public int X;
        public int Y;
        public int W;
        public int H;

        public override string ToString()
        {
            // For example, Name "B1" with Type "T" prints "B1 (T)"; a null part prints as empty
            // text.
            return Name + " (" + Type + ")";
        }
    }

    public struct BlockPropertiesResult
    {
        public Result Result;
        public BlockProperties Value;
        public override string ToString()
        {
            return Value.ToString();
        }
    }

    public struct FieldProperties
    {
        public string Name;
        public string FullName;
        public string BlockName;
        public string DataType;
        public bool IsShown;
        public bool IsConnectedByLink;
        public bool HasInvertBubble;
        public bool IsInputField;
        public string Value;
        public bool IsReference;
        public int NumReferences;
        public int RepeatNumber;
        public int GroupRepeatNumber;
        public override string ToString()
        {
            // For example, FullName "A.B" with DataType "Int" prints "A.B (Int)".
            return FullName + " (" + DataType + ")";
        }
    }

    public struct FieldPropertiesResult
    {
        public Result Result;
        public FieldProperties Value;
        public override string ToString()
        {
            return Value.ToString();
        }
    }

    public struct ErrorDetail
    {
        public Status Status;
        public string ItemName;
        public string Value;
        public string Message;
        public override string ToString()
        {
            // Status only; the item, value and message are left out.
            return Status.ToString();
        }
    }

    public struct ErrorResult
    {
        public Result Result;
        public ErrorDetail[] Value;
        public override string ToString()
        {
            // Throws if Value is null; otherwise the statuses are joined with commas.
            return string.Join(",", Value);
        }
    }
}
