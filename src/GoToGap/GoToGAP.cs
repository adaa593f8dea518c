/*
 * Connects this program to a GAP application over a WCF named pipe and asks it to show a named
 * block. CreateApiLink checks the running GAP and GAP4 processes and probes each one's pipe
 * endpoint. It keeps the first instance whose open project file equals the requested name; if none
 * matches, it starts GAP through OpenGap and connects to the new process. All state is static and
 * shared, and GoToBlock relies on the _uri and _gapName left by an earlier CreateApiLink.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.ServiceModel;
using System.Threading;
using System.Windows.Forms;
using GAPAPI;

namespace GoToGap
{
    public class GoToGAP
    {
        public GoToGAP() { }

        /// <summary>
        /// Holds the factory most recently built by CreateApiClient; the shown code only writes it.
        /// </summary>
        private static ChannelFactory<IAPI> _cf = null;

        /// <summary>
        /// Reports only whether _api holds a client, not whether that client belongs to the
        /// requested project or still answers.
        /// </summary>
        public static bool IsApiValid()
        {
            return _api != null;
        }

        /// <summary>
        /// Leaves the started process in _gapProcess so the caller can read its Id. Returns false
        /// without starting anything when neither the Obtanix folder nor a GAP4 or GAP3 folder
        /// inside it exists.
        /// </summary>
        static bool OpenGap(string gapName)
        {
            _gapProcess = new Process();
            _gapName = gapName;

            try
            {
                _gapProcess.StartInfo.WorkingDirectory = System.Environment.CurrentDirectory;

                string folder = "";
                // On 64-bit Windows the program is looked for under the 32-bit Program Files
                // folder.
                if (Environment.Is64BitOperatingSystem)
                {
                    folder = Environment.ExpandEnvironmentVariables("%ProgramFiles(x86)%");
                }
                else
                {
                    folder = Environment.ExpandEnvironmentVariables("%ProgramFiles%");
                }
                var gapDir = folder + @"\Obtanix";
                if (!Directory.Exists(gapDir)) return false;

                // When both versions are installed, GAP4 is used.
                if (Directory.Exists(gapDir + @"\GAP4"))
                {
                    gapDir += @"\GAP4\GAP4.exe";
                }
                else if (Directory.Exists(gapDir + @"\GAP3"))
                {
                    gapDir += @"\GAP3\GAP.exe";
                }
                else { return false; }

                _gapProcess.StartInfo.FileName = gapDir;

                // Quoting keeps a project path with spaces as a single argument.
                _gapProcess.StartInfo.Arguments = "\"" + gapName + "\"";
                if (Environment.OSVersion.Version.Major >= 6)
                {
                    _gapProcess.StartInfo.UseShellExecute = true;
                }
                if (!_gapProcess.Start())
                {
                    MessageBox.Show("Couldn't start GAP.");
                    return false;
                }
                // Waits up to 60 seconds and ignores the result, so a slow start still returns
                // true.
                _gapProcess.WaitForInputIdle(60000);
            }
            catch (Exception ex)
            {
                // Includes the attempted executable and argument so a bad install path shows up in
                // the message.
                _errorMessage = string.Format("{0} ({1} {2})", ex.Message, _gapProcess.StartInfo.FileName, _gapProcess.StartInfo.Arguments);
                Trace.WriteLine(_errorMessage);
                MessageBox.Show(_errorMessage);
                return false;
            }
            return true;
        }

        public static bool CreateApiLink(string gapName)
        {
            _gapName = gapName;
            Process[] gapProcesses, gap4Processes;
            try
            {
                gapProcesses = Process.GetProcessesByName("GAP");
                gap4Processes = Process.GetProcessesByName("GAP4");
            }
            catch (Exception)
            {
                MessageBox.Show("Failed trying to find running GAP instances");
                return false;
            }

            // No instance is running, so one is started directly.
            if (gapProcesses.Length == 0 && gap4Processes.Length == 0)
            {
                if (!OpenGap(gapName))
                {
                    return false;
                }
                _uri = API.Uri(_gapProcess.Id);
                _api = CreateApiClient(_uri, 2048L);
                return true;
            }
            else
            {
                // Each probe creates a client and may wait in CreateApiClient's retry loop when an
                // instance is not answering; an instance that never answers gives a null client and
                // is passed over.
                foreach (var process in gapProcesses)
                {
                    _uri = API.Uri(process.Id);
                    _api = CreateApiClient(_uri, 2048L);
                    // An exact string comparison, so paths that differ only in case or form do not
                    // match.
                    if (_api != null && _api.GetProjectFileName().Value == gapName)
                    {
                        return true;
                    }
                }
                foreach (var process in gap4Processes)
                {
                    _uri = API.Uri(process.Id);
                    _api = CreateApiClient(_uri, 2048L);
                    if (_api != null && _api.GetProjectFileName().Value == gapName)
                    {
                        return true;
                    }
                }
                // Other instances run but none has this project open, so a new one is started.
                if (!OpenGap(gapName))
                {
                    return false;
                }
                _uri = API.Uri(_gapProcess.Id);
                _api = CreateApiClient(_uri, 2048L);
                return true;
            }
        }

        /// <summary>
        /// Toggling always-on-top brings GAP to the front. Any exception, including one from a null
        /// _api, falls into the catch, which relinks by name and retries once. An exception thrown
        /// inside the catch escapes to the caller.
        /// </summary>
        public static bool GoToBlock(string blockName)
        {
            try
            {
                _api.SetAlwaysOnTop();
                _api.ResetAlwaysOnTop();
                // A fresh client replaces the one used for the toggles. A null result here makes
                // the next call throw into the catch path.
                _api = CreateApiClient(_uri, 2048L);
                if (_api.GotoBlock(blockName).ResultCode != ResultCode.SUCCESS)
                {
                    MessageBox.Show(String.Format("Could not go to \"{0}\" in {1}", blockName, _gapName));
                    return false;
                }
                return true;
            }
            catch {
                if (!CreateApiLink(_gapName))
                {
                    return false;
                }
                if (_api.GotoBlock(blockName).ResultCode != ResultCode.SUCCESS)
                {
                    MessageBox.Show(String.Format("Could not go to \"{0}\" in {1}", blockName, _gapName));
                    return false;
                }
                return true;
            }
        }

        /// <summary>
        /// Uses an unsecured named-pipe binding and returns the first channel that answers Ping.
        /// Each attempt sets a 10-minute operation timeout.
        /// </summary>
        static IAPI CreateApiClient(string uri, long maxReceivedMessageSize)
        {
            var binding = new NetNamedPipeBinding(NetNamedPipeSecurityMode.None)
            {
                MaxReceivedMessageSize = maxReceivedMessageSize,
            };
            var address = new EndpointAddress(uri);
            var channelFactory = new ChannelFactory<IAPI>(binding, address);
            _cf = channelFactory;

            // 2000 attempts, 500 ms apart, wait about 1000 seconds, roughly 16.7 minutes, before
            // giving up with null.
            for (var i = 0; i < 2000; ++i)
            {
                try
                {
                    var api = channelFactory.CreateChannel();
                    (api as System.ServiceModel.IClientChannel).OperationTimeout = TimeSpan.FromMinutes(10);
                    api.Ping();
                    return api;
                }
                catch
                {
                    Thread.Sleep(500);
                    continue;
                }
            }
            return null;
        }

        private static string _errorMessage = string.Empty;
        private static Process _gapProcess = null;
        private static IAPI _api = null;
        private static string _uri = "";
        private static string _gapName = "";

    }

}
