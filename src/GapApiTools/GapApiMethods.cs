/*
 * Drives a running GAP process from a Windows Forms tool over a named-pipe API: it finds or
 * launches the GAP executable, connects a WCF client to it, and then edits the opened project
 * through that client. Connection state lives in static fields shared by the methods. OpenGap,
 * CreateGap or CreateApiLink must succeed before methods such as SetSheetInfo, AddGapBlock or
 * SaveGap, which call _api directly. Launching, locating and relinking all get their client from
 * CreateApiClient, which builds and pings the channel. Failures are mostly reported with a
 * MessageBox and a false return rather than an exception.
 */
using System;
using System.Data;
using System.Diagnostics;
using System.ServiceModel;
using System.ServiceModel.Channels;
using System.Windows.Forms;
using GAPAPI;

namespace GapApiTools {
  public static class GapApiMethods {
    /// <summary>
    /// Last launch failure text, including the executable path and arguments; written by OpenGap
    /// and CreateGap.
    /// </summary>
    private static string _errorMessage = string.Empty;
    /// <summary>
    /// Process started by the latest OpenGap or CreateGap; CreateApiLink reads its Id after
    /// launching.
    /// </summary>
    private static Process _gapProcess = null;
    /// <summary>
    /// Client for the currently linked instance; null until a link is made, and null again if
    /// CreateApiClient gave up.
    /// </summary>
    private static IAPI _api = null;
    /// <summary>
    /// Pipe address of the linked instance, derived from its process id; GoToBlock reconnects with
    /// it.
    /// </summary>
    private static string _uri = "";
    /// <summary>
    /// Project name the link was made for; GoToBlock compares against it to decide whether to
    /// relink.
    /// </summary>
    private static string _gapName = "";
    /// <summary>
    /// Factory from the latest CreateApiClient call; each call replaces it, including the probe
    /// calls from IsGapOpen.
    /// </summary>
    private static ChannelFactory<IAPI> _cf = null;

    /// <summary>
    /// Launches a new GAP instance on the given project and links _api to it. Returns true once the
    /// launch succeeds, even when CreateApiClient returned null, so callers that need a live client
    /// check _api afterwards, as CreateApiLink does.
    /// </summary>
    public static bool OpenGap(string gapName) {
      // Container for the GAP process we start and hook up to
      _gapProcess = new Process();
      _gapName = gapName;

      try {
        // Set up the GAP process information to start GAP
        _gapProcess.StartInfo.WorkingDirectory = Environment.CurrentDirectory;

        // Determine the program files directory GAP is installed under
        string systemRoot = "";
        // On a 64-bit OS the install root is taken from ProgramFiles(x86), otherwise from
        // ProgramFiles.
        if (Environment.Is64BitOperatingSystem) {
          systemRoot = Environment.ExpandEnvironmentVariables("%ProgramFiles(x86)%");
        }
        else {
          systemRoot = Environment.ExpandEnvironmentVariables("%ProgramFiles%");
        }
        string directory = systemRoot + @"\Obtanix";

        // Find the exe file within the structure
        if (System.IO.Directory.Exists(directory + @"\GAP4")) {
          // GAP4 is tested first, so when both versions are present the GAP4 executable is
          // launched.
          directory += @"\GAP4\GAP4.exe";
        }
        else if (System.IO.Directory.Exists(directory + @"\GAP3")) {
          directory += @"\GAP3\GAP.exe";
        }
        else {
          MessageBox.Show("Neither GAP3 nor GAP4 is installed");
          return false;
        }

        _gapProcess.StartInfo.FileName = directory;
        // The project path is quoted so a path with spaces reaches the executable as one argument.
        _gapProcess.StartInfo.Arguments = "\"" + gapName + "\"";
        if (Environment.OSVersion.Version.Major >= 6) {
          _gapProcess.StartInfo.UseShellExecute = true;
        }
        if (!_gapProcess.Start()) {
          MessageBox.Show("Couldn't start GAP.");
          return false;
        }
        // Waits up to 300000 ms (five minutes) for the new process to go idle before asking for
        // its pipe URI; a timeout is thrown into the catch so it is reported like any other
        // failure.
        if (!_gapProcess.WaitForInputIdle(300000)) {
          throw (new System.Exception("Gave up waiting for GAP to open. Try again after GAP finishes opening"));
        }

        // The pipe URI is derived from the process id, so each running instance has its own
        // endpoint.
        _uri = GAPAPI.API.Uri(_gapProcess.Id);

        _api = CreateApiClient(_uri);
      }
      catch (System.Exception e) {
        // Appending the executable path and arguments makes a wrong install path or project name
        // visible to the user.
        _errorMessage = e.Message + " (" + _gapProcess.StartInfo.FileName + " " + _gapProcess.StartInfo.Arguments + ")";
        Trace.WriteLine(_errorMessage);
        MessageBox.Show(_errorMessage);
        return false;
      }
      return true;
    }

    /// <summary>
    /// Same launch sequence as OpenGap, but the argument is a template name and the idle wait is
    /// 60000 ms (one minute). It leaves _gapName unchanged, so a later GoToBlock with a project
    /// name relinks by that name.
    /// </summary>
    private static bool CreateGap(string templateVersion) {
      // Container for the GAP process we start and hook up to
      _gapProcess = new Process();

      try {
        // Set up the GAP process information to start GAP
        _gapProcess.StartInfo.WorkingDirectory = Environment.CurrentDirectory;

        // Determine the program files directory GAP is installed under
        string systemRoot = "";
        if (Environment.Is64BitOperatingSystem) {
          systemRoot = Environment.ExpandEnvironmentVariables("%ProgramFiles(x86)%");
        }
        else {
          systemRoot = Environment.ExpandEnvironmentVariables("%ProgramFiles%");
        }
        string directory = systemRoot + @"\Obtanix";

        // Find the exe file within the structure
        if (System.IO.Directory.Exists(directory + @"\GAP4")) {
          directory += @"\GAP4\GAP4.exe";
        }
        else if (System.IO.Directory.Exists(directory + @"\GAP3")) {
          directory += @"\GAP3\GAP.exe";
        }
        else {
          MessageBox.Show("Neither GAP3 nor GAP4 is installed");
          return false;
        }

        _gapProcess.StartInfo.FileName = directory;
        _gapProcess.StartInfo.Arguments = "\"" + templateVersion + "\"";
        if (Environment.OSVersion.Version.Major >= 6) {
          _gapProcess.StartInfo.UseShellExecute = true;
        }
        if (!_gapProcess.Start()) {
          MessageBox.Show("Couldn't start GAP.");
          return false;
        }
        if (!_gapProcess.WaitForInputIdle(60000)) {
          throw (new System.Exception("Gave up waiting for GAP to open. Try again after GAP finishes opening"));
        }

        _uri = GAPAPI.API.Uri(_gapProcess.Id);

        _api = CreateApiClient(_uri);
      }
      catch (System.Exception e) {
        _errorMessage = e.Message + " (" + _gapProcess.StartInfo.FileName + " " + _gapProcess.StartInfo.Arguments + ")";
        Trace.WriteLine(_errorMessage);
        MessageBox.Show(_errorMessage);
        return false;
      }
      return true;
    }

    /// <summary>
    /// Returns true without doing anything when no running instance has this project open.
    /// Otherwise it relinks _api to the matching instance and asks it to close; only
    /// ResultCode.SUCCESS counts as closed.
    /// </summary>
    public static bool CloseGap(string gapName) {
      if (!IsGapOpen(gapName)) {
        return true;
      }

      CreateApiLink(gapName);
      Result result = _api.Close();
      if (result.ResultCode == ResultCode.SUCCESS) {
        return true;
      }
      return false;
    }

    /// <summary>
    /// Probes every GAP and GAP4 process by connecting and comparing its project file name with
    /// gapName using exact, case-sensitive equality. It leaves _api alone but replaces _cf, and a
    /// process that never answers holds this call for about 1000 seconds before it is skipped.
    /// </summary>
    public static bool IsGapOpen(string gapName) {
      Process[] gapProcesses;
      Process[] gap4Processes;
      try {
        // the names of running GAP processes
        gapProcesses = System.Diagnostics.Process.GetProcessesByName("GAP");
        gap4Processes = System.Diagnostics.Process.GetProcessesByName("GAP4");
      }
      catch (System.Exception) {
        MessageBox.Show("Failed trying to find running GAP instances");
        return false;
      }

      // No process of either name means nothing can be open, so no connection is attempted.
      if (gapProcesses.Length == 0 && gap4Processes.Length == 0) {
        return false;
      }

      foreach (Process p in gapProcesses) {
        IAPI gapApi = CreateApiClient(GAPAPI.API.Uri(p.Id));
        // A null client from CreateApiClient (a process that never answers) is passed over.
        if (gapApi != null && gapApi.GetProjectFileName().Value == gapName) {
          return true;
        }
      }

      foreach (Process p in gap4Processes) {
        IAPI gapApi = CreateApiClient(GAPAPI.API.Uri(p.Id));
        if (gapApi != null && gapApi.GetProjectFileName().Value == gapName) {
          return true;
        }
      }

      return false;
    }

    public static string GetProjectName() {
      // Null when no link has been made yet; otherwise asks the linked instance for its project
      // file name.
      return _api?.GetProjectFileName().Value;
    }

    /// <summary>
    /// Points _api at the instance whose project matches gapName, launching one when none matches.
    /// The search loops overwrite _uri and _api on every iteration, so after a miss they hold the
    /// last probed instance until OpenGap replaces them. Example: with one GAP4 process open on
    /// another project, no match is found and a second instance is launched on gapName.
    /// </summary>
    public static bool CreateApiLink(string gapName) {
      _gapName = gapName;
      // make sure our API connection is valid
      Process[] gapProcesses;
      Process[] gap4Processes;
      try {
        // the names of running GAP processes
        gapProcesses = System.Diagnostics.Process.GetProcessesByName("GAP");
        gap4Processes = System.Diagnostics.Process.GetProcessesByName("GAP4");
      }
      catch (System.Exception) {
        MessageBox.Show("Failed trying to find running GAP instances");
        return false;
      }

      if (gapProcesses.Length == 0 && gap4Processes.Length == 0) {
        // no GAPs open; open GAP
        if (!OpenGap(gapName)) {
          return false;
        }
        // OpenGap already set these; they are rebuilt here from the launched process id.
        _uri = GAPAPI.API.Uri(_gapProcess.Id);
        _api = CreateApiClient(_uri);
        return true;
      }

      foreach (Process p in gapProcesses) {
        _uri = GAPAPI.API.Uri(p.Id);
        _api = CreateApiClient(_uri);
        if (_api != null && _api.GetProjectFileName().Value == gapName) {
          return true;
        }
      }

      foreach (Process p in gap4Processes) {
        _uri = GAPAPI.API.Uri(p.Id);
        _api = CreateApiClient(_uri);
        // A process that never answered yields null and is skipped rather than dereferenced.
        if (_api == null) {
          continue;
        }

        if (_api.GetProjectFileName().Value == gapName) {
          return true;
        }
      }

      // Reached when processes exist but none has this project open.
      if (!OpenGap(gapName)) {
        return false;
      }
      _uri = GAPAPI.API.Uri(_gapProcess.Id);
      _api = CreateApiClient(_uri);
      // Unlike the earlier launch branch, this one reports false when the new instance never
      // answered.
      if (_api == null) {
        return false;
      }
      return true;
    }

    /// <summary>
    /// Moves the linked instance's view to blockName. Any exception on the direct path, such as
    /// from a stale channel or a null _api, lands in the catch, which relinks by name and retries
    /// once. Problems are only shown in message boxes; the return value is true in every case.
    /// </summary>
    public static bool GoToBlock(string blockName, string gapName) {
      try {
        // make sure our API connection is valid
        if (gapName != _gapName) {
          _gapName = gapName;
          throw (new System.Exception());
        }
        // The toggle ends with always-on-top off; on a dead channel this call throws and sends
        // control to the relink.
        _api.SetAlwaysOnTop();
        _api.ResetAlwaysOnTop();

        // make sure our API connection is valid
        _api = CreateApiClient(_uri);
        if (_api != null) {
          if (_api.GotoBlock(blockName).ResultCode != ResultCode.SUCCESS) {
            MessageBox.Show("Could not go to \"" + blockName + "\" in " + _gapName);
          }
        }
        else {
          MessageBox.Show("Could not create link to " + _gapName);
        }
      }
      catch {
        if (CreateApiLink(_gapName)) {
          _api.SetAlwaysOnTop();
          _api.ResetAlwaysOnTop();
          if (_api.GotoBlock(blockName).ResultCode != ResultCode.SUCCESS) {
            MessageBox.Show("Could not go to \"" + blockName + "\" in " + _gapName);
          }
        }
      }
      return true;
    }

    /// <summary>
    /// Creates or updates sheet sheetNumber of a module. Numbers beyond the current count insert a
    /// new sheet carrying the category and description; numbers within it update those two fields
    /// in place. Example: with 3 sheets, sheetNumber 5 inserts and sheetNumber 2 updates. Requires
    /// _api to be linked first.
    /// </summary>
    public static bool SetSheetInfo(string moduleName, string sheetCategory, string sheetDescription, int sheetNumber) {
      // get the number of sheets
      IntegerResult intResult = _api.GetNumSheets(moduleName);
      if (intResult.Result.ResultCode != ResultCode.SUCCESS) {
        MessageBox.Show("Could not get the number of sheets");
        return false;
      }

      // if we want to change sheet N but there aren't N sheets yet, add the sheet
      if (sheetNumber > intResult.Value) {
        if (_api.InsertSheet(moduleName, sheetNumber, "B/A3", sheetCategory, sheetDescription).ResultCode != ResultCode.SUCCESS) {
          MessageBox.Show(string.Format("Could not insert sheet {0}", sheetNumber));
          return false;
        }
      }
      else {
        // Category is written first; if it fails, the description is left untouched.
        if (_api.SetSheetCategory(moduleName, sheetNumber, sheetCategory).ResultCode != ResultCode.SUCCESS) {
          MessageBox.Show(string.Format("Could not set sheet category for sheet number {0}", sheetNumber));
          return false;
        }
        if (_api.SetSheetDescription(moduleName, sheetNumber, sheetDescription).ResultCode != ResultCode.SUCCESS) {
          MessageBox.Show(string.Format("Could not set sheet description for sheet number {0}", sheetNumber));
          return false;
        }
      }
      return true;
    }

    /// <summary>
    /// Only the creation result decides the return value; a failed rate-group call still returns
    /// true.
    /// </summary>
    public static bool AddGapBlock(string blockType, string blockName, string rateGroup, string moduleName, int sheetNumber, int x, int y) {
      if (_api.CreateBlock(blockType, blockName, moduleName, sheetNumber, x, y).ResultCode != ResultCode.SUCCESS) {
        return false;
      }
      _api.SetRategroup(blockName, rateGroup);
      return true;
    }

    public static bool SetBlockDescription(string blockName, string description, string units, string group, string usage) {
      // Every setter is attempted even after one fails, so as many fields as possible are written;
      // the result is false if any of the five calls did not succeed.
      bool success = true;

      if (_api.SetBlockDescription(blockName, description).ResultCode != ResultCode.SUCCESS) {
        success = false;
      }
      if (_api.SetBlockUnits(blockName, units).ResultCode != ResultCode.SUCCESS) {
        success = false;
      }
      if (_api.ShowBlockUnits(blockName, true).ResultCode != ResultCode.SUCCESS) {
        success = false;
      }
      if (_api.SetBlockGroup(blockName, group).ResultCode != ResultCode.SUCCESS) {
        success = false;
      }
      if (_api.SetBlockUsage(blockName, usage).ResultCode != ResultCode.SUCCESS) {
        success = false;
      }
      return success;
    }

    public static bool SetGapBlockIn(string blockName, string value) {
      // Writes to the block's IN pin, e.g. block PUMP1 targets PUMP1.IN.
      Result r = _api.SetInputValue(blockName + ".IN", value);
      return r.ResultCode == ResultCode.SUCCESS;
    }

    public static bool SaveGap() {
      Result r = _api.SaveProject("");
      return r.ResultCode == ResultCode.SUCCESS;
    }

    public static bool AddSheet(string moduleName, string sheetCategory, string sheetDescription, int sheetNumber) {
      // Inserts unconditionally, unlike SetSheetInfo, which first checks the sheet count.
      Result r = _api.InsertSheet(moduleName, sheetNumber, "B/A3", sheetCategory, sheetDescription);
      return r.ResultCode == ResultCode.SUCCESS;
    }

    /// <summary>
    /// Lays out hardware on sheet 1 of the module: SYS_INFO, CPU_MC5200 and MICRONET12 blocks at
    /// fixed coordinates on one row, with the MICRONET12 SLOT_1 input pointing at the CPU block. A
    /// failed category change or block creation stops with false; a failed input value only shows a
    /// message and the build continues.
    /// </summary>
    private static bool BuildHardwareSheet(string moduleName) {
      // MicroNet - these coordinates assume one sheet
      if (_api.SetSheetCategory(moduleName, 1, "MICRONET").ResultCode != ResultCode.SUCCESS) {
        MessageBox.Show("Could not set the category name to MICRONET");
        return false;
      }
      string sysInfoName = "_MASTER._SYS_INFO";
      if (_api.CreateBlock("SYS_INFO", sysInfoName, moduleName, 1, 1496, 216).ResultCode != ResultCode.SUCCESS) {
        MessageBox.Show("Could not create SYS_INFO");
        return false;
      }
      // CTRL_ID takes the module name, tying the system block to this module.
      if (_api.SetInputValue(sysInfoName + ".CTRL_ID", moduleName).ResultCode != ResultCode.SUCCESS) {
        MessageBox.Show("Could not set SYS_INFO.CTRL_ID");
      }
      if (_api.SetInputValue(sysInfoName + ".A_STEP_PER", "*true").ResultCode != ResultCode.SUCCESS) {
        MessageBox.Show("Could not set SYS_INFO.A_STEP_PER");
      }

      string mcHardwareName = "HARDWARE.CPU_MC5200";
      if (_api.CreateBlock("CPU_MC5200", mcHardwareName, moduleName, 1, 1036, 216).ResultCode != ResultCode.SUCCESS) {
        MessageBox.Show("Could not create MICRONET12");
        return false;
      }
      // The variable is reused: from here it names the MICRONET12 block, while the CPU block keeps
      // the name created above.
      mcHardwareName = "HARDWARE.MICRONET12";
      if (_api.CreateBlock("MICRONET12", mcHardwareName, moduleName, 1, 708, 216).ResultCode != ResultCode.SUCCESS) {
        MessageBox.Show("Could not create MICRONET12");
        return false;
      }
      // SLOT_1 takes the CPU block's _REF, so the CPU block must exist before this line.
      if (_api.SetInputValue(mcHardwareName + ".SLOT_1", "HARDWARE.CPU_MC5200._REF").ResultCode != ResultCode.SUCCESS) {
        MessageBox.Show("Could not set SYS_INFO.SLOT_1");
      }
      return true;
    }

    /// <summary>
    /// Uses the same directory test as OpenGap, preferring GAP4; with neither installed it returns
    /// an empty string.
    /// </summary>
    public static string GapExtension() {
      // Determine the program files directory GAP is installed under
      string systemRoot;
      string extension = string.Empty;
      if (Environment.Is64BitOperatingSystem) {
        systemRoot = Environment.ExpandEnvironmentVariables("%ProgramFiles(x86)%");
      }
      else {
        systemRoot = Environment.ExpandEnvironmentVariables("%ProgramFiles%");
      }
      string directory = systemRoot + @"\Obtanix";

      // Find the installed GAP version within the structure
      if (System.IO.Directory.Exists(directory + @"\GAP4")) {
        extension = ".GAP4";
      }
      else if (System.IO.Directory.Exists(directory + @"\GAP3")) {
        extension = ".GAP3";
      }
      return extension;
    }

    /// <summary>
    /// Starts GAP from the template, saves it under gapFile, renames the module, then optionally
    /// adds the hardware sheet. The save must come before the rename because the module's old name
    /// is built from the saved file name.
    /// </summary>
    public static bool CreateMicronet102Gap(string gapFile, string moduleName, bool createHardware) {
      if (!CreateGap("MicroNet 1.02.Template")) {
        return false;
      }

      var fileInfo = new System.IO.FileInfo(gapFile);
      // FileInfo.Name keeps the extension: gapFile ending in Plant.GAP4 gives Plant.GAP4, so the
      // module renamed below is Plant.GAP41.
      string fileName = fileInfo.Name;

      // save the GAP as
      Result r = _api.SaveProjectAs(gapFile, "");
      if (r.ResultCode != ResultCode.SUCCESS) {
        MessageBox.Show(string.Format("Could not save the GAP. Error is {0}", r.ResultCode));
        return false;
      }

      // rename the module
      StringResult sr = _api.RenameModule(fileName + "1", moduleName);
      if (sr.Result.ResultCode != ResultCode.SUCCESS) {
        MessageBox.Show(string.Format("Could not rename the module to {0}. Error is {1}", moduleName, sr.Result.ResultCode));
        return false;
      }

      // add the hardware
      if (createHardware && !BuildHardwareSheet(moduleName)) {
        return false;
      }

      return true;
    }

    /// <summary>
    /// Links to the project by name and appends one row to dt per hardware block and per ASIM/BSIM
    /// input or output block. dt must already have the Category, Blockname, Description, Units_,
    /// Group_ and Usage_ columns. Any exception after the null check is shown in a message box,
    /// rows added before it stay in dt, and the method still returns true.
    /// </summary>
    public static bool CreateHwDatatable(string gapFile, DataTable dt) {
      if (dt == null) {
        throw new ArgumentNullException(nameof(dt));
      }

      try {
        // determine our API connection
        if (!CreateApiLink(gapFile)) {
          throw new System.Exception("Failed to create an API link to " + gapFile);
        }

        // get all the block names in the GAP
        string[] blockNames = _api.GetBlockNames().Value;

        System.Collections.ArrayList al = new System.Collections.ArrayList();
        foreach (var blockName in blockNames) {
          // One API call per block, so large projects make many round trips over the pipe.
          BlockProperties bp = _api.GetBlockProperties(blockName).Value;
          // get the hardware points
          if (bp.IsHardwareBlock || bp.Type == "ASIM_OUT" || bp.Type == "BSIM_OUT" || bp.Type == "ASIM_IN" || bp.Type == "BSIM_IN") {
            al.Add(blockName);
            DataRow dr = dt.NewRow();
            dr["Category"] = bp.Category;
            dr["Blockname"] = bp.BlockName;
            dr["Description"] = bp.Description;
            dr["Units_"] = bp.Units;
            dr["Group_"] = bp.Group;
            dr["Usage_"] = bp.Usage;
            dt.Rows.Add(dr);
          }
        }
      }
      catch (System.Exception ex) {
        MessageBox.Show("Trying to create the hardware database. " + ex.Message);
      }
      return true;
    }

    /// <summary>
    /// Create an API connection to the input GAP process.
    /// </summary>
    /// <param name="uri">Named pipe URI of a GAP3 or GAP4 process</param>
    private static IAPI CreateApiClient(string uri) {
      // A new factory per call, with no pipe security and a 4194304-byte (4 MiB) receive limit.
      _cf = new System.ServiceModel.ChannelFactory<IAPI>(new System.ServiceModel.NetNamedPipeBinding(NetNamedPipeSecurityMode.None) {
        MaxReceivedMessageSize = 4194304
      },
      new EndpointAddress(uri));

      // Try up to 2000 times, half a second apart, to connect to the GAPAPI.
      for (int i = 0; i < 2000; i++) {
        try {
          // Until Ping answers, the catch sleeps 500 ms and retries: 2000 tries give about 1000
          // seconds of waiting plus call time, and each call may itself wait up to the ten-minute
          // operation timeout.
          IAPI p = _cf.CreateChannel();

          ((IClientChannel)p).OperationTimeout = TimeSpan.FromMinutes(10);
          // ping, and then return the channel
          p.Ping();
          return p;
        }
        catch {
          // Expected exception (occurs if we try to create the channel before the GAP API has been created)
          System.Threading.Thread.Sleep(500);
        }
      }
      // Null once every attempt failed; callers must check before use.
      return null;
    }
  }
}
