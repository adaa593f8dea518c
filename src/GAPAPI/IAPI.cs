/*
 * Declares the WCF service contract through which a client drives the GAP application. Each method
 * marked OperationContract becomes its own request-reply operation. Every operation reports its
 * outcome either as a bare Result or as a typed result such as ModuleExportSpecResult, which pairs
 * a Result with a Value. The operations act on the session and window, the project, module groups,
 * modules, sheets, module parameterization, blocks and their fields, links, undo history and
 * search paths. Modules are identified by name, sheets by a module name plus sheet number, blocks
 * by block name and fields by a full field name string. Because this interface is the shared
 * contract, renaming a method or parameter changes the messages, and clients built against the old
 * contract stop matching.
 */
using System.ServiceModel;

namespace GAPAPI
{
	/// <summary>
	/// Interface for access to the GAP API via WCF.
	///
	/// This interface defines the WCF service contract for the GAP API.
	/// </summary>

	[ServiceContractAttribute()]
	public  interface IAPI
	{
		/// <summary>
		/// Takes nothing and returns only a Result with no value, making it the lightest round trip
		/// in the contract for checking that a channel answers.
		/// </summary>
		[OperationContract()]
		Result Ping();

		/// <summary>
		/// Logging is switched on by naming a log file here and switched off by DisableAPILog,
		/// which takes no argument.
		/// </summary>
		[OperationContract()]
		Result EnableAPILog( string logFileName );

		[OperationContract()]
		Result DisableAPILog();

		/// <summary>
		/// Session state changes come in pairs that reverse each other: EnableUserEditing and
		/// DisableUserEditing, then SetAlwaysOnTop and ResetAlwaysOnTop.
		/// </summary>
		[OperationContract()]
		Result EnableUserEditing();

		[OperationContract()]
		Result DisableUserEditing();

		[OperationContract()]
		Result SetAlwaysOnTop();

		[OperationContract()]
		Result ResetAlwaysOnTop();

		/// <summary>
		/// The alias passed here is what GetAlias later returns as a StringResult.
		/// </summary>
		[OperationContract()]
		Result SetAlias( string alias );

		[OperationContract()]
		StringResult GetAlias();

		[OperationContract()]
		Result CloseDialogs();

		/// <summary>
		/// Close and CloseDialogs take no arguments and report only a Result.
		/// </summary>
		[OperationContract()]
		Result Close();

		/// <summary>
		/// Returns the project's properties together in one ProjectPropertiesResult, while the
		/// individual cover sheet fields also have their own Get and Set pairs further down.
		/// </summary>
		[OperationContract()]
		ProjectPropertiesResult GetProjectProperties();

		[OperationContract()]
		StringResult GetProjectFileName();

		/// <summary>
		/// The project change log comes back as a StringArrayResult, whereas the module and sheet
		/// change logs below come back as a single StringResult.
		/// </summary>
		[OperationContract()]
		StringArrayResult GetProjectChangeLog();

		[OperationContract()]
		PublicationsResult GetProjectPublications();

		/// <summary>
		/// IsProjectPublished and HasProjectBeenPublished are separate queries. The same five calls
		/// (publications, is published, has been published, publish and unpublish) repeat for
		/// modules and for module parameterization.
		/// </summary>
		[OperationContract()]
		BooleanResult IsProjectPublished();

		[OperationContract()]
		BooleanResult HasProjectBeenPublished();

		/// <summary>
		/// Publishing takes a revision, approval and description as strings plus a flag, and
		/// returns a StringResult rather than a plain Result.
		/// </summary>
		[OperationContract()]
		StringResult PublishProject( string revision, string approval,
			string description, bool discardChangeLogOnFirstPublish  );

		[OperationContract()]
		Result UnPublishProject();

		[OperationContract()]
		StringResult GetCoderExecutablePath();

		[OperationContract()]
		StringResult GetNetsimCoderExecutablePath();

		[OperationContract()]
		StringResult GetCdrFilePath();

		[OperationContract()]
		TemplatePropertiesResult GetTemplateProperties();

		[OperationContract()]
		StringArrayResult GetModuleNames();

		/// <summary>
		/// Module groups are addressed in two ways: by the int rootItemNumber, used by this call
		/// and by CreateModuleGroup, RenameModuleGroup and DissolveModuleGroup, or by the name of a
		/// module in the group, used by the At and Containing variants.
		/// </summary>
		[OperationContract()]
		StringArrayResult GetModuleGroupItemNames( int rootItemNumber );

		/// <summary>
		/// Group paths are read and written as whole string arrays, so a client can fetch the set,
		/// edit it and write it back with one call each way.
		/// </summary>
		[OperationContract()]
		StringArrayResult GetModuleGroupPaths();

		[OperationContract()]
		Result SetModuleGroupPaths( string[] moduleGroupPaths );

		[OperationContract()]
		Result CreateModuleGroup( int rootItemNumber,
		 string groupName, string[] moduleNames );

		[OperationContract()]
		Result CreateModuleGroupAt( string moduleName,
		 string groupName, string[] moduleNames );

		[OperationContract()]
		Result RenameModuleGroup( int rootItemNumber, string newName );

		[OperationContract()]
		Result RenameModuleGroupContaining( string moduleName, string newName );

		[OperationContract()]
		Result DissolveModuleGroup( int rootItemNumber );

		[OperationContract()]
		Result DissolveModuleGroupContaining( string moduleName );

		/// <summary>
		/// OpenProject, SaveProject and SaveProjectAs each return only a Result; both save calls
		/// carry save comments as a string.
		/// </summary>
		[OperationContract()]
		Result OpenProject( string fileName );

		[OperationContract()]
		Result SaveProject( string saveComments );

		[OperationContract()]
		Result SaveProjectAs( string fileName, string saveComments );

		/// <summary>
		/// External mode is a single boolean read here and written by SetExternalMode.
		/// </summary>
		[OperationContract()]
		BooleanResult GetExternalMode();

		[OperationContract()]
		Result SetExternalMode( bool set );

		/// <summary>
		/// From here the project's cover sheet fields come as Get and Set pairs that each carry one
		/// string. The same fields repeat per module below, with moduleName as the first argument.
		/// </summary>
		[OperationContract()]
		StringResult GetProjectCoverSheetSize();

		[OperationContract()]
		Result SetProjectCoverSheetSize( string sizeName );

		[OperationContract()]
		StringResult GetProjectTitle();

		/// <summary>
		/// The parameter is named sizeName, yet the value is used as the project title. A parameter's
		/// name is part of the message on the wire, so it stays as the service has it.
		/// </summary>
		[OperationContract()]
		Result SetProjectTitle( string sizeName );

		[OperationContract()]
		StringResult GetProjectCompanyName();

		[OperationContract()]
		Result SetProjectCompanyName( string companyName );

		[OperationContract()]
		StringResult GetProjectCompanyInfo();

		[OperationContract()]
		Result SetProjectCompanyInfo( string companyInfo );

		[OperationContract()]
		StringResult GetProjectProjectNumber();

		[OperationContract()]
		Result SetProjectProjectNumber( string projectNumber );

		[OperationContract()]
		StringResult GetProjectItemNumber();

		[OperationContract()]
		Result SetProjectItemNumber( string itemNumber );

		[OperationContract()]
		StringResult GetProjectCodeIdentNo();

		[OperationContract()]
		Result SetProjectCodeIdentNo( string codeIdentNo );

		[OperationContract()]
		StringResult GetProjectComments();

		[OperationContract()]
		Result SetProjectComments( string comments );

		[OperationContract()]
		StringResult GetProjectCoverSheetNotice();

		[OperationContract()]
		Result SetProjectCoverSheetNotice( string coverSheetNotice );

		/// <summary>
		/// New modules can be placed by position (rootItemNumber plus groupModuleNumber), before or
		/// after a named module, or at the end. All four placement calls return a StringResult,
		/// unlike most calls that change the model.
		/// </summary>
		[OperationContract()]
		StringResult InsertNewModule( int rootItemNumber,
		 int groupModuleNumber, string newModuleName );

		[OperationContract()]
		StringResult InsertNewModuleBefore( string moduleName, string newModuleName );

		[OperationContract()]
		StringResult InsertNewModuleAfter( string moduleName, string newModuleName );

		[OperationContract()]
		StringResult AppendNewModule( string newModuleName );

		[OperationContract()]
		Result DeleteModule( string moduleName );

		/// <summary>
		/// MergeModule, SplitModule and TransferSheets move sheets between modules, using sheet
		/// numbers to mark positions. TransferSheets also takes a count.
		/// </summary>
		[OperationContract()]
		Result MergeModule( string sourceModuleName,
			string destinationModuleName, int destinationSheetNumber );

		[OperationContract()]
		Result SplitModule( string moduleName,
			string splitModuleName, int splitSheetNumber  );

		[OperationContract()]
		Result TransferSheets( string sourceModuleName,
			int sourceSheetNumber, string destinationModuleName,
			int destinationSheetNumber, int transferCount );

		/// <summary>
		/// Returns a StringResult, while RenameBlock further down returns only a Result.
		/// </summary>
		[OperationContract()]
		StringResult RenameModule( string moduleName, string newName );

		/// <summary>
		/// LockModule takes no password, but UnlockModule takes one, and a module's password is set
		/// separately through SetModulePassword.
		/// </summary>
		[OperationContract()]
		Result SetModulePassword( string moduleName, string password );

		[OperationContract()]
		Result LockModule( string moduleName );

		[OperationContract()]
		Result UnlockModule( string moduleName, string password );

		[OperationContract()]
		Result SetDisallowBuildWhenLocked( string moduleName, bool disallow );

		[OperationContract()]
		BooleanResult GetDisallowBuildWhenLocked( string moduleName );

		/// <summary>
		/// The flag reaches the service under the parameter name hidden. The per-sheet counterpart,
		/// SetSheetAllowViewWhenLocked, names its flag allowView.
		/// </summary>
		[OperationContract()]
		Result SetModuleSheetsAllowViewWhenLocked( string moduleName, bool hidden );

		[OperationContract()]
		Result ImportModule( string fileName  );

		/// <summary>
		/// Bulk operations return a ResultArrayResult, which carries an array of Results alongside
		/// the overall Result.
		/// </summary>
		[OperationContract()]
		ResultArrayResult UpdateModulesFromFolder( string folderPath, bool xml );

		[OperationContract()]
		Result ExportModule( string moduleName, string fileName, bool xml  );

		[OperationContract()]
		ResultArrayResult ExportAllModules( string folderPath, bool xml );

		/// <summary>
		/// The ModuleExportSpec in this result's Value is the type that ExportModuleBySpec and
		/// ExportProject accept. So a spec is fetched here and then passed back into an export.
		/// </summary>
		[OperationContract()]
		ModuleExportSpecResult GetDefaultModuleExportSpec( string moduleName );

		/// <summary>
		/// Takes no module name, only an output file name and the spec.
		/// </summary>
		[OperationContract()]
		Result ExportModuleBySpec( string exportFileName,
			ModuleExportSpec exportSpec  );

		/// <summary>
		/// Takes one spec per entry in exportSpecs and reports through a Result array.
		/// </summary>
		[OperationContract()]
		ResultArrayResult ExportProject( string fileName,
			ModuleExportSpec[] exportSpecs );

		/// <summary>
		/// The database export and import both take a database path, and each returns its own
		/// result type.
		/// </summary>
		[OperationContract()]
		ResultArrayResult ExportToDB( string databasePath );

		[OperationContract()]
		DatabaseImportResult ImportFromTblQueryInDB( string databasePath );

		[OperationContract()]
		ImportTunablesResult ImportTunables( string fileName, bool update );

		[OperationContract()]
		CompletenessResult PerformCompletenessCheck();

		/// <summary>
		/// Positions here are floats with a width and height, whereas CreateBlock and
		/// SetBlockLocation place blocks with int coordinates.
		/// </summary>
		[OperationContract()]
		Result GotoLocation( string moduleName, int sheetNumber,
			float x, float y, float width, float height );

		[OperationContract()]
		Result GotoBlock( string blockName );

		/// <summary>
		/// Monitoring state is read here and changed by StartMonitoring and StopMonitoring, neither
		/// of which takes an argument.
		/// </summary>
		[OperationContract()]
		BooleanResult IsMonitoring();

		[OperationContract()]
		Result StartMonitoring();

		[OperationContract()]
		Result StopMonitoring();

		[OperationContract()]
		PublicationsResult GetModulePublications( string moduleName  );

		[OperationContract()]
		BooleanResult IsModulePublished( string moduleName );

		[OperationContract()]
		BooleanResult HasModuleBeenPublished( string moduleName );

		[OperationContract()]
		StringResult PublishModule( string moduleName, string revision,
		string approval, string description, bool discardChangeLogOnFirstPublish  );

		[OperationContract()]
		Result UnPublishModule( string moduleName );

		[OperationContract()]
		StringResult GetModuleChangeLog( string moduleName  );

		[OperationContract()]
		StringArrayResult GetModuleInputReferences( string moduleName );

		[OperationContract()]
		StringArrayResult GetModuleOutputReferences( string moduleName );

		[OperationContract()]
		ModulePropertiesResult GetModuleProperties( string moduleName );

		/// <summary>
		/// The sheet count is returned as an IntegerResult, and the sheet calls below address
		/// sheets by int sheet number within a named module.
		/// </summary>
		[OperationContract()]
		IntegerResult GetNumSheets( string moduleName );

		[OperationContract()]
		StringResult GetModuleCoverSheetSize( string moduleName );

		[OperationContract()]
		Result SetModuleCoverSheetSize( string moduleName, string sizeName );

		[OperationContract()]
		StringResult GetModuleTitle( string moduleName );

		[OperationContract()]
		Result SetModuleTitle( string moduleName, string title );

		[OperationContract()]
		StringResult GetModuleCompanyName( string moduleName );

		[OperationContract()]
		Result SetModuleCompanyName( string moduleName, string companyName );

		[OperationContract()]
		StringResult GetModuleCompanyInfo( string moduleName );

		[OperationContract()]
		Result SetModuleCompanyInfo( string moduleName, string companyInfo );

		[OperationContract()]
		StringResult GetModuleProjectNumber( string moduleName );

		[OperationContract()]
		Result SetModuleProjectNumber( string moduleName, string projectNumber );

		[OperationContract()]
		StringResult GetModuleItemNumber( string moduleName );

		[OperationContract()]
		Result SetModuleItemNumber( string moduleName, string itemNumber );

		[OperationContract()]
		StringResult GetModuleCodeIdentNo( string moduleName );

		[OperationContract()]
		Result SetModuleCodeIdentNo( string moduleName, string codeIdentNo );

		[OperationContract()]
		StringResult GetModuleComments( string moduleName );

		[OperationContract()]
		Result SetModuleComments( string moduleName, string comments );

		[OperationContract()]
		StringResult GetModuleCoverSheetNotice( string moduleName );

		[OperationContract()]
		Result SetModuleCoverSheetNotice( string moduleName, string coverSheetNotice );

		[OperationContract()]
		StringResult GetModuleSheetNotice( string moduleName );

		/// <summary>
		/// The notice value reaches the service under the parameter name coverSheetNotice.
		/// </summary>
		[OperationContract()]
		Result SetModuleSheetNotice( string moduleName,
			string coverSheetNotice  );

		/// <summary>
		/// Sets the size, category and description when the sheet is inserted; each can be changed
		/// later with SetSheetSize, SetSheetCategory and SetSheetDescription.
		/// </summary>
		[OperationContract()]
		Result InsertSheet( string moduleName, int sheetNumber,
			string sizeName, string sheetCategory, string sheetDescription  );

		[OperationContract()]
		Result DeleteSheet( string moduleName, int sheetNumber );

		/// <summary>
		/// Renumbers sheets from one int array in a single call, while MoveSheet relocates just one
		/// sheet.
		/// </summary>
		[OperationContract()]
		Result SetSheetNumbers( string moduleName, int[] newSheetNumbers );

		[OperationContract()]
		Result MoveSheet( string moduleName,
			int sourceSheetNumber, int destinationSheetNumber );

		[OperationContract()]
		SheetPropertiesResult GetSheetProperties( string moduleName, int sheetNumber );

		[OperationContract()]
		StringResult GetSheetChangeLog( string moduleName, int sheetNumber );

		[OperationContract()]
		StringResult GetSheetCategory( string moduleName, int sheetNumber );

		[OperationContract()]
		Result SetSheetCategory( string moduleName,
			int sheetNumber, string category );

		[OperationContract()]
		StringResult GetSheetDescription( string moduleName, int sheetNumber );

		[OperationContract()]
		Result SetSheetDescription( string moduleName,
			int sheetNumber, string description );

		[OperationContract()]
		StringResult GetSheetLongDescription( string moduleName, int sheetNumber );

		/// <summary>
		/// This setter and the two after it pass their string under the parameter name description.
		/// </summary>
		[OperationContract()]
		Result SetSheetLongDescription( string moduleName,
			int sheetNumber, string description );

		[OperationContract()]
		StringResult GetSheetComments( string moduleName, int sheetNumber );

		[OperationContract()]
		Result SetSheetComments( string moduleName,
			int sheetNumber, string description );

		[OperationContract()]
		StringResult GetSheetSize( string moduleName, int sheetNumber );

		[OperationContract()]
		Result SetSheetSize( string moduleName,
			int sheetNumber, string description );

		[OperationContract()]
		BooleanResult GetSheetAllowViewWhenLocked( string moduleName, int sheetNumber );

		[OperationContract()]
		Result SetSheetAllowViewWhenLocked( string moduleName, int sheetNumber,
		 bool allowView  );

		/// <summary>
		/// Mirrors the module publication calls above, applied to a module's parameterization.
		/// </summary>
		[OperationContract()]
		PublicationsResult GetModuleParameterizationPublications( string moduleName  );

		[OperationContract()]
		BooleanResult IsModuleParameterizationPublished( string moduleName );

		[OperationContract()]
		BooleanResult HasModuleParameterizationBeenPublished( string moduleName );

		[OperationContract()]
		StringResult PublishModuleParameterization( string moduleName, string revision,
		string approval, string description, bool discardChangeLogOnFirstPublish  );

		[OperationContract()]
		Result UnPublishModuleParameterization( string moduleName );

		[OperationContract()]
		StringResult GetModuleParameterizationChangeLog( string moduleName  );

		/// <summary>
		/// Block names can be listed at three scopes: the whole project, one module, or one sheet
		/// of a module.
		/// </summary>
		[OperationContract()]
		StringArrayResult GetBlockNames();

		[OperationContract()]
		StringArrayResult GetBlockNamesForModule( string moduleName );

		[OperationContract()]
		StringArrayResult GetBlockNamesForSheet( string moduleName, int sheetNumber );

		[OperationContract()]
		StringArrayResult GetBlockInputFields( string blockName );

		[OperationContract()]
		StringArrayResult GetBlockOutputFields( string blockName );

		[OperationContract()]
		BlockPropertiesResult GetBlockProperties( string blockName );

		/// <summary>
		/// Calls that accept any field take fullFieldName, while calls limited to input fields take
		/// fullInputFieldName. GetBlockName returns the block a full field name belongs to.
		/// </summary>
		[OperationContract()]
		FieldPropertiesResult GetFieldProperties( string fullFieldName );

		[OperationContract()]
		StringResult GetBlockName( string fullFieldName );

		[OperationContract()]
		ErrorResult GetBlockErrors( string blockName );

		[OperationContract()]
		ErrorResult GetFieldErrors( string fullFieldName );

		[OperationContract()]
		BooleanResult IsInputField( string fullFieldName );

		[OperationContract()]
		BooleanResult IsReferencingField( string fullInputFieldName );

		[OperationContract()]
		StringResult GetReferencedFieldName( string fullInputFieldName );

		/// <summary>
		/// GetNumReferencingInputFields returns a count and GetReferencingInputFieldNames returns
		/// the names, both for the same full field name.
		/// </summary>
		[OperationContract()]
		IntegerResult GetNumReferencingInputFields( string fullFieldName );

		[OperationContract()]
		StringArrayResult GetReferencingInputFieldNames( string fullFieldName );

		[OperationContract()]
		StringArrayResult GetBlockInputReferences( string blockName );

		[OperationContract()]
		StringArrayResult GetBlockOutputReferences( string blockName );

		[OperationContract()]
		StringArrayResult GetUnresolvedInputs();

		[OperationContract()]
		StringResult GetRategroup( string blockName );

		[OperationContract()]
		Result SetRategroup( string blockName, string value );

		/// <summary>
		/// SetBlockLocation returns the same BoundsResult type as GetBlockBounds, so a move answers
		/// with bounds instead of a bare Result.
		/// </summary>
		[OperationContract()]
		BoundsResult GetBlockBounds( string blockName );

		[OperationContract()]
		BoundsResult SetBlockLocation( string blockName, int x, int y );

		[OperationContract()]
		StringResult GetBlockType( string blockName );

		[OperationContract()]
		StringResult GetBlockDescription( string blockName );

		[OperationContract()]
		Result SetBlockDescription( string blockName, string description );

		[OperationContract()]
		StringResult GetBlockGroup( string blockName );

		[OperationContract()]
		Result SetBlockGroup( string blockName, string group );

		[OperationContract()]
		StringResult GetBlockUsage( string blockName );

		[OperationContract()]
		Result SetBlockUsage( string blockName, string usage );

		[OperationContract()]
		StringResult GetBlockUnits( string blockName );

		[OperationContract()]
		Result SetBlockUnits( string blockName, string units );

		[OperationContract()]
		StringResult GetBlockDocumentationStyle( string blockName );

		[OperationContract()]
		Result SetBlockDocumentationStyle( string blockName, string style );

		/// <summary>
		/// Each of the four labels (description, group, usage, units) has an Is...Shown query
		/// paired with a Show... call that takes a boolean.
		/// </summary>
		[OperationContract()]
		BooleanResult IsBlockDescriptionShown( string blockName );

		[OperationContract()]
		Result ShowBlockDescription( string blockName, bool show );

		[OperationContract()]
		BooleanResult IsBlockGroupShown( string blockName );

		[OperationContract()]
		Result ShowBlockGroup( string blockName, bool show );

		[OperationContract()]
		BooleanResult IsBlockUsageShown( string blockName );

		[OperationContract()]
		Result ShowBlockUsage( string blockName, bool show );

		[OperationContract()]
		BooleanResult IsBlockUnitsShown( string blockName );

		[OperationContract()]
		Result ShowBlockUnits( string blockName, bool show );

		[OperationContract()]
		BooleanResult IsSpecialShape( string blockName );

		[OperationContract()]
		Result SetSpecialShape( string blockName, bool special );

		/// <summary>
		/// Creation takes the block type, the new name, and the module, sheet and int x and y where
		/// the block is placed.
		/// </summary>
		[OperationContract()]
		Result CreateBlock( string blockType, string blockName,
			string moduleName, int sheetNumber, int x, int y );

		[OperationContract()]
		Result RenameBlock( string blockName, string newBlockName );

		[OperationContract()]
		Result DeleteBlock( string blockName );

		/// <summary>
		/// The minimum and maximum are keyed by blockType and apply at the type level.
		/// GetNumRepeats is keyed by blockName plus repeatGroupRepeatNumber and applies to one
		/// block.
		/// </summary>
		[OperationContract()]
		IntegerResult GetMinRepeats( string blockType, string repeatGroupName );
		[OperationContract()]
		IntegerResult GetMaxRepeats( string blockType, string repeatGroupName );
		[OperationContract()]
		IntegerResult GetNumRepeats( string blockName,
		 string repeatGroupName,
			int repeatGroupRepeatNumber );

		/// <summary>
		/// Inserts and deletes take a position and a count within a repeat group. Only the insert
		/// call takes forceHidden.
		/// </summary>
		[OperationContract()]
		Result InsertRepeats( string blockName, string repeatGroupName,
			int repeatGroupRepeatNumber, int insertRepeatNumber, int insertCount,
			bool forceHidden );

		[OperationContract()]
		Result DeleteRepeats( string blockName, string repeatGroupName,
			int repeatGroupRepeatNumber, int deleteRepeatNumber, int deleteCount );

		[OperationContract()]
		BooleanResult IsFieldShown( string fullFieldName );

		[OperationContract()]
		Result ShowField( string fullFieldName, bool show );

		[OperationContract()]
		StringResult GetInputValue( string fullInputFieldName );

		[OperationContract()]
		Result SetInputValue( string fullInputFieldName, string value );

		/// <summary>
		/// CreateLink joins an output field to a full input field name. CanBeChangedIntoLink is the
		/// query that pairs with ChangeReferenceIntoLink; ChangeLinkIntoReference has no matching
		/// query.
		/// </summary>
		[OperationContract()]
		Result CreateLink( string outputFieldName, string fullInputFieldName );

		[OperationContract()]
		BooleanResult IsConnectedByLink( string fullFieldName );

		[OperationContract()]
		Result ChangeLinkIntoReference( string fullInputFieldName );

		[OperationContract()]
		BooleanResult CanBeChangedIntoLink( string fullFieldName );

		[OperationContract()]
		Result ChangeReferenceIntoLink( string fullInputFieldName );

		/// <summary>
		/// UndoCount and RedoCount return ints, while Undo and Redo take no argument and return
		/// only a Result.
		/// </summary>
		[OperationContract()]
		IntegerResult UndoCount();

		[OperationContract()]
		Result Undo();

		[OperationContract()]
		IntegerResult RedoCount();

		[OperationContract()]
		Result Redo();

		/// <summary>
		/// The product, shared product and template paths are each set by one string.
		/// </summary>
		[OperationContract()]
		Result SetProductPath( string path );

		[OperationContract()]
		Result SetSharedProductPath( string path );

		[OperationContract()]
		Result SetTemplatePath( string path );
	}
}
