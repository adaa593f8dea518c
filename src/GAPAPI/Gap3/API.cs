using System;
using System.Linq;

namespace GAPAPI
{
    /// <summary>
    /// This class provides the constants of GAP's API and the facilities
    /// for determining GAP's named pipe URI and recognizing GAP file names
    /// </summary>
    public static class API
    {
        /// <summary>
        /// Service name is part of the named pipe URI along with the process ID
        /// </summary>
        public const string SERVICE_NAME = "APIService";
        /// <summary>
        /// The  Template dot extension  is the extension used to save template projects
        /// </summary>
        public const string TEMPLATE_DOT_EXTENSION = ".Template";
        /// <summary>
        /// The project file extension
        /// </summary>
        public const string PROJECT_EXTENSION = "GAP3";
        /// <summary>
        /// The project file extension with dot (period)
        /// </summary>
        public const string PROJECT_DOT_EXTENSION = "." + PROJECT_EXTENSION;
        /// <summary>
        /// The suffix that marks a project's external manifest
        /// </summary>
        public const string PROJECT_XMANIFEST = "$";
        /// <summary>
        /// Separates the module from the rest of the reference
        /// </summary>
        public const string MODULE_GROUP_SEPARATOR = "/";
        /// <summary>
        /// Terminates the module group
        /// </summary>
        public const string MODULE_GROUP_TERMINATOR = "\\";
        /// <summary>
        /// Separates the parts of a reference
        /// </summary>
        public const string REFERENCE_SEPARATOR = ":";
        /// <summary>
        /// Precedes the alias of an object
        /// </summary>
        public const string ALIAS_SEPARATOR = "@";

        /// <summary>
        /// Obtains the named pipe's URI for the specified process id
        /// </summary>
        /// <param name="processId">
        /// an integer, the process identifier of the process receiving the communication
        /// </param>
        /// <returns>
        /// a string containing the URI of the named pipe, appropriate for the API service
        /// </returns>
        public static string Uri(int processId)
        {
            return Uri(SERVICE_NAME, processId);
        }
        /// <summary>
        /// Obtains a named pipe URI from the specified service name and process id
        /// </summary>
        /// <param name="serviceName">
        /// a string; typically API.SERVICE_NAME
        /// </param>
        /// <param name="processId">
        /// an integer - the process id
        /// </param>
        /// <returns>
        /// a string containing the named pipe URI; appropriate to the service
        /// name and process id
        /// </returns>
        public static string Uri(string serviceName, int processId)
        {
            // The host is always localhost, so the URI reaches only a tool running on the same
            // machine. The process id is appended as decimal digits, which gives each running
            // instance its own pipe. The service name is inserted as given, so any "/" in it adds
            // extra path segments.
            return "net.pipe://localhost/GAP/" + serviceName + "/" + processId;
        }
        /// <summary>
        /// Indicates if the specified  file name ends in ".Template"
        /// </summary>
        /// <param name="fileName">
        /// a string  that  should  contain  the template file name
        /// </param>
        /// <returns>
        /// a boolean
        /// True - iff   the specified  file  name  ends in ".Template"
        /// False -  other  wise
        /// </returns>
        public static bool IsTemplateFileName(string fileName)
        {
            // The check is case-insensitive under the invariant culture, so "Plan.template" and
            // "Plan.TEMPLATE" both match. A null file name throws NullReferenceException.
            return fileName.EndsWith(API.TEMPLATE_DOT_EXTENSION, StringComparison.InvariantCultureIgnoreCase);
        }
        /// <summary>
        /// Indicates if the specified  file is a project file name; ends with ".GAP3" or ".GAP3$"
        /// </summary>
        /// <param name="fileName">
        /// a string  that  should  contain  the project file name
        /// </param>
        /// <returns>
        /// a boolean
        /// True - iff   the specified  file  name  ends in ".GAP3" or ".GAP3$"
        /// False -  other  wise
        /// </returns>
        public static bool IsProjectFileName(string fileName)
        {
            // Two endings are accepted: the plain project extension, and the same extension
            // followed by "$". For example, "a.gap3" and "a.GAP3$" match, but "a.GAP3.bak" does
            // not because the extension must end the name. A null file name throws
            // NullReferenceException.
            return    fileName.EndsWith(API.PROJECT_DOT_EXTENSION, StringComparison.InvariantCultureIgnoreCase)
                   || fileName.EndsWith(API.PROJECT_DOT_EXTENSION + "$", StringComparison.InvariantCultureIgnoreCase);
        }
    }
}
