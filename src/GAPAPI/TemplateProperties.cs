using System;

namespace GAPAPI
{
	/// <summary>
	/// This file defines the struct for template properties.
	/// </summary>


	/// <summary>
	/// Properties structure for a Template
	/// </summary>
	public struct TemplateProperties
	{
		/// <summary>
		/// Full path of the file
		/// </summary>
		public string FileName;

		/// <summary>
		/// 3-letter or 4(egp)-letter product name of the .cdl host program
		/// </summary>
		public string ProductName;

		/// <summary>
		/// Version of the program host .cdl file.
		/// </summary>
		public string Version;

		/// <summary>
		/// DllRevision code for the host file manager dll.
		/// </summary>
		public string DllRevision;

		/// <summary>
		/// Creation date and time.
		/// </summary>
		public string BuildDate;

		/// <summary>
		/// 3-letter or 4(egp)-letter product name of trunk product
		/// </summary>
		public string TrunkProductName;

		/// <summary>
		/// Version of the program trunk .cdl file.
		/// </summary>
		public string TrunkVersion;
	}
}
