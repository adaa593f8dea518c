/*
 * Builds launcher scripts, a Windows batch file and a PowerShell script. The scripts start a set
 * of NetSimCE control executives (NCEs), an optional main model, further models, ModelManager and
 * external programs, and can first assign IP addresses with IPMaintenance.exe. CommonScriptWork
 * checks the chosen files and records in two static fields whether a main model is in use and
 * where the NetSim binaries are; in demo mode it also copies those binaries beside the script.
 * buildBat and buildPs1 read those fields, so CommonScriptWork has to run before them. Both
 * builders write script text line by line through a StreamWriter: paths under the script folder
 * become relative, options become script variables, and NCEs start in numbered order with the
 * start flag on the last one. The PowerShell script also closes running instances first, and two
 * helpers write polling loops on named semaphores that make it wait for NCEs to come up.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Windows.Forms;

namespace Keystone {
    /// <summary>
    /// All members are static. The two fields are the only state kept between calls:
    /// CommonScriptWork overwrites them and both builders read them.
    /// </summary>
    class ScriptBuilder {
        /// <summary>
        /// Set by CommonScriptWork to false when the main model entry is empty or equals
        /// noModelMsg. It decides whether the scripts start a main model and whether the last NCE
        /// gets the start flag. It starts as true until CommonScriptWork runs.
        /// </summary>
        private static Boolean mdlExists = true;
        /// <summary>
        /// Folder of the NetSim binaries as the scripts refer to it. In demo mode it is
        /// programfiles\bin relative to the script folder; otherwise it is the absolute bin path
        /// built from the NetSim variable. It stays null until CommonScriptWork has run.
        /// </summary>
        private static StringBuilder netsimLocation;

        /// <summary>
        /// Writes a PowerShell loop that retries every 0.25 s until SM2WGC_RESPONSE_SEMAPHORE0
        /// through SM2WGC_RESPONSE_SEMAPHORE(n-1) can all be opened. OpenExisting throws while any
        /// of them is absent, the catch swallows it, and the loop goes round again. For n = 3 it
        /// opens 0, 1 and 2 in one try block. The loop tests $allNCEsOpen without setting it, so it
        /// depends on buildPs1 declaring it $false in the header, and buildPs1 writes it at most
        /// once per script.
        /// </summary>
        private static void WaitForNCEsToOpen(int numberControlsToWaitFor, StreamWriter sw) {
            sw.WriteLine("");
            sw.WriteLine("\"Waiting for the NCEs to open before starting the model\"");
            sw.WriteLine("While ($allNCEsOpen -eq $false)");
            sw.WriteLine("{");
            sw.WriteLine("   try");
            sw.WriteLine("   {");
            // Each name is opened and closed at once. Only its existence matters, so no handle
            // stays open across the wait.
            StringBuilder sbSemaphore = new StringBuilder();
            for (int i = 0; i < numberControlsToWaitFor; i++) {
                sbSemaphore.Clear();
                sbSemaphore.Append(string.Format("SM2WGC_RESPONSE_SEMAPHORE{0}", i));
                sw.WriteLine("      $semaphoreName = [System.Threading.Semaphore]::OpenExisting(\"{0}\")", sbSemaphore);
                sw.WriteLine("      $semaphoreName.Close()");
            }
            sw.WriteLine("      $allNCEsOpen = $true");
            sw.WriteLine("   }");
            sw.WriteLine("   catch");
            sw.WriteLine("   {");
            sw.WriteLine("   # Do nothing. Wait until the semaphores exist");
            sw.WriteLine("   }");
            // The sleep runs on success as well as failure, so after the last semaphore opens the
            // loop waits 0.25 s once more before it sees the flag.
            sw.WriteLine("   sleep(.25)");
            sw.WriteLine("}");
            sw.WriteLine("");
        }

        /// <summary>
        /// Writes the same kind of loop for a single semaphore: SM2WGC_RESPONSE_SEMAPHORE followed
        /// by the given number. It resets $NCEOpen to $false first, so it can be written several
        /// times in one script. buildPs1 passes index - 2, so before NCE 3 starts the script waits
        /// on semaphore 1.
        /// </summary>
        private static void WaitForOneNCEToOpen(int controlNumberToWaitFor, StreamWriter sw) {
            sw.WriteLine("");
            sw.WriteLine("\"Waiting for the NCE to open before opening the next one\"");
            sw.WriteLine("$NCEOpen = $false");
            sw.WriteLine("While ($NCEOpen -eq $false)");
            sw.WriteLine("{");
            sw.WriteLine("   try");
            sw.WriteLine("   {");
            StringBuilder sbSemaphore = new StringBuilder();
            sbSemaphore.Append(string.Format("SM2WGC_RESPONSE_SEMAPHORE{0}", controlNumberToWaitFor));
            sw.WriteLine("      $semaphoreName = [System.Threading.Semaphore]::OpenExisting(\"{0}\")", sbSemaphore);
            sw.WriteLine("      $semaphoreName.Close()");
            sw.WriteLine("      $NCEOpen = $true");
            sw.WriteLine("   }");
            sw.WriteLine("   catch");
            sw.WriteLine("   {");
            sw.WriteLine("   # Do nothing. Wait until the semaphores exist");
            sw.WriteLine("   }");
            sw.WriteLine("   sleep(.25)");
            sw.WriteLine("}");
            // Gives one more second after the semaphore appears before the script moves on to
            // start the next NCE.
            sw.WriteLine("sleep(1)");

            sw.WriteLine("");
        }
        /// <summary>
        /// Checks the user's choices before any script is built, and at the first problem shows a
        /// message box and returns false. The script folder must exist and the name must be
        /// non-empty. The NCE 1 control file and every extra control file must exist, dynamic IO
        /// files must exist unless left empty, and every extra model must exist. On success it sets
        /// mdlExists and netsimLocation for the builders, and in demo mode it copies the NetSim
        /// runtime into the script folder.
        /// </summary>
        public static bool CommonScriptWork(string scriptLocation, string batName, List<TextBox> controlExecutive, List<TextBox> model, string CE1DynamicIo, List<TextBox> CEDynamicIo, bool usingDynamicIo,
            string mdlName, string noModelMsg, string Cntl1, string CE1IP, bool demo) {

            // NCE numbers in the messages start at 2 because Cntl1 is NCE 1, so the first extra
            // box is reported as NCE 2.
            int nceNumber = 2;
            if (!Directory.Exists(scriptLocation)) {
                MessageBox.Show("Invalid script location");
                return false;
            }

            if (batName == "") {
                MessageBox.Show("File name cannot be empty");
                return false;
            }

            if (!File.Exists(Cntl1)) {
                MessageBox.Show("Invalid Control name for NCE 1.");
                return false;
            }

            nceNumber = 2;
            foreach (TextBox textBox in controlExecutive) {
                if (!File.Exists(textBox.Text)) {
                    MessageBox.Show(string.Format("Invalid Control name for NCE {0}.", nceNumber));
                    return false;
                }
                nceNumber++;
            }

            if (usingDynamicIo) {
                // An empty dynamic IO entry is allowed and means that NCE gets no /d argument.
                // These files are checked only when usingDynamicIo is set.
                if (CE1DynamicIo != "" && !File.Exists(CE1DynamicIo)) {
                    MessageBox.Show("Invalid Dynamic IO file name for NCE 1.");
                    return false;
                }
                nceNumber = 2;
                foreach (TextBox textBox in CEDynamicIo) {
                    if (textBox.Text != "" && !File.Exists(textBox.Text)) {
                        MessageBox.Show(string.Format("Invalid Dynamic IO file name for NCE {0}.", nceNumber));
                        return false;
                    }
                    nceNumber++;
                }
            }

            // Reset before the test so a value from an earlier call never carries over. An empty
            // name or the noModelMsg text means no model, not an error.
            mdlExists = true;
            if (mdlName == "" || mdlName == noModelMsg) {
                mdlExists = false;
            }
            else if (!File.Exists(mdlName)) {
                MessageBox.Show("Invalid Model name");
                return false;
            }

            foreach (TextBox textBox in model) {
                if (!File.Exists(textBox.Text)) {
                    // The message names the TextBox by its Name property, not by a model number.
                    MessageBox.Show(string.Format("Invalid name for model {0}.", textBox.Name));
                    return false;
                }
            }
            
            // Each line reads the NetSim environment variable. The bin and IP Configurator paths
            // are joined to it with no separator, so they expect its value to end in a backslash;
            // the AT path adds its own.
            string nsBinDir = string.Format("{0}Programfiles\\bin", Environment.GetEnvironmentVariable("NetSim"));
            string atDir = string.Format("{0}\\AT", Environment.GetEnvironmentVariable("NetSim"));
            string ipConfiguratorDir = string.Format("{0}IP Configurator", Environment.GetEnvironmentVariable("NetSim"));

            netsimLocation = new StringBuilder();
            // netsimLocation is later placed before /NetSimCE.exe and /ModelManager.exe in the
            // .bat, and in demo mode it is put on PATH. In demo mode the scripts therefore use a
            // folder under the script folder rather than the installation.
            if (demo) {
                // Relative paths
                netsimLocation.Append("programfiles\\bin");
            }
            else {
                // Absolute paths
                netsimLocation.Append(nsBinDir);
            }

            if (demo) {
                // Example: scriptLocation C:\Run gives C:\Run\programfiles\bin as the copy target.
                string absoluteDemo = string.Format("{0}\\{1}", scriptLocation, netsimLocation);
                try {
                    if (!Directory.Exists(absoluteDemo)) {
                        Directory.CreateDirectory(absoluteDemo);
                    }
                }
                catch (Exception e) {
                    MessageBox.Show(e.Message);
                    return false;
                }
                try {
                    // Each copy overwrites an existing file, so building again refreshes the set.
                    // The first failing copy shows its message and returns false, and files
                    // already copied stay in place.
                    File.Copy(nsBinDir + "\\" + "mfc140.dll", absoluteDemo + "\\" + "mfc140.dll", true);
                    File.Copy(nsBinDir + "\\" + "msvcp140.dll", absoluteDemo + "\\" + "msvcp140.dll", true);
                    File.Copy(nsBinDir + "\\" + "vcruntime140.dll", absoluteDemo + "\\" + "vcruntime140.dll", true);
                    File.Copy(nsBinDir + "\\" + "netsimce.exe", absoluteDemo + "\\" + "netsimce.exe", true);
                    File.Copy(ipConfiguratorDir + "\\" + "IPMaintenance.exe", absoluteDemo + "\\" + "IPMaintenance.exe", true);
                    File.Copy(nsBinDir + "\\" + "perl.exe", absoluteDemo + "\\" + "perl.exe", true);
                    File.Copy(nsBinDir + "\\" + "perl100.dll", absoluteDemo + "\\" + "perl100.dll", true);
                    File.Copy(nsBinDir + "\\" + "perlglob.exe", absoluteDemo + "\\" + "perlglob.exe", true);
                    File.Copy(nsBinDir + "\\" + "perlis.dll", absoluteDemo + "\\" + "perlis.dll", true);
                    File.Copy(nsBinDir + "\\" + "sm2wgc.dll", absoluteDemo + "\\" + "sm2wgc.dll", true);
                    File.Copy(nsBinDir + "\\" + "wgcintfc.dll", absoluteDemo + "\\" + "wgcintfc.dll", true);
                    File.Copy(nsBinDir + "\\" + "sleep.exe", absoluteDemo + "\\" + "sleep.exe", true);
                    File.Copy(nsBinDir + "\\" + "Encryption.dll", absoluteDemo + "\\" + "Encryption.dll", true);
                    File.Copy(nsBinDir + "\\" + "Encryption_nat.dll", absoluteDemo + "\\" + "Encryption_nat.dll", true);
                    File.Copy(nsBinDir + "\\" + "LicenseAuthorization.dll", absoluteDemo + "\\" + "LicenseAuthorization.dll", true);
                    File.Copy(nsBinDir + "\\" + "LicenseAuthorization_nat.dll", absoluteDemo + "\\" + "LicenseAuthorization_nat.dll", true);
                    File.Copy(nsBinDir + "\\" + "Utility.dll", absoluteDemo + "\\" + "Utility.dll", true);
                    File.Copy(nsBinDir + "\\" + "Sid.dll", absoluteDemo + "\\" + "Sid.dll", true);
                    File.Copy(nsBinDir + "\\" + "SidFileParser.dll", absoluteDemo + "\\" + "SidFileParser.dll", true);
                    File.Copy(nsBinDir + "\\" + "EPPlus.dll", absoluteDemo + "\\" + "EPPlus.dll", true);
                    File.Copy(nsBinDir + "\\" + "GoToGap.dll", absoluteDemo + "\\" + "GoToGap.dll", true);
                    File.Copy(nsBinDir + "\\" + "GAPAPI.dll", absoluteDemo + "\\" + "GAPAPI.dll", true);
                    File.Copy(nsBinDir + "\\" + "XlsxReadWrite.dll", absoluteDemo + "\\" + "XlsxReadWrite.dll", true);

                    // The AT tool and its libraries come from the AT folder but go into the same
                    // bin folder as the rest.
                    File.Copy(atDir + "\\" + "AT.exe", absoluteDemo + "\\" + "AT.exe", true);
                    File.Copy(atDir + "\\" + "AT Help.chm", absoluteDemo + "\\" + "AT Help.chm", true);
                    File.Copy(atDir + "\\" + "IpControl.dll", absoluteDemo + "\\" + "IpControl.dll", true);
                    File.Copy(atDir + "\\" + "RichTextBoxPrintCtrl.dll", absoluteDemo + "\\" + "RichTextBoxPrintCtrl.dll", true);
                    File.Copy(atDir + "\\" + "TextBoxAscii.dll", absoluteDemo + "\\" + "TextBoxAscii.dll", true);
                    File.Copy(atDir + "\\" + "XmlReader.dll", absoluteDemo + "\\" + "XmlReader.dll", true);


                    // With a main model, sm2wgc, wgcintfc and their 64 variants are also copied
                    // into the model's own folder, next to its executable.
                    if (mdlExists) {
                        File.Copy(nsBinDir + "\\" + "sm2wgc.dll", Path.GetDirectoryName(mdlName) + "\\" + "sm2wgc.dll", true);
                        File.Copy(nsBinDir + "\\" + "wgcintfc.dll", Path.GetDirectoryName(mdlName) + "\\" + "wgcintfc.dll", true);
                        File.Copy(nsBinDir + "\\" + "sm2wgc64.dll", Path.GetDirectoryName(mdlName) + "\\" + "sm2wgc64.dll", true);
                        File.Copy(nsBinDir + "\\" + "wgcintfc64.dll", Path.GetDirectoryName(mdlName) + "\\" + "wgcintfc64.dll", true);
                    }
                }
                catch (Exception ex) {
                    MessageBox.Show(ex.Message);
                    return false;
                }
            }
            return true;
        }

        /// <summary>
        /// "%CD%\" for the .bat to put in front of path, which it writes with "batLocation\"
        /// removed. A path from another folder keeps its full form and so gets "".
        /// </summary>
        private static string CdPrefix(string path, string batLocation) {
            // Strips "<batLocation>\" the same way the callers do, then tests what is left. With
            // batLocation C:\Run, C:\Run\ctl\a.ctl becomes ctl\a.ctl, which is not rooted, so the
            // result is %CD%\. D:\x\a.ctl is unchanged and rooted, so the result is "". The match
            // is a case-sensitive substring replace, so a path spelled with other letter case
            // keeps its full form.
            return Path.IsPathRooted(path.Replace(batLocation + "\\", "")) ? "" : "%CD%\\";
        }

        public static bool buildBat(string batLocation, string batName, List<TextBox> controlExecutive, List<TextBox> model, List<TextBox> externalProgram, List<TextBox> CEip,
            string mdlName, string noModelMsg, string Cntl1, string CE1IP, bool demo, bool startComms, bool startATComms, bool runControlsMin, bool runModelsMin, bool startControls, bool pause, bool specifyIP, int numControls,
            string CE1DynamicIo, List<TextBox> CEDynamicIo, bool usingDynamicIo) {

            
            StringBuilder sb = new StringBuilder();
            int index;

            string file = String.Format("{0}/{1}.bat", batLocation, batName);
            StreamWriter sw;
            try {
                // new StreamWriter creates or overwrites the file. A failure here, such as a bad
                // folder or no access, is shown and returns false before anything is written.
                sw = new StreamWriter(file);
            }
            catch (Exception ex) {
                MessageBox.Show(ex.Message);
                return false;
            }

            // In demo mode the bin folder goes at the front of PATH relative to the current
            // directory and NETSIM points at the current directory, so the copied files are found
            // when the .bat runs from its own folder.
            if (demo) {
                sw.WriteLine("@set path=./{0};%path%", netsimLocation);
                sw.WriteLine("@set NETSIM=%CD%/");
            }

            // CE_control_num is the NCE number passed on each start line; it is set again for
            // every extra control below.
            sw.WriteLine("@set CE_control_num=1");
            if (startComms) {
                sw.WriteLine("@set CE_start_comm=/c");
            }
            else {
                sw.WriteLine("@set CE_start_comm=");
            }

            if (startATComms) {
                sw.WriteLine("@set CE_start_ATcomm=/a");
            }
            else {
                sw.WriteLine("@set CE_start_ATcomm=");
            }

            // /i is decided from mdlName directly, with the same no-model test that
            // CommonScriptWork uses.
            if (mdlName == "" || mdlName == noModelMsg) {
                sw.WriteLine("@set CE_internal=/i");
            }
            else {
                sw.WriteLine("@set CE_internal=");
            }
            if (runControlsMin) {
                sw.WriteLine("@set CE_minimize=/MIN");
            }
            else {
                sw.WriteLine("@set CE_minimize=");
            }
            // Models_minimize is the /MIN switch for cmd start, while MM_minimize is the -MIN
            // argument given to ModelManager.
            if (runModelsMin) {
                sw.WriteLine("@set Models_minimize=/MIN");
                sw.WriteLine("@set MM_minimize=-MIN");
            }
            else {
                sw.WriteLine("@set Models_minimize=");
                sw.WriteLine("@set MM_minimize=");
            }
            if (demo) {
                sw.WriteLine("@set CE_demo=/d");
            }
            else {
                sw.WriteLine("@set CE_demo=");
            }
            if (specifyIP) {
                sw.WriteLine(string.Format("@set Spec_IP=/p{0}", CE1IP));
            }
            else {
                sw.WriteLine("@set Spec_IP=");
            }

            //if there is a model, we want to open the NCEs first and then the model
            if (startControls && !mdlExists) {
                sw.WriteLine("@set CE_start=/s");
            }
            else {
                sw.WriteLine("@set CE_start=");
            }

            sb.Length = 0;
            // The path is made relative by removing "<batLocation>\". A path outside that folder
            // keeps its full form, so it gets no %CD%\ in front of it.
            sb.Append(string.Format("@set CE_rel_path={0}", Cntl1.Replace(batLocation + "\\", "")));
            sw.WriteLine(sb);
            // Example with batLocation C:\Run and Cntl1 C:\Run\ctl\a.ctl: CE_rel_path is ctl\a.ctl
            // and CE_file_w_path is "%CD%\%CE_rel_path%". The quotes keep a path with spaces as
            // one argument.
            sw.WriteLine("@set CE_file_w_path=\"{0}%CE_rel_path%\"", CdPrefix(Cntl1, batLocation));

            // /d is written only when dynamic IO is on and NCE 1 has a file; otherwise the
            // variable is blanked, so the start line receives nothing there.
            if (usingDynamicIo && CE1DynamicIo != "") {
                sb.Clear();
                sb.Append(string.Format("@set Spec_DIO_rel={0}", CE1DynamicIo.Replace(batLocation + "\\", "")));
                sw.WriteLine(sb);
                sw.WriteLine("@set Spec_DIO_w_path=/d\"{0}%Spec_DIO_rel%\"", CdPrefix(CE1DynamicIo, batLocation));
            }
            else {
                sw.WriteLine("@set Spec_DIO_w_path=");
            }

            // Demo mode copied the tool into the bin folder. Otherwise the ~1 short name depends
            // on 8.3 names being turned on.
            sw.WriteLine("@set ipconfig=%netsim%\\{0}\\IPMaintenance.exe", demo ? netsimLocation.ToString() : "ipconf~1");

            sw.WriteLine("");
            if (specifyIP) {
                string[] ArrIP = CE1IP.Split(',');
                if (ArrIP.Length > 0) {
                    sw.Write("%ipconfig% ");
                    for (int i = 0; i < ArrIP.Length; i++) {
                        if (i > 0) {
                            sw.Write(" ");
                        }
                        sw.Write(string.Format("add {0} 255.255.0.0", ArrIP[i]));
                    }

                }
                foreach (TextBox textBox in CEip) {
                    ArrIP = textBox.Text.Split(',');
                    if (ArrIP.Length > 0) {
                        for (int i = 0; i < ArrIP.Length; i++) {
                            sw.Write(" ");
                            sw.Write(string.Format("add {0} 255.255.0.0", ArrIP[i]));
                        }

                    }
                }
            }
            // Ends the IPMaintenance line, or writes a blank line when IPs are not specified.
            sw.WriteLine("");

            // With no extra controls, NCE 1 is also the last one, so it takes %CE_start%;
            // otherwise the flag is left off its start line.
            if (numControls == 0) {
                sw.WriteLine("start %CE_minimize% {0}/NetSimCE.exe %CE_start% %CE_demo% %CE_internal% %Spec_IP% %CE_start_comm% %CE_start_ATcomm% %Spec_DIO_w_path% %CE_control_num% %CE_file_w_path%", netsimLocation.ToString());
            }
            else {

                sw.WriteLine("start %CE_minimize% {0}/NetSimCE.exe %CE_demo% %CE_internal% %CE_start_comm% %CE_start_ATcomm% %Spec_IP% %Spec_DIO_w_path% %CE_control_num% %CE_file_w_path%", netsimLocation.ToString());
            }
            // index is raised at the top of each pass, so the first extra control is NCE 2 and
            // reads CEip[0] and CEDynamicIo[0]. When their option is on, those lists need an entry
            // for every control, or the indexing throws.
            index = 1;

            foreach (TextBox textBox in controlExecutive) {
                index++;
                sw.WriteLine("");
                if (specifyIP) {
                    sw.WriteLine(string.Format("@set Spec_IP=/p{0}", CEip[index - 2].Text));
                }
                else {
                    sw.WriteLine("@set Spec_IP=");
                }

                // The && keeps CEDynamicIo from being read when dynamic IO is off.
                if (usingDynamicIo && CEDynamicIo[index - 2].Text != "") {
                    sb.Clear();
                    sb.Append(string.Format("@set Spec_DIO_rel={0}", CEDynamicIo[index - 2].Text.Replace(batLocation + "\\", "")));
                    sw.WriteLine(sb);
                    sw.WriteLine("@set Spec_DIO_w_path=/d\"{0}%Spec_DIO_rel%\"", CdPrefix(CEDynamicIo[index - 2].Text, batLocation));
                }
                else {
                    sw.WriteLine("@set Spec_DIO_w_path=");
                }

                sw.WriteLine("@set CE_control_num={0}", index);
                sb.Length = 0;
                sb.Append(string.Format("@set CE_rel_path={0}", textBox.Text.Replace(batLocation + "\\", "")));
                sw.WriteLine(sb);
                sw.WriteLine("@set CE_file_w_path=\"{0}%CE_rel_path%\"", CdPrefix(textBox.Text, batLocation));
                sw.WriteLine("REM Increase these sleep times if the Control Executives are not opening in the correct order");
                // The 5-second sleep between starts is all that keeps the NCEs in order in the
                // .bat. The REM line above tells the user to raise it.
                sw.WriteLine("sleep 5");
                // Example: numControls 2 means three NCEs. The pass with index 3 satisfies 2 == 3
                // - 1 and gets %CE_start%.
                if (numControls == index - 1) {
                    sw.WriteLine("start %CE_minimize% {0}/NetSimCE.exe %CE_start% %CE_demo% %CE_internal% %CE_start_comm% %CE_start_ATcomm% %Spec_IP% %Spec_DIO_w_path% %CE_control_num% %CE_file_w_path%", netsimLocation);
                }
                else {
                    sw.WriteLine("start %CE_minimize% {0}/NetSimCE.exe %CE_demo% %CE_internal% %CE_start_comm% %CE_start_ATcomm% %Spec_IP% %Spec_DIO_w_path% %CE_control_num% %CE_file_w_path%", netsimLocation);
                }
            }


            // The main model starts after every NCE has been launched, either after the user
            // presses a key or after 5 seconds.
            if (mdlExists) {
                if (pause) {
                    sw.WriteLine("pause");
                }
                else {
                    sw.WriteLine("sleep 5");
                }
                
                sb.Length = 0;
                sb.Append(string.Format("@set CE_rel_mdl={0}", mdlName.Replace(batLocation + "\\", "")));
                sw.WriteLine(sb);
                sb.Length = 0;
                // The folder is taken with its closing backslash, so the script folder itself
                // becomes "" rather than keeping its full form.
                sb.Append(string.Format("@set CE_rel_mdl_path={0}", (Path.GetDirectoryName(mdlName) + "\\").Replace(batLocation + "\\", "")));
                sw.WriteLine(sb);
                // CE_model_w_path is the executable to run and CE_mdl_path is its folder. Each
                // gets %CD%\ only when its path was under batLocation.
                sw.WriteLine("@set CE_model_w_path={0}%CE_rel_mdl%", CdPrefix(mdlName, batLocation));
                sw.WriteLine("@set CE_mdl_path={0}%CE_rel_mdl_path%", CdPrefix(Path.GetDirectoryName(mdlName) + "\\", batLocation));
                // The first quoted argument of start is the window title, and /D makes the model's
                // folder the working directory.
                sw.WriteLine("start \"Model\" /D\"%CE_mdl_path%\" %Models_minimize% \"%CE_model_w_path%\"");
            }

            // Extra models start one after another with no wait, and each one reuses the same
            // variables.
            foreach (TextBox textBox in model) {
                sb.Length = 0;
                sb.Append(string.Format("@set CE_rel_mdl={0}", textBox.Text.Replace(batLocation + "\\", "")));
                sw.WriteLine(sb);
                sb.Length = 0;
                sb.Append(string.Format("@set CE_rel_mdl_path={0}", (Path.GetDirectoryName(textBox.Text) + "\\").Replace(batLocation + "\\", "")));
                sw.WriteLine(sb);
                sw.WriteLine("@set CE_model_w_path={0}%CE_rel_mdl%", CdPrefix(textBox.Text, batLocation));
                sw.WriteLine("@set CE_mdl_path={0}%CE_rel_mdl_path%", CdPrefix(Path.GetDirectoryName(textBox.Text) + "\\", batLocation));
                sw.WriteLine("start \"Model\" /D\"%CE_mdl_path%\" %Models_minimize% \"%CE_model_w_path%\"");
            }

            if (model.Count > 0) {
                // ModelManager starts only when there are extra models. -N gets their count plus
                // one, so two extra models give -N3.
                sw.WriteLine("start  {0}/ModelManager.exe -R %MM_minimize% -N{1}", netsimLocation, model.Count + 1);
            }

            foreach (TextBox textBox in externalProgram) {
                sw.WriteLine("");
                sw.WriteLine("sleep 5");
                // The path loses "batLocation\" but gets no %CD%\, so it resolves against the
                // current directory; a path from another folder stays absolute.
                sw.WriteLine(string.Format("start \"program\" \"{0}\"", textBox.Text.Replace(batLocation + "\\", "")));
            }


            // A .bat without setlocal leaves its @set values in the console that ran it, so these
            // are blanked before the script ends.
            sw.WriteLine("@set CE_control_num=");
            sw.WriteLine("@set CE_start_comm=");
            sw.WriteLine("@set CE_start_ATcomm=");
            sw.WriteLine("@set CE_internal=");
            sw.WriteLine("@set CE_minimize=");
            sw.WriteLine("@set CE_demo=");
            sw.WriteLine("@set Spec_IP=");
            sw.WriteLine("@set CE_start=");
            sw.WriteLine("@set CE_model_w_path=");
            sw.WriteLine("@set CE_mdl_path=");
            sw.WriteLine("@set CE_rel_path=");
            sw.WriteLine("@set CE_file_w_path=");
            sw.WriteLine("@set CE_rel_mdl=");
            sw.WriteLine("@set CE_rel_mdl_path=");
            sw.WriteLine("@set ipconfig=");

            // Flush and Close write the text out. Returning true only means the file was written,
            // not that it will run.
            sw.Flush();
            sw.Close();

            return true;
        }

        /// <summary>
        /// Writes &lt;batName&gt;.ps1 in batLocation. The script finds its own folder, declares
        /// path, IP and dynamic IO variables numbered by NCE, and closes any running NetSimCE, main
        /// model and ModelManager. It then assigns IPs, starts the NCEs with semaphore waits
        /// between them, and starts the models, ModelManager and programs. Paths are joined to the
        /// script's folder, so it runs from any current directory. CommonScriptWork must have run
        /// first.
        /// </summary>
        public static bool buildPs1(string batLocation, string batName, List<TextBox> controlExecutive, List<TextBox> model, List<TextBox> externalProgram, List<TextBox> CEip, string mdlName,
            string noModelMsg, string Cntl1, string CE1IP, bool demo, bool startComms, bool startATComms, bool runControlsMin, bool runModelsMin, bool startControls, bool pause, bool specifyIP, int numControlsZeroBased,
            string CE1DynamicIo, List<TextBox> CEDynamicIo, bool usingDynamicIo) {

            int index;
            StringBuilder sb = new StringBuilder();
            // Example: three NCEs give numControlsZeroBased 2 and numControlExecutives 3, and the
            // extra NCE whose index equals 3 is treated as the last.
            int numControlExecutives = numControlsZeroBased + 1;

            string file = String.Format("{0}/{1}.ps1", batLocation, batName);
            StreamWriter sw;
            try {
                sw = new StreamWriter(file);
            }
            catch (Exception ex) {
                MessageBox.Show(ex.Message);
                return false;
            }

            // Get path to this script
            sw.WriteLine("$NewAppPath = split-path -parent $MyInvocation.MyCommand.Definition");

            // All paths are set as variables at the top and joined with $NewAppPath later, which
            // lets the script run from any current directory. Path.Combine keeps a path from
            // another folder, which stays absolute, as it is.
            sw.WriteLine("[string]$NCE1_rel_path = \"{0}\"", Cntl1.Replace(batLocation + "\\", ""));

            // Extra controls become $NCE2_rel_path, $NCE3_rel_path and so on, matching the index
            // that the start loop uses later.
            index = 2;
            foreach (TextBox textBox in controlExecutive) {
                sw.WriteLine("[string]$NCE{0}_rel_path = \"{1}\"", index, textBox.Text.Replace(batLocation + "\\", ""));
                index++;
            }





            sb.Clear();
            // With dynamic IO off, the text '' is written inside double quotes, so $Spec_DIO1_rel
            // holds two quote characters rather than an empty string. The later test then takes
            // the else branch, which with dynamic IO off assigns '' as well.
            sb.Append(usingDynamicIo ? CE1DynamicIo : "''");

            sw.WriteLine("[string]$Spec_DIO1_rel = \"{0}\"", sb.ToString().Replace(batLocation + "\\", ""));
            index = 2;
            foreach (TextBox textBox in CEDynamicIo) {
                sb.Clear();
                sb.Append(usingDynamicIo ? textBox.Text : "''");
                sw.WriteLine("[string]$Spec_DIO{0}_rel = \"{1}\"", index, sb.ToString().Replace(batLocation + "\\", ""));
                index++;
            }

            sb.Clear();

            sb.Append(specifyIP ? string.Format("\"/p{0}\"", CE1IP) : "''");
            sw.WriteLine("[string]$Spec_IP1 = {0}", sb.ToString());
            index = 2;
            foreach (TextBox textBox in CEip) {
                sb.Clear();
                sb.Append(specifyIP ? string.Format("\"/p{0}\"", textBox.Text) : "''");
                sw.WriteLine("[string]$Spec_IP{0} = {1}", index, sb.ToString());
                index++;
            }

            // Only the main model gets $NCE1_rel_mdl. Extra models are numbered from 2 below, and
            // programs from 1.
            if (mdlExists) {
                sw.WriteLine("[string]$NCE1_rel_mdl=\"{0}\"", mdlName.Replace(batLocation + "\\", ""));
            }

            index = 2;
            foreach (TextBox textBox in model) {
                sw.WriteLine("[string]$NCE{0}_rel_mdl=\"{1}\"", index, textBox.Text.Replace(batLocation + "\\", ""));
                index++;
            }
            index = 1;
            foreach (TextBox textBox in externalProgram) {
                sw.WriteLine("[string]$Program{0}=\"{1}\"", index, textBox.Text.Replace(batLocation + "\\", ""));
                index++;
            }


            sw.WriteLine("# Make sure all Control Executives are closed and the model is not running");
            // Stop turns Get-Process on a process that isn't running into an exception. The wait
            // loops below rely on that to leave through their Catch blocks.
            sw.WriteLine("$ErrorActionPreference = \"Stop\"");
            sw.WriteLine("[bool]$allNCEsOpen = $false");
            sw.WriteLine("[bool]$NCEOpen = $false");
            sw.WriteLine("[bool]$waitingForClose = $true");
            sw.WriteLine("Try");
            sw.WriteLine("{");
            sw.WriteLine("    \"Waiting for NCEs to close\"");
            // Each NetSimCE window is asked to close, and Get-Process is then polled every 100 ms
            // until it throws. If none is running, the first Get-Process throws and the outer
            // Catch just reports that.
            sw.WriteLine("    Get-Process NetSimCE |   Foreach-Object { $_.CloseMainWindow() | Out-Null } | stop-process");
            sw.WriteLine("    While ($waitingForClose -eq $true)");
            sw.WriteLine("    {");
            sw.WriteLine("        Try");
            sw.WriteLine("        {");
            sw.WriteLine("            Get-Process NetSimCE | Out-Null");
            sw.WriteLine("            Start-Sleep -m 100");
            sw.WriteLine("        }");
            sw.WriteLine("        Catch");
            sw.WriteLine("        {");
            sw.WriteLine("            $waitingForClose = $false");
            sw.WriteLine("            \"All NCEs have been closed\"");
            sw.WriteLine("        }");
            sw.WriteLine("    }");
            sw.WriteLine("}");
            sw.WriteLine("Catch [system.exception]");
            sw.WriteLine("{");
            sw.WriteLine("    \"No NCE Currently Running\"");
            sw.WriteLine("}");
            // The main model's process name is its file name without extension. kill throws when
            // no such process runs, which lands in the outer Catch.
            sw.WriteLine("$modelBaseName = [System.IO.Path]::GetFileNameWithoutExtension($NCE1_rel_mdl)");
            sw.WriteLine("Try");
            sw.WriteLine("{");
            sw.WriteLine("    $waitingForClose = $true");
            sw.WriteLine("    kill -Processname $modelBaseName");
            sw.WriteLine("    \"Waiting for $modelBaseName to close\"");
            sw.WriteLine("    While ($waitingForClose -eq $true)");
            sw.WriteLine("    {");
            sw.WriteLine("        Try");
            sw.WriteLine("        {");
            sw.WriteLine("            Get-Process $modelBaseName | Out-Null");
            sw.WriteLine("            Start-Sleep -m 100");
            sw.WriteLine("        }");
            sw.WriteLine("        Catch");
            sw.WriteLine("        {");
            sw.WriteLine("            $waitingForClose = $false");
            sw.WriteLine("            \"$modelBaseName has closed\"");
            sw.WriteLine("        }");
            sw.WriteLine("    }");
            sw.WriteLine("}");
            sw.WriteLine("Catch [system.exception]");
            sw.WriteLine("{");
            sw.WriteLine("    \"The model is not currently running\"");
            sw.WriteLine("}");



            sw.WriteLine("Try");
            sw.WriteLine("{");
            sw.WriteLine("    $waitingForClose = $true");
            // Uses the same close-and-poll pattern for ModelManager.
            sw.WriteLine("    Get-Process ModelManager |   Foreach-Object { $_.CloseMainWindow() | Out-Null } | stop-process");
            sw.WriteLine("    \"Waiting for ModelManager to close\"");
            sw.WriteLine("    While ($waitingForClose -eq $true)");
            sw.WriteLine("    {");
            sw.WriteLine("        Try");
            sw.WriteLine("        {");
            sw.WriteLine("            Get-Process ModelManager | Out-Null");
            sw.WriteLine("            Start-Sleep -m 100");
            sw.WriteLine("        }");
            sw.WriteLine("        Catch");
            sw.WriteLine("        {");
            sw.WriteLine("            $waitingForClose = $false");
            sw.WriteLine("            \"ModelManager has closed\"");
            sw.WriteLine("        }");
            sw.WriteLine("    }");
            sw.WriteLine("}");
            sw.WriteLine("Catch [system.exception]");
            sw.WriteLine("{");
            sw.WriteLine("    \"The model manager is not currently running\"");
            sw.WriteLine("}");
            sw.WriteLine("");





            if (demo) {
                // In demo mode the copied bin folder goes first on PATH, and NetSim is set to the
                // script folder with a trailing backslash, so the executable paths below resolve
                // to the copies.
                sw.WriteLine("$Env:path =  ($NewAppPath + \"/{0};\" +$Env:path)", netsimLocation);
                sw.WriteLine("$Env:Netsim = ($NewAppPath + \"\\\")");
            }


            sb.Clear();
            // Flags are written as quoted PowerShell strings, or '' for none, so they expand to
            // nothing or one token inside the -ArgumentList strings.
            sb.Append(startComms ? "\"/c\"" : "''");
            sw.WriteLine("[string]$NCE_start_comm = {0}", sb.ToString());

            sb.Clear();
            sb.Append(startATComms ? "\"/a\"" : "''");
            sw.WriteLine("[string]$NCE_start_ATcomm = {0}", sb.ToString());

            sb.Clear();
            sb.Append(mdlName == "" || mdlName == noModelMsg ? "\"/i\"" : "''");
            sw.WriteLine("[string]$NCE_internal = {0}", sb.ToString());

            sb.Clear();
            // Minimized and Normal are values for Start-Process -WindowStyle.
            sb.Append(runControlsMin ? "\"Minimized\"" : "\"Normal\"");
            sw.WriteLine("[string]$NCE_minimize = {0}", sb.ToString());

            sb.Clear();
            sb.Append(runModelsMin ? "\"Minimized\"" : "\"Normal\"");
            sw.WriteLine("[string]$Models_minimize = {0}", sb.ToString());

            sb.Clear();
            sb.Append(runModelsMin ? "\"-MIN\"" : "''");
            sw.WriteLine("[string]$MM_minimize = {0}", sb.ToString());

            sb.Clear();
            sb.Append(demo ? "\"/d\"" : "''");
            sw.WriteLine("[string]$NCE_demo = {0}", sb.ToString());

            sb.Clear();
            // As in the .bat, /s goes to the last NCE only when there is no main model.
            sb.Append(startControls && !mdlExists ? "\"/s\"" : "''");
            sw.WriteLine("[string]$NCE_start = {0}", sb.ToString());

            // The path is wrapped in literal double quotes so that a path with spaces stays one
            // argument inside -ArgumentList.
            sw.WriteLine("[string]$NCE_file_w_path = '\"' + [System.IO.Path]::Combine($NewAppPath, $NCE1_rel_path) + '\"'");


            sb.Clear();
            if(usingDynamicIo) {
                sb.Append("' /d\"' + [System.IO.Path]::Combine($NewAppPath, $Spec_DIO1_rel) + '\"'");
            }
            else {
                sb.Append("''");
            }

            // An empty entry gives a single space, so no /d argument; otherwise /d is followed by
            // the path joined to the script folder.
            sw.WriteLine("if ($Spec_DIO1_rel -eq \"\")");
            sw.WriteLine("   {[string]$NCE_Spec_DIO = ' '}");
            sw.WriteLine("else");
            sw.WriteLine("{");
            sw.WriteLine("   [string]$NCE_Spec_DIO = {0}", sb.ToString());
            sw.WriteLine("}");

            // Demo mode copied the tool into the bin folder.
            sw.WriteLine("[string]$ipconfig = $env:NetSim + \"{0}\\IPMaintenance.exe\"", demo ? netsimLocation.ToString() : "ipconf~1");
            // These are joined with no separator, so $env:NetSim must end in one, as the demo
            // setting above does.
            sw.WriteLine("[string]$NCE_executable = $env:NetSim + \"Programfiles/bin/NetSimCE.exe\"");
            sw.WriteLine("[string]$MM_executable = $env:NetSim + \"Programfiles/bin/ModelManager.exe\"");
            sw.WriteLine("");

            if (specifyIP) {
                string[] ArrIP = CE1IP.Split(',');
                if (ArrIP.Length > 0) {
                    sw.Write("$Process = Start-Process \"$ipconfig\" -PassThru -ArgumentList \"");
                    for (int i = 0; i < ArrIP.Length; i++) {
                        if (i > 0) {
                            sw.Write(" ");
                        }
                        sw.Write(string.Format("add {0} 255.255.0.0", ArrIP[i]));
                    }
                    
                }
                foreach (TextBox textBox in CEip) {
                    ArrIP = textBox.Text.Split(',');
                    if (ArrIP.Length > 0) {
                        for (int i = 0; i < ArrIP.Length; i++) {
                            sw.Write(" ");
                            sw.Write(string.Format("add {0} 255.255.0.0", ArrIP[i]));
                        }

                    }
                }
                sw.WriteLine("\"");
                // Waits up to 120 one-second ticks for IPMaintenance to exit, then one more
                // second, before any NCE starts.
                sw.WriteLine("$Time = 0");
                sw.WriteLine("while(-not $process.HasExited -and $Time -lt 120){");
                sw.WriteLine("   Start-Sleep -m 1000");
                sw.WriteLine("   $Time ++");
                sw.WriteLine("}");
                sw.WriteLine("Start-Sleep -m 1000");
            }
            sw.WriteLine("");

            sw.WriteLine("\"Starting NCE 1\"");
            // With a single NCE, NCE 1 is the last one and takes $NCE_start. The 1 before the file
            // path is the NCE number.
            if (numControlExecutives == 1) {
                sw.WriteLine("Start-Process $NCE_executable -ArgumentList \"$NCE_start $NCE_demo $NCE_internal $NCE_start_comm $NCE_start_ATcomm $Spec_IP1 $NCE_Spec_DIO 1 $NCE_file_w_path\" -WindowStyle $NCE_minimize");
            }
            else {
                sw.WriteLine("Start-Process $NCE_executable -ArgumentList \"$NCE_demo $NCE_internal $NCE_start_comm $NCE_start_ATcomm $Spec_IP1 $NCE_Spec_DIO 1 $NCE_file_w_path\" -WindowStyle $NCE_minimize");

            }
            index = 1;

            foreach (TextBox textBox in controlExecutive) {
                index++;
                sb.Length = 0;
                // sb is empty here, so this writes a blank line between NCE blocks.
                sw.WriteLine(sb);

                // $NCE_file_w_path and $NCE_Spec_DIO are reassigned for each NCE before its
                // Start-Process line.
                sw.WriteLine("$NCE_file_w_path = '\"' + [System.IO.Path]::Combine($NewAppPath, $NCE{0}_rel_path) + '\"'", index);
                // With dynamic IO off the per-NCE test is not written, and a space is used so the
                // start line gets no /d argument.
                if (usingDynamicIo) {
                    sw.WriteLine("if ($Spec_DIO{0}_rel -eq \"\")", index);
                    sw.WriteLine("   {$NCE_Spec_DIO = ' '}");
                    sw.WriteLine("else");
                    sw.WriteLine("{");
                    sw.WriteLine("   $NCE_Spec_DIO = ' /d\"' + [System.IO.Path]::Combine($NewAppPath, $Spec_DIO{0}_rel) + '\"'", index);
                    sw.WriteLine("}");
                }
                else {
                    sw.WriteLine("$NCE_Spec_DIO = ' '");
                }

                sw.WriteLine("\"Starting NCE {0}\"", index);

                // Only before NCE 2, 3 and 4 does the script wait on semaphore index - 2, for
                // example semaphore 0 before NCE 2. Later NCEs start right after their message.
                if (index < 5)
                {
                    WaitForOneNCEToOpen(index - 2, sw);
                }
                // Example with four NCEs and no model: before NCE 4 the script waits on semaphore
                // 2, then on semaphores 0 to 2 together, then starts NCE 4 with $NCE_start. With a
                // model, the wait on all NCEs happens after the loop instead.
                if (numControlExecutives == index)
                {
                    if (!mdlExists) {
                        WaitForNCEsToOpen(numControlExecutives-1, sw);
                    }
                    sw.WriteLine("Start-Process $NCE_executable -ArgumentList \"$NCE_start $NCE_demo $NCE_internal $NCE_start_comm $NCE_start_ATcomm $Spec_IP{0} $NCE_Spec_DIO {0} $NCE_file_w_path\" -WindowStyle $NCE_minimize", index);
                }
                else {
                    sw.WriteLine("Start-Process $NCE_executable -ArgumentList \"$NCE_demo $NCE_internal $NCE_start_comm $NCE_start_ATcomm $Spec_IP{0} $NCE_Spec_DIO {0} $NCE_file_w_path\" -WindowStyle $NCE_minimize", index);
                }

            }

            if (mdlExists) {
                // Waits for semaphores 0 to numControlExecutives - 1, one per NCE, then pauses if
                // asked before the main model starts.
                WaitForNCEsToOpen(numControlExecutives, sw);
                if (pause) {
                    sw.WriteLine("pause");
                }

                // The folder is taken with its closing backslash, so the script folder itself
                // becomes "" and a subfolder keeps no leading backslash, which Combine would read
                // as a root.
                sw.WriteLine("[string]$NCE_rel_mdl_path=\"{0}\"", (Path.GetDirectoryName(mdlName) + "\\").Replace(batLocation + "\\", ""));
                // Combine leaves an absolute path unchanged, so a model outside the script folder
                // keeps its full path.
                sw.WriteLine("[string]$NCE_model_w_path = [System.IO.Path]::Combine($NewAppPath, $NCE1_rel_mdl)");
                sw.WriteLine("[string]$NCE_mdl_path = [System.IO.Path]::Combine($NewAppPath, $NCE_rel_mdl_path)");

                // Start-Process throws if the file cannot be run, and Get-Process throws if no
                // process with the model's name is found. Either way Catch prints the error and
                // waits for a key.
                sw.WriteLine("Try");
                sw.WriteLine("{");
                sw.WriteLine("    Start-Process $NCE_model_w_path -PassThru -WorkingDirectory $NCE_mdl_path -WindowStyle $Models_minimize | Out-Null");
                sw.WriteLine("    Get-Process $modelBaseName | Out-Null");
                sw.WriteLine("    \"Model 1 Started\"");
                sw.WriteLine("}");
                sw.WriteLine("Catch");
                sw.WriteLine("{");
                sw.WriteLine("    \"**\"");
                sw.WriteLine("    \"**\"");
                sw.WriteLine("    Write-Host \"ERROR: $modelBaseName could not execute. Does it exist? \" -ForegroundColor Red");
                sw.WriteLine("    \"**\"");
                sw.WriteLine("    \"**\"");
                sw.WriteLine("    Write-Host \"Press any key to continue ...\"");
                sw.WriteLine("    $x = $host.UI.RawUI.ReadKey(\"NoEcho, IncludeKeyDown\")");
                sw.WriteLine("}");
            }

            index = 1;
            // Extra models are numbered from 2, matching $NCE2_rel_mdl onward. $modelBaseName is
            // recomputed for each one so the check looks for the right process.
            foreach (TextBox textBox in model) {
                index++;
                sw.WriteLine("[string]$NCE_rel_mdl_path=\"{0}\"", (Path.GetDirectoryName(textBox.Text) + "\\").Replace(batLocation + "\\", ""));
                sw.WriteLine("[string]$NCE_model_w_path = [System.IO.Path]::Combine($NewAppPath, $NCE{0}_rel_mdl)", index);
                sw.WriteLine("[string]$NCE_mdl_path = [System.IO.Path]::Combine($NewAppPath, $NCE_rel_mdl_path)");
                sw.WriteLine("$modelBaseName = [System.IO.Path]::GetFileNameWithoutExtension($NCE{0}_rel_mdl)", index);
                sw.WriteLine("Try");
                sw.WriteLine("{");
                sw.WriteLine("    Start-Process $NCE_model_w_path -PassThru -WorkingDirectory $NCE_mdl_path -WindowStyle $Models_minimize | Out-Null");
                sw.WriteLine("    Get-Process $modelBaseName | Out-Null");
                // index is the model's number, the same as its $NCE{index}_rel_mdl slot.
                sw.WriteLine("    \"Model {0} Started\"", index);
                sw.WriteLine("}");
                sw.WriteLine("Catch");
                sw.WriteLine("{");
                sw.WriteLine("    \"**\"");
                sw.WriteLine("    \"**\"");
                sw.WriteLine("    Write-Host \"ERROR: $modelBaseName could not execute. Does it exist? \" -ForegroundColor Red");
                sw.WriteLine("    \"**\"");
                sw.WriteLine("    \"**\"");
                sw.WriteLine("    Write-Host \"Press any key to continue ...\"");
                sw.WriteLine("    $x = $host.UI.RawUI.ReadKey(\"NoEcho, IncludeKeyDown\")");
                sw.WriteLine("}");
            }

            if (model.Count > 0) {
                // -N is the extra model count plus one, as in the .bat.
                sw.WriteLine("Start-Process $MM_executable \"-R $MM_minimize -N{0}\"", model.Count + 1);
            }

            index = 1;
            foreach (TextBox textBox in externalProgram) {
                sw.WriteLine("");
                // Programs are numbered from 1, as declared at the top, and each starts right
                // after the one before, with no sleep between them.
                sw.WriteLine("Start-Process ([System.IO.Path]::Combine($NewAppPath, $Program{0}))", index);
                index++;
            }

            // Holds the console for 5 seconds after the final message.
            sw.WriteLine("\"Script Complete\"");
            sw.WriteLine("Start-Sleep -m 5000");

            sw.Flush();
            sw.Close();

            return true;
        }
    }
}
