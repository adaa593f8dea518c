using System;

namespace GAPAPI
{
	/// <summary>
	/// This file defines the ResultCode enum that indicates success and errors.
	/// </summary>

	/// <summary>
	/// Indicates how an API method call completed.
	/// </summary>
	public enum ResultCode
	{
		/// <summary>
		/// Unknown completion state.
		/// </summary>
		UNKNOWN = -1,

		/// <summary>
		/// Successful completion.
		/// </summary>
		SUCCESS = 0,

		/// <summary>
		/// Failed completion.
		/// </summary>
		FAILED,

		/// <summary>
		/// Exception occurred.
		/// </summary>
		EXCEPTION,

		/// <summary>
		/// Bad argument passed to method.
		/// </summary>
		BAD_ARGUMENT,

		/// <summary>
		/// Invalid GAP Model state prevented call from succeeding.
		/// </summary>
		INVALID_STATE,

		/// <summary>
		/// Specified entity was not found.
		/// </summary>
		NOT_FOUND,

		/// <summary>
		/// Model had unsaved changes and user chose not to save.
		/// </summary>
		UNSAVED_CHANGES,

		/// <summary>
		/// User license does not support access to that function.
		/// </summary>
		NOT_LICENSED,

		/// <summary>
		/// Too many failed attempts, API interface permanently locked out.
		/// </summary>
		SECURITY_LOCKOUT,

		/// <summary>
		/// The project archive is locked and the user did not have permission to unlock it.
		/// </summary>
		PROJECT_ARCHIVE_LOCKED,

		/// <summary>
		/// Specified feature is not supported under the current conditions
		/// (for example, specified process method requires load through configuration file selection).
		/// </summary>
		NOT_SUPPORTED
	}
}
