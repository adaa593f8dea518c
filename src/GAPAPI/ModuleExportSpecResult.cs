namespace GAPAPI
{
	/// <summary>
	/// This file defines the result struct for a method that returns
	/// a ModuleExportSpec and a Result struct describing whether the
	/// GAP API method was successful.
	/// </summary>

	public struct ModuleExportSpecResult
	{
		/// <summary>
		/// Whether the call to the GAP API call was successful
		/// (Result.code == ResultCode.SUCCESS).
		/// </summary>
		public Result Result;

		/// <summary>
		/// The exported ModuleExportSpec returned by the call (valid
		/// only if Result.code == ResultCode.SUCCESS).
		/// </summary>
		public ModuleExportSpec Value;
	}
}
