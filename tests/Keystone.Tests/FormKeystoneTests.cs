/*
 * Drives the main Keystone form as a user would, and checks what it writes to disk and what
 * message boxes it shows. xUnit builds a new instance of the class for each test, so every test
 * gets a freshly shown form and an empty folder from Fixture.NewFolder, and Dispose throws both
 * away. Each test fills text boxes and check boxes, presses a button with PerformClick and then
 * reads back the generated .bat, .ps1, workbook, tab, log or custom.cpp files. Box texts are
 * collected through Fixture.ClosingBoxes. Where the code reads the NetSim environment variable, a
 * test sets it just around the call and clears it again in a finally block.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Keystone;
using Obtanix.XlsxReadWriteTools;
using Xunit;

namespace Keystone.Tests
{
    /// <summary>The main form's jobs, through its buttons on a shown form.</summary>
    public class FormKeystoneTests : IDisposable
    {
        /// <summary>
        /// One form per test instance, and so one per test; nothing typed into it carries over to
        /// another test.
        /// </summary>
        private readonly FormKeystone form = new FormKeystone();
        private readonly string dir = Fixture.NewFolder();

        /// <summary>
        /// The form must be shown, because Button.PerformClick raises Click only when the button
        /// can be selected, which a never-shown form's buttons cannot.
        /// </summary>
        public FormKeystoneTests() { form.Show(); }

        /// <summary>
        /// The recursive delete removes everything the buttons generated inside the test folder,
        /// including subfolders such as programfiles\bin or proj\ctl\wgc_io.
        /// </summary>
        public void Dispose() { form.Close(); form.Dispose(); Directory.Delete(dir, true); }

        /// <summary>
        /// Writes an empty file so the path really exists, then returns it passed through
        /// Fixture.Win, which is the form the text boxes are given everywhere in this class.
        /// </summary>
        private string NewFile(string name)
        {
            string path = Path.Combine(dir, name);
            File.WriteAllText(path, "");
            return Fixture.Win(path);
        }

        [Fact]
        public void BuildBatAndPs1StartTheNcesAddTheIpRoutesAndStartTheModel()
        {
            form.textBoxScriptLocation.Text = Fixture.Win(dir);
            form.textBoxScriptName.Text = "viaForm";
            form.textBoxNce1Control.Text = NewFile("c1.ctl");
            form.textBoxNce1Ip.Text = "10.0.0.1";
            // A workbook from another folder keeps its full path.
            string io1 = Fixture.Win(Path.Combine(Fixture.NetSim, "Programfiles", "bin", "IO_Starter.xlsx"));
            form.textBoxNce1DynamicIo.Text = io1;
            form.textBoxModel.Text = NewFile("plant.exe");
            form.buttonAddNce.PerformClick();
            // The row that buttonAddNce just added is the first child of flowLayoutPanelRows; its
            // text boxes, taken in control order, are used as the NCE 2 control file (index 0) and
            // the NCE 2 IP (index 1).
            TextBox[] nce2 = form.flowLayoutPanelRows.Controls[0].Controls.OfType<TextBox>().ToArray();
            nce2[0].Text = NewFile("c2.ctl");
            nce2[1].Text = "10.0.0.2";
            // Chained assignment, so all three boxes end up checked; the next line checks two more
            // the same way.
            form.checkBoxUseDynamicIo.Checked = form.checkBoxStartComms.Checked = form.checkBoxRunModelsMin.Checked = true;
            form.checkBoxPause.Checked = form.checkBoxSpecifyIp.Checked = true;
            form.buttonBuildBat.PerformClick();
            form.buttonBuildPs1.PerformClick();

            string[] bat = File.ReadAllLines(Path.Combine(dir, "viaForm.bat"));
            Assert.Contains("%ipconfig% add 10.0.0.1 255.255.0.0 add 10.0.0.2 255.255.0.0", bat);
            // Exactly two NetSimCE start lines are expected, one for each NCE.
            Assert.Equal(2, bat.Count(line => line.StartsWith("start %CE_minimize% Programfiles\\bin/NetSimCE.exe ")));
            // c2.ctl was created inside the script folder, so it shows up as the bare name
            // "c2.ctl" and is rebuilt against %CD% on the next line; plant.exe below is handled
            // the same way.
            Assert.Contains("@set CE_rel_path=c2.ctl", bat);
            Assert.Contains("@set CE_file_w_path=\"%CD%\\%CE_rel_path%\"", bat);
            Assert.Contains("@set Spec_DIO_rel=" + io1, bat);
            Assert.Contains("@set Spec_DIO_w_path=/d\"%Spec_DIO_rel%\"", bat);
            Assert.Contains("@set CE_rel_mdl=plant.exe", bat);
            Assert.Contains("start \"Model\" /D\"%CE_mdl_path%\" %Models_minimize% \"%CE_model_w_path%\"", bat);
            // The .ps1 must carry the same IP list, the relative NCE2 and model names, and io1's
            // full path as the .bat does.
            string[] ps1 = File.ReadAllLines(Path.Combine(dir, "viaForm.ps1"));
            Assert.Contains("$Process = Start-Process \"$ipconfig\" -PassThru -ArgumentList \"add 10.0.0.1 255.255.0.0 add 10.0.0.2 255.255.0.0\"", ps1);
            Assert.Contains("Start-Process $NCE_executable -ArgumentList \"$NCE_demo $NCE_internal $NCE_start_comm $NCE_start_ATcomm $Spec_IP1 $NCE_Spec_DIO 1 $NCE_file_w_path\" -WindowStyle $NCE_minimize", ps1);
            Assert.Contains("[string]$NCE2_rel_path = \"c2.ctl\"", ps1);
            Assert.Contains("[string]$Spec_DIO1_rel = \"" + io1 + "\"", ps1);
            // The three leading spaces are part of the expected text, because Assert.Contains on a
            // string array matches whole lines exactly.
            Assert.Contains("   [string]$NCE_Spec_DIO = ' /d\"' + [System.IO.Path]::Combine($NewAppPath, $Spec_DIO1_rel) + '\"'", ps1);
            Assert.Contains("[string]$NCE1_rel_mdl=\"plant.exe\"", ps1);
        }

        [Fact]
        public void DemoScriptsCallTheIpToolCopiedIntoTheBinFolder()
        {
            // A NetSim folder with the files the demo copies into the script folder.
            string netSim = Path.Combine(dir, "netsim");
            // Lays out a fake NetSim folder: the runtime files under Programfiles\bin and AT, plus
            // IPMaintenance.exe, which sits under "IP Configurator" rather than bin.
            foreach (string file in new[] { "mfc140.dll", "msvcp140.dll", "vcruntime140.dll", "netsimce.exe", "perl.exe", "perl100.dll", "perlglob.exe", "perlis.dll",
                    "sm2wgc.dll", "wgcintfc.dll", "sleep.exe", "Encryption.dll", "Encryption_nat.dll", "LicenseAuthorization.dll", "LicenseAuthorization_nat.dll",
                    "Utility.dll", "Sid.dll", "SidFileParser.dll", "EPPlus.dll", "GoToGap.dll", "GAPAPI.dll", "XlsxReadWrite.dll" }.Select(f => Path.Combine(netSim, "Programfiles", "bin", f))
                .Concat(new[] { "AT.exe", "AT Help.chm", "IpControl.dll", "RichTextBoxPrintCtrl.dll", "TextBoxAscii.dll", "XmlReader.dll" }.Select(f => Path.Combine(netSim, "AT", f)))
                .Append(Path.Combine(netSim, "IP Configurator", "IPMaintenance.exe")))
            {
                Directory.CreateDirectory(Path.GetDirectoryName(file));
                File.WriteAllText(file, "");
            }
            form.textBoxScriptLocation.Text = Fixture.Win(dir);
            form.textBoxScriptName.Text = "demo";
            form.textBoxNce1Control.Text = NewFile("c1.ctl");
            form.textBoxNce1Ip.Text = "10.0.0.1";
            form.checkBoxDemo.Checked = form.checkBoxSpecifyIp.Checked = true;
            // The trailing backslash matters, because the .ps1 line checked below joins
            // $env:NetSim and "programfiles\..." with no separator between them. Clearing the
            // variable in finally keeps it from leaking into other tests.
            Environment.SetEnvironmentVariable("NetSim", Fixture.Win(netSim) + "\\");
            try { form.buttonBuildBat.PerformClick(); form.buttonBuildPs1.PerformClick(); }
            finally { Environment.SetEnvironmentVariable("NetSim", null); }

            // IPMaintenance.exe has to end up under programfiles\bin in the script folder, even
            // though its source was the "IP Configurator" folder.
            Assert.True(File.Exists(Path.Combine(dir, "programfiles", "bin", "IPMaintenance.exe")));
            Assert.Contains("@set ipconfig=%netsim%\\programfiles\\bin\\IPMaintenance.exe", File.ReadAllLines(Path.Combine(dir, "demo.bat")));
            Assert.Contains("[string]$ipconfig = $env:NetSim + \"programfiles\\bin\\IPMaintenance.exe\"", File.ReadAllLines(Path.Combine(dir, "demo.ps1")));
        }

        [Fact]
        public void BuildBatRefusesAnEmptyScriptName()
        {
            form.textBoxScriptLocation.Text = Fixture.Win(dir);
            form.textBoxNce1Control.Text = NewFile("c1.ctl");
            // The script name is never set here, so the Build Bat click has to stop with exactly
            // this one message.
            List<string> boxes = Fixture.ClosingBoxes(() => form.buttonBuildBat.PerformClick());
            Assert.Equal(new[] { "File name cannot be empty" }, boxes);
            // Nothing may be written once the name has been refused.
            Assert.Empty(Directory.GetFiles(dir, "*.bat"));
        }

        [Fact]
        public void AnalyzeWritesDynamicIoLogForTheNceWorkbooks()
        {
            // Each XREF sheet lists one variable and ends its list with END_OF_VARS.
            Fixture.Workbook(Path.Combine(dir, "xref.xlsx"),
                ("XREFIN", new[] { new object[] { "PIN" }, new object[] { "END_OF_VARS" } }),
                ("XREFOUT", new[] { new object[] { "POUT" }, new object[] { "END_OF_VARS" } }));
            var general = new object[8][];
            // Only the third cell of row 7 is filled; it names xref.xlsx by a relative name, and
            // the script location set below is the test folder holding that workbook.
            for (int i = 0; i < 8; i++) general[i] = new object[] { "", "", i == 7 ? "xref.xlsx" : "" };
            object[] header = { "Model Variable", "Rules" };
            // Gap Inputs holds PIN, which XREFIN lists, and MISSING, which it does not, so the
            // analysis must produce one error and one usage count of 1 for PIN.
            Fixture.Workbook(Path.Combine(dir, "io1.xlsx"), ("General", general),
                ("Gap Inputs", new[] { header, new object[] { "PIN", "LINEAR" }, new object[] { "MISSING", "LINEAR" } }),
                ("Gap Outputs", new[] { header, new object[] { "POUT", "LINEAR" } }));
            form.textBoxScriptLocation.Text = Fixture.Win(dir);
            form.textBoxNce1DynamicIo.Text = Fixture.Win(Path.Combine(dir, "io1.xlsx"));

            List<string> boxes = Fixture.ClosingBoxes(() => form.buttonAnalyze.PerformClick());

            string log = File.ReadAllText(Path.Combine(dir, "dynamicIoLog.txt"));
            Assert.Contains("Error: MISSING specified for NCE 1 does not exist in XREFIN", log);
            // Carriage returns are stripped so the two-line match holds whether the log uses CRLF
            // or LF line ends.
            Assert.Contains("XREFIN usage:\nPIN: 1", log.Replace("\r", ""));
            Assert.Contains("XREFOUT usage:\nPOUT: 1", log.Replace("\r", ""));
            // Exactly one box may start with "Errors exist!".
            Assert.Single(boxes, b => b.StartsWith("Errors exist!"));
        }

        [Fact]
        public void DynamicIoButtonWritesTheNewWorkbookKeepingAnEarlierModelVariable()
        {
            string tabs = Fixture.Tabs(Path.Combine(dir, "ctl"));
            // Two input channels, CAT.IN1 and CAT.IN2, both with the rule LINEAR in the tab line.
            File.WriteAllText(Path.Combine(tabs, "tmp_itab.txt"),
                "header\nC1,AI_FLP,\"\",1,0,\"CAT.IN1\",A,LINEAR,\"1.CAT.IN1 inlet pressure\",0\n" +
                "C3,AI_FLP,\"\",3,0,\"CAT.IN2\",A,LINEAR,\"3.CAT.IN2 inlet flow\",0\nEND OF VARIABLES\n");
            var general = new object[8][];
            for (int i = 0; i < 8; i++) general[i] = new object[] { "", "", i == 7 ? "iface.txt" : "" };
            object[] header = { "GAP Block Name", "GAP Block Type", "Model Variable", "Rules", "Description", "Comment", "K0", "K1", "K2", "A4", "A20", "C0", "C1", "C2", "Usage", "Data Type" };
            // The earlier workbook knows only CAT.IN2, with model variable PFLOW, rule LINEAR_K
            // and K0 "2", plus an output CAT.OLD that the tab files do not list.
            Fixture.Workbook(Path.Combine(dir, "earlier.xlsx"), ("General", general),
                ("Gap Inputs", new[] { header, new object[] { "CAT.IN2", "AI_FLP", "PFLOW", "LINEAR_K", "", "", "2" } }),
                ("Gap Outputs", new[] { header, new object[] { "CAT.OLD", "AO_FLP", "POLD", "LINEAR" } }));
            form.textBoxBlockSource.Text = Fixture.Win(Path.Combine(dir, "ctl", "ctl.GAP4"));
            form.textBoxTabs.Text = Fixture.Win(tabs);
            form.textBoxEarlierWorkbook.Text = Fixture.Win(Path.Combine(dir, "earlier.xlsx"));
            form.textBoxNewWorkbook.Text = Fixture.Win(Path.Combine(dir, "new.xlsx"));
            form.checkBoxMatchBlockName.Checked = true;

            Environment.SetEnvironmentVariable("NetSim", Fixture.NetSim);
            List<string> boxes;
            try { boxes = Fixture.ClosingBoxes(() => form.buttonDynamicIo.PerformClick()); }
            finally { Environment.SetEnvironmentVariable("NetSim", null); }

            Assert.Contains("new.xlsx successfully created!", boxes);
            var general2 = new DataTable();
            var inputs = new DataTable();
            var outputs = new DataTable();
            // General is read without a header row so that Rows[7] lines up with the row written
            // above; the Gap sheets use their header row, so their columns can be looked up by
            // name.
            XlsxReadWrite.ReadExcel(Path.Combine(dir, "new.xlsx"), new List<string> { "General", "Gap Inputs", "Gap Outputs" },
                new List<DataTable> { general2, inputs, outputs }, new List<bool> { false, true, true });
            Assert.Equal("iface.txt", general2.Rows[7][2]);
            // New rows follow the tab file's order. CAT.IN1 takes LINEAR from its tab line and has
            // no model variable, while CAT.IN2 keeps PFLOW, LINEAR_K and K0 from the earlier
            // workbook.
            Assert.Equal(new[] { "CAT.IN1", "CAT.IN2" }, inputs.Rows.Cast<DataRow>().Select(r => r["GAP Block Name"]));
            // ToString lets an empty cell compare as "" whatever the reader stored for it.
            Assert.Equal(new[] { "", "PFLOW" }, inputs.Rows.Cast<DataRow>().Select(r => r["Model Variable"].ToString()));
            Assert.Equal(new object[] { "LINEAR", "LINEAR_K" }, inputs.Rows.Cast<DataRow>().Select(r => r["Rules"]));
            Assert.Equal("2", inputs.Rows[1]["K0"]);
            // CAT.OLD is gone, and the single output row is CAT.OUT1, a name this test never
            // writes itself.
            Assert.Equal("CAT.OUT1", Assert.Single(outputs.Rows.Cast<DataRow>())["GAP Block Name"]);
        }

        [Fact]
        public void DynamicIoKeepsAQuotedFieldAfterAnEmptyOneAndFillsTheBlockMap()
        {
            string tabs = Fixture.Tabs(Path.Combine(dir, "ctl"));
            File.WriteAllText(Path.Combine(tabs, "tmp_itab.txt"),
                "header\nC1,AI_FLP,\"\",1,0,\"CAT.IN1\",A,,\"1.CAT.IN1 inlet pressure, upstream\",0\nEND OF VARIABLES\n");
            // GoSpreadsheet fills this map by ref; being a SortedDictionary, its keys come back in
            // ordinal-sorted order.
            var map = new SortedDictionary<string, BlockBuilder.gapBlockDescription>();

            Environment.SetEnvironmentVariable("NetSim", Fixture.NetSim);
            try
            {
                Fixture.ClosingBoxes(() => DynamicIo.GoSpreadsheet(Fixture.Win(Path.Combine(dir, "ctl", "ctl.GAP4")), Fixture.Win(tabs), "",
                    Fixture.Win(Path.Combine(dir, "new.xlsx")), true, false, false, false, false, false, false, false, ref map));
            }
            finally { Environment.SetEnvironmentVariable("NetSim", null); }

            Assert.Equal(new[] { "CAT.IN1", "CAT.OUT1" }, map.Keys);
            var inputs = new DataTable();
            XlsxReadWrite.ReadExcel(Path.Combine(dir, "new.xlsx"), "Gap Inputs", true, inputs);
            // The comma inside the quotes must not split the description.
            Assert.Equal("1.CAT.IN1 inlet pressure, upstream", inputs.Rows[0]["Description"]);
        }

        [Fact]
        public void TabFilesButtonWritesTheNewTabFilesBesideTheOriginals()
        {
            string tabs = Fixture.Tabs(Path.Combine(dir, "ctl"));
            form.textBoxBlockSource.Text = Fixture.Win(Path.Combine(dir, "ctl", "ctl.GAP4"));
            form.textBoxTabs.Text = Fixture.Win(tabs);

            List<string> boxes = Fixture.ClosingBoxes(() => form.buttonTabFiles.PerformClick());

            Assert.Contains("tmp_tab_new.txt and tmp_otab_new.txt successfully created!", boxes);
            // With no block table (no GAP here) each channel line is copied as it is.
            Assert.Equal(File.ReadAllLines(Path.Combine(tabs, "tmp_itab.txt")), File.ReadAllLines(Path.Combine(tabs, "tmp_itab_new.txt")));
            Assert.Equal(File.ReadAllLines(Path.Combine(tabs, "tmp_otab.txt")), File.ReadAllLines(Path.Combine(tabs, "tmp_otab_new.txt")));
        }

        [Fact]
        public void TabFilesButtonCopiesALineWithBracesInItsCode()
        {
            string tabs = Fixture.Tabs(Path.Combine(dir, "ctl"));
            File.WriteAllText(Path.Combine(tabs, "tmp_itab.txt"),
                "header\nC5,AI_FLP,\"if (x) { y = 1; }\",5,0,\"CAT.IN5\",A,LINEAR,\"5.CAT.IN5 x\",0\nC1,AI_FLP,\"\",1,0,\"CAT.IN1\",A,LINEAR,\"1.CAT.IN1 p\",0\nEND OF VARIABLES\n");
            form.textBoxBlockSource.Text = Fixture.Win(Path.Combine(dir, "ctl", "ctl.GAP4"));
            form.textBoxTabs.Text = Fixture.Win(tabs);

            List<string> boxes = Fixture.ClosingBoxes(() => form.buttonTabFiles.PerformClick());

            // Any "Failed getting the data" box would mean the braces broke the reading of the
            // line.
            Assert.DoesNotContain(boxes, b => b.StartsWith("Failed getting the data"));
            Assert.Equal(File.ReadAllLines(Path.Combine(tabs, "tmp_itab.txt")), File.ReadAllLines(Path.Combine(tabs, "tmp_itab_new.txt")));
        }

        [Fact]
        public void XgapButtonWritesTheControlsCustomCppAndStopsWithoutVisualCpp()
        {
            string tabs = Fixture.Tabs(Path.Combine(dir, "proj", "ctl"));
            string xref = Path.Combine(dir, "xref.xlsx");
            // Empty XREF lists, so custom.cpp is built from the tab files alone.
            Fixture.Workbook(xref, ("XREFIN", new[] { new object[] { "END_OF_VARS" } }), ("XREFOUT", new[] { new object[] { "END_OF_VARS" } }));
            form.textBoxXgapTabs.Text = Fixture.Win(tabs);
            form.textBoxXref.Text = xref;

            List<string> boxes = Fixture.ClosingBoxes(() => form.buttonXgap.PerformClick());

            // custom.cpp is written under proj\ctl\wgc_io, and it carries a commented section for
            // each tab channel.
            Assert.Contains("//Input for CAT.IN1", File.ReadAllText(Path.Combine(dir, "proj", "ctl", "wgc_io", "custom.cpp")));
            // The list must hold exactly this one box, so the test expects a machine on which none
            // of the named Visual C++ versions are found.
            Assert.Equal(new[] { "Must install either Visual C++ 6.0 or Visual Studio 2008/2010/2012/2013 to run this utility!" }, boxes);
        }

        [Fact]
        public void XgapButtonReportsAndSkipsShortTabLines()
        {
            string tabs = Fixture.Tabs(Path.Combine(dir, "proj", "ctl"));
            File.WriteAllText(Path.Combine(tabs, "tmp_itab.txt"),
                "header\nC1,AI_FLP,\"\",1,0,\"CAT.IN1\",A,LINEAR,\"1.CAT.IN1 inlet pressure\",0\n\nEND OF VARIABLES\n");
            File.WriteAllText(Path.Combine(tabs, "tmp_otab.txt"),
                "header\nC2,AO_FLP,\"\",2\nC3,AO_FLP,\"\",3,0,\"CAT.OUT1\",A,LINEAR,\"3.CAT.OUT1 valve demand\",0\nEND OF VARIABLES\n");
            string xref = Path.Combine(dir, "xref.xlsx");
            Fixture.Workbook(xref, ("XREFIN", new[] { new object[] { "END_OF_VARS" } }), ("XREFOUT", new[] { new object[] { "END_OF_VARS" } }));
            form.textBoxXgapTabs.Text = Fixture.Win(tabs);
            form.textBoxXref.Text = xref;

            List<string> boxes = Fixture.ClosingBoxes(() => form.buttonXgap.PerformClick());

            string cpp = File.ReadAllText(Path.Combine(dir, "proj", "ctl", "wgc_io", "custom.cpp"));
            Assert.Contains("//Input for CAT.IN1", cpp);
            Assert.Contains("//Output for CAT.OUT1", cpp);
            // Both short lines are reported, inputs before outputs and ahead of the compiler box,
            // while the complete lines still get their custom.cpp sections above.
            Assert.Equal(new[] { "tmp_itab line 2 is too short", "tmp_otab line 3 is too short",
                "Must install either Visual C++ 6.0 or Visual Studio 2008/2010/2012/2013 to run this utility!" }, boxes);
        }
    }
}
