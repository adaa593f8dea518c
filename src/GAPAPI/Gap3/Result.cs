using System;

namespace GAPAPI
{
    /// <summary>
    /// basic result struct all responses use
    /// </summary>
    public struct Result
    {
        /// <summary>
        /// contains the enumerated result codes
        /// </summary>
        public ResultCode ResultCode;
        
        /// <summary>
        /// contains additional information of a result
        /// </summary>
        public string Details;
        
        /// <summary>
        /// Returns the result code
        /// </summary>
        /// <returns>String</returns>
        public override string ToString()
        {
            // Only the code is shown, so the Details text never appears in the string form.
            return ResultCode.ToString();
        }
    }
    
    /// <summary>
    /// represents a boolean result
    /// </summary>
    public struct BooleanResult
    {
        /// <summary>
        /// contains the results for the API method
        /// </summary>
        public Result Result;

        /// <summary>
        /// contains the boolean value of the result
        /// </summary>
        public bool Value;

        /// <summary>
        /// converts a Boolean to a string
        /// </summary>
        /// <returns>string of the boolean result</returns>
        public override string ToString()
        {
            // Only Value is printed and Result is not consulted, so a failed call still prints the
            // default "False".
            return Value.ToString();
        }
    }
    
    /// <summary>
    /// Represents the a return result of integer data type
    /// </summary>
    public struct IntegerResult 
    {
        /// <summary>
        /// contains the results for the API method
        /// </summary>
        public Result Result;

        /// <summary>
        /// holds the integer result value
        /// </summary>
        public int Value;

        /// <summary>
        /// converts an Intger to a string
        /// </summary>
        /// <returns>string of the integer result</returns>
        public override string ToString()
        {
            // Only Value is printed, so a failed call shows the default "0" and looks like a real
            // zero.
            return Value.ToString();
        }
    }
    
    /// <summary>
    /// Represents the a result as a string
    /// </summary>
    public struct StringResult 
    {
        /// <summary>
        /// contains the results for the API method
        /// </summary>
        public Result Result;

        /// <summary>
        /// contains the string value of the result
        /// </summary>
        public string Value;

        /// <summary>
        /// returns the string result value
        /// </summary>
        /// <returns>string of the result</returns>
        public override string ToString()
        {
            // Returns Value unchanged, so this is null when the value was never set.
            return Value;
        }
    }
    
    /// <summary>
    /// Represents the a result as a string array
    /// </summary>
    public struct StringArrayResult
    {
        /// <summary>
        /// contains the results for the API method
        /// </summary>
        public Result Result;

        /// <summary>
        /// contains the string array value of the result
        /// </summary>
        public string[] Value;

        /// <summary>
        /// returns the string result value
        /// </summary>
        /// <returns>string of the result</returns>
        public override string ToString()
        {
            // Joins the values with commas and no spaces. For example, {"A","B"} gives "A,B" and
            // an empty array gives an empty string. A null array makes string.Join throw
            // ArgumentNullException.
            return string.Join(",", Value);
        }
    }

    /// <summary>
    /// Represents a GAP project's publication detail
    /// </summary>
    public struct PublicationDetail
    {
        /// <summary>
        /// revision of the project
        /// </summary>
        public string Revision;

        /// <summary>
        /// date of the publication
        /// </summary>
        public string Date;

        /// <summary>
        /// timestamp of the publication
        /// </summary>
        public string cdrTimestamp;

        /// <summary>
        /// approval status of the publication
        /// </summary>
        public string Approval;

        /// <summary>
        /// description of the publication
        /// </summary>
        public string Description;

        /// <summary>
        /// returns the revision of the publication
        /// </summary>
        /// <returns>string of the Revision</returns>
        public override string ToString()
        {
            return Revision.ToString();
        }
    }

    /// <summary>
    /// Represents the a result as an array of  publication detail results
    /// </summary>
    public struct PublicationsResult 
    {
        /// <summary>
        /// contains the basic result for the API method
        /// </summary>
        public Result Result;

        /// <summary>
        /// contains the detailed publication results
        /// </summary>
        public PublicationDetail[] Value;

        /// <summary>
        /// returns info about the result
        /// </summary>
        /// <returns>string of the result</returns>
        public override string ToString()
        {
            return string.Join(",", Value);
        }
    }

    /// <summary>
    /// Represents the template properties
    /// </summary>
    public struct TemplatePropertiesResult
    {
        /// <summary>
        /// contains the basic result for the API method
        /// </summary>
        public Result Result;

        /// <summary>
        /// contains the detailed template properties
        /// </summary>
        public TemplateProperties Value;
        
        /// <summary>
        /// provides the template properties as a string
        /// </summary>
        /// <returns>returns the template properties as a string</returns>
        public override string ToString()
        {
            // The text comes entirely from TemplateProperties, and Result is left out.
            return Value.ToString();
        }
    }
    /// <summary>
    /// Represents the details of a completeness check
    /// </summary>
    public struct CompletenessDetail
    {
        /// <summary>
        /// status of the check
        /// </summary>
        public Status Status;
        
        /// <summary>
        /// item name 
        /// </summary>
        public string ItemName;

        /// <summary>
        /// module of the completeness detail
        /// </summary>
        public string Module;

        /// <summary>
        /// sheet of the completeness detail
        /// </summary>
        public string Sheet;

        /// <summary>
        /// user block
        /// </summary>
        public string UserBlock;

        /// <summary>
        /// completeness detail value
        /// </summary>
        public string Value;

        /// <summary>
        /// completenessdetail status result
        /// </summary>
        public string Message;

        /// <summary>
        /// provides the status of completeness detail test
        /// </summary>
        /// <returns>provides the status of completeness detail test</returns>
        public override string ToString()
        {
            // Prints only the status name, so the item, location and message are not shown.
            return Status.ToString();
        }
    }

    /// <summary>
    /// Represents the completeness valuation of a publish candidate
    /// </summary>
    public struct CompletenessResult
    {
        /// <summary>
        /// Contains the basic result for the API method. It is kept separate from Passed, so a call
        /// can complete with a valid code and still report a failed valuation.
        /// </summary>
        public Result Result;

        /// <summary>
        /// Determines whether completeness valuation passes or fails
        /// </summary>
        public bool Passed;

        /// <summary>
        /// Completeness valuation detail
        /// </summary>
        public CompletenessDetail[] Details;
        
        /// <summary>
        /// Returns results about the completeness valuation
        /// </summary>
        /// <returns>string containing pass/fail status of the completeness valuation</returns>
        public override string ToString()
        {
            // Prints only the pass/fail flag and leaves out the detail entries.
            return Passed.ToString();
        }
    }

    /// <summary>
    /// Specifies how to export a GAP module, including protection from editing and
    /// from building, and the visibility of its sheets
    /// </summary>
    public struct ModuleExportSpec
    {
        /// <summary>
        /// Enumerates the edit protection options for exported modules
        /// </summary>
        public enum EditProtection
        {
            /// <summary>
            /// ReadOnly is the first member and so has the value 0. A newly created spec therefore
            /// starts with ReadOnly for both the module and the parameterization until a setter
            /// changes it.
            /// </summary>
            ReadOnly,
            UnChanged
        }

        /// <summary>
        /// Enumerates the build protection options for exported modules
        /// </summary>
        public enum BuildProtection
        {
            /// <summary>
            /// Default is the first member and so has the value 0, which makes it the build
            /// protection of a newly created spec.
            /// </summary>
            Default,
            BuildDisabled,
            BuildEnabled
        }
        
        /// <summary>
        /// Enumerates the visibility options for sheets of exported  modules
        /// </summary>
        public enum Visibility
        {
            /// <summary>
            /// Default is the first member and so has the value 0, which makes it the value of
            /// every element in a newly allocated SheetVisibility array.
            /// </summary>
            Default,
            Hidden,
            Visible
        }
        
        /// <summary>
        /// Name of the module
        /// </summary>
        public string ModuleName;

        /// <summary>
        /// Contains the edit protection state for the module
        /// </summary>
        public EditProtection ModuleEditProtection;

        /// <summary>
        /// contains the build protection state for the module
        /// </summary>
        public BuildProtection ModuleBuildProtection;

        /// <summary>
        /// Contains an array of visibility states one state per sheet
        /// </summary>
        public Visibility[] SheetVisibility;

        /// <summary>
        /// Contains the edit protection state for the parameterization
        /// </summary>
        public EditProtection ParameterizationEditProtection;

        /// <summary>
        /// Sets the edit protection for the module to read only
        /// </summary>
        public void SetEditProtectionReadOnly()
        {
            ModuleEditProtection = EditProtection.ReadOnly;
        }

        /// <summary>
        /// Sets the edit protection for the module to unchanged
        /// </summary>
        public void SetEditProtectionUnChanged()
        {
            ModuleEditProtection = EditProtection.UnChanged;
        }

        /// <summary>
        /// Sets the build protection default for the module 
        /// </summary>
        public void SetBuildProtectionDefault()
        {
            ModuleBuildProtection = BuildProtection.Default;
        }

        /// <summary>
        /// Sets the build protection for the module  to build disabled
        /// </summary>
        public void SetBuildDisabled()
        {
            ModuleBuildProtection = BuildProtection.BuildDisabled;
        }

        /// <summary>
        /// Sets the build protection for the module to build enabled
        /// </summary>
        public void SetBuildEnabled()
        {
            ModuleBuildProtection = BuildProtection.BuildEnabled;
        }

        /// <summary>
        /// Sets the visibility to default for the specified sheet
        /// </summary>
        /// <param name="sheetNumber">Sheets number: 1..n</param>
        public void SetSheetVisibilityDefault(int sheetNumber)
        {
            // Sheet numbers start at 1, so sheet 1 is stored at index 0. SheetVisibility must
            // already hold at least sheetNumber entries. If it is unset, a NullReferenceException
            // is thrown, and a number of 0 or more than the length throws
            // IndexOutOfRangeException.
            SheetVisibility[sheetNumber - 1] = Visibility.Default;
        }

        /// <summary>
        /// Sets the visibility to hidden for the specified sheet
        /// </summary>
        /// <param name="sheetNumber">Sheets number: 1..n</param>
        public void SetSheetHidden(int sheetNumber)
        {
            // Uses the same 1-based mapping and array precondition as SetSheetVisibilityDefault.
            SheetVisibility[sheetNumber - 1] = Visibility.Hidden;
        }

        /// <summary>
        /// Sets the visibility to visible for the specified sheet
        /// </summary>
        /// <param name="sheetNumber">Sheets number: 1..n</param>
        public void SetSheetVisible(int sheetNumber)
        {
            // Uses the same 1-based mapping and array precondition as SetSheetVisibilityDefault.
            SheetVisibility[sheetNumber - 1] = Visibility.Visible;
        }

        /// <summary>
        /// Sets the parameterization's edit protection to read only mode
        /// </summary>
        public void SetParameterizationEditProtectionReadOnly()
        {
            ParameterizationEditProtection = EditProtection.ReadOnly;
        }

        /// <summary>
        /// Sets the parameterization's edit protection to unchanged mode
        /// </summary>
        public void SetParameterizationEditProtectionUnChanged()
        {
            ParameterizationEditProtection = EditProtection.UnChanged;
        }
    }
    /// <summary>
    /// Represents a single database import detail
    /// </summary>
    public struct DatabaseImportDetail
    {
        /// <summary>
        /// Has the same location fields as CompletenessDetail, so both can be reported in the same
        /// way.
        /// </summary>
        public Status       Status;
        public string       ItemName;
        public string       Module;
        public string       Sheet;
        public string       UserBlock;
        public string       Value;
        public string       Message;

        /// <summary>
        /// Prints only the status name.
        /// </summary>
        public override string ToString()
        {
            return Status.ToString();
        }
    }

    /// <summary>
    /// Represents the outcome of a database import action
    /// </summary>
    public struct DatabaseImportResult
    {
        /// <summary>
        /// contains the basic result for the API method
        /// </summary>
        public Result Result;

        /// <summary>
        /// contains the detailed results
        /// </summary>
        public DatabaseImportDetail[] Details;

        /// <summary>
        /// provides the database import details as a string
        /// </summary>
        /// <returns>string containing the database import details</returns>
        public override string ToString()
        {
            return string.Join(",", Details);
        }
    }

    /// <summary>
    /// Provides detailed information about a single imported tunable
    /// </summary>
    public struct ImportTunableDetail
    {
        /// <summary>
        /// GAPValue holds the value in the tool and ImportValue the incoming one, so a mismatch
        /// between them can be reported per tunable.
        /// </summary>
        public string   Name;
        public Status   Status;
        public string   Category;
        public string   BlockName;
        public string   Field;
        public string   Module;
        public string   Sheet;
        public string   GAPValue;
        public string   ImportValue;
        public string   Range;
        public string   Message;

        public override string ToString()
        {
            return Name.ToString();
        }
    }

    /// <summary>
    /// Represents the outcome of importing tunables
    /// </summary>
    public struct ImportTunablesResult
    {
        /// <summary>
        /// Contains the basic result for the API method, plus one detail entry per imported
        /// tunable.
        /// </summary>
        public Result                   Result;
        public ImportTunableDetail[]    Details;

        public override string ToString()
        {
            return string.Join(",", Details);
        }
    }

    /// <summary>
    /// Represents a rectangle: position x, y, width and height
    /// </summary>
    public struct Bounds
    {
        /// <summary>
        /// X and Y give the position, and W and H give the width and height.
        /// </summary>
        public int X;
        public int Y;
        public int W;
        public int H;

        public override string ToString()
        {
            // Doubled braces print as literal braces. For example, 1, 2, 3, 4 give "{X = 1 Y = 2 W
            // = 3 H = 4}".
            return string.Format("{{X = {0} Y = {1} W = {2} H = {3}}}", X, Y, W, H);
        }
    }

    /// <summary>
    /// Represents a result containing bounds
    /// </summary>
    public struct BoundsResult 
    {
        public Result Result;
        public Bounds Value;

        public override string ToString()
        {
            return Value.ToString();
        }
    }

    /// <summary>
    /// Holds the properties of a whole project. ToString shows only its name.
    /// </summary>
    public struct ProjectProperties
    {
        public string Name;
        /// <summary>
        /// A flag carried with the project's properties, alongside fields such as CdrTimestamp and
        /// the file names.
        /// </summary>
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
        
        /// <summary>
        /// Returns the name of the project
        /// </summary>
        /// <returns>the name of the project</returns>
        public override string ToString()
        {
            return Name;
        }
    }

    /// <summary>
    /// Pairs the basic result with the project properties. ToString shows only the project name.
    /// </summary>
    public struct ProjectPropertiesResult
    {
        public Result Result;
        public ProjectProperties Value;

        public override string ToString()
        {
            return Value.ToString();
        }
    }

    /// <summary>
    /// Holds the properties of one module. NumSheets gives its sheet count.
    /// </summary>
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
        /// <summary>
        /// Prints only the module name.
        /// </summary>
        public override string ToString()
        {
            return Name;
        }
    }

    /// <summary>
    /// Pairs the basic result with the module properties.
    /// </summary>
    public struct ModulePropertiesResult
    {
        public Result Result;
        public ModuleProperties Value;

        public override string ToString()
        {
            return Value.ToString();
        }
    }

    /// <summary>
    /// Holds the properties of one sheet, including its drawing area as Bounds.
    /// </summary>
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
        /// <summary>
        /// For example, category "Logic" and description "Main" give "Logic (Main)".
        /// </summary>
        public override string ToString()
        {
            return string.Format("{0} ({1})",Category, Description);
        }
    }

    /// <summary>
    /// Pairs the basic result with the sheet properties.
    /// </summary>
    public struct SheetPropertiesResult
    {
        public Result Result;
        public SheetProperties Value;

        public override string ToString()
        {
            return Value.ToString();
        }
    }

    /// <summary>
    /// Holds a block's properties together with its location. SheetNumber gives the sheet it sits
    /// on.
    /// </summary>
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
        public int SheetNumber;
        /// <summary>
        /// The position and size are stored as four separate fields rather than as a Bounds value.
        /// </summary>
        public int X;
        public int Y;
        public int W;
        public int H;
        /// <summary>
        /// For example, name "B1" and type "Gain" give "B1 (Gain)".
        /// </summary>
        public override string ToString()
        {
            return string.Format("{0} ({1})", Name, Type);
        }        
    }

    /// <summary>
    /// Pairs the basic result with the block properties.
    /// </summary>
    public struct BlockPropertiesResult
    {
        public Result Result;
        public BlockProperties Value;
        
        public override string ToString()
        {
            return Value.ToString();
        }
    }
    
    /// <summary>
    /// represents the fields of a block
    /// </summary>
    public struct FieldProperties
    {
        /// <summary>
        /// Name and FullName are stored separately, and the string form uses FullName.
        /// </summary>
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

        /// <summary>
        /// converts the field properties to a string
        /// </summary>
        /// <returns>string of full name anddata type</returns>
        public override string ToString()
        {
            // For example, full name "B1.In" and data type "Real" give "B1.In (Real)".
            return string.Format("{0} ({1})", FullName, DataType);
        }
    }

    /// <summary>
    /// Pairs the basic result with the field properties.
    /// </summary>
    public struct FieldPropertiesResult
    {
        public Result Result;
        public FieldProperties Value;

        public override string ToString()
        {
            return Value.ToString();
        }
    }

    /// <summary>
    /// Represents the details for a result
    /// </summary>
    public struct ErrorDetail
    {
        /// <summary>
        /// A shorter form of CompletenessDetail, without the module, sheet and user block fields.
        /// </summary>
        public Status Status;
        public string ItemName;
        public string Value;
        public string Message;

        /// <summary>
        /// Prints only the status name.
        /// </summary>
        public override string ToString()
        {
            return Status.ToString();
        }
    }

    /// <summary>
    /// Represents the details for the errors result
    /// </summary>
    public struct ErrorResult
    {
        /// <summary>
        /// contains the results for the API method
        /// </summary>
        public Result Result;

        /// <summary>
        /// contains the detailed error results
        /// </summary>
        public ErrorDetail[] Value;

        /// <summary>
        /// displays the details of the error result
        /// </summary>
        /// <returns>string of the error details</returns>
        public override string ToString()
        {
            return string.Join(",", Value);
        }
    }
}
