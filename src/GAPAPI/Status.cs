namespace GAPAPI
{
	/// <summary>
	/// This file defines the Status enum for messages.
	/// </summary>
	/// <summary>
	/// Indicates the result of a check or comparison.
	/// </summary>
	public enum Status
	{
		/// <summary>Indicates failure</summary>
		ERROR,

		/// <summary>Indicates comparison or check is not perfect</summary>
		WARNING,

		/// <summary>Indicates informational message</summary>
		INFO,

		/// <summary>Indicates check passed with no problems</summary>
		CHECKED,

		/// <summary>File contents are equal</summary>
		EQUAL,

		/// <summary>File contents are not equal</summary>
		NOT_EQUAL,

		/// <summary>Exporter individually identified that export is not needed</summary>
		NO_ACTION,

		/// <summary>High-level tool identified that export is not needed</summary>
		OTHER
	}
}
