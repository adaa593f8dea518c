/*
 * These tests run the Keystone jobs against throwaway folders and workbooks. Fixture makes a
 * uniquely named temp folder, writes tab files and EPPlus workbooks into it, and runs jobs under a
 * timer that closes each message box and records its text. xUnit builds a new test-class instance
 * for each test, so each test gets its own folder from the field initializer and loses it in
 * Dispose. The MSDevDir and NetSim environment variables are set only around a job and cleared in
 * finally. Parallel runs are turned off for the whole assembly because these variables and
 * Application.OpenForms are shared by the whole process.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Windows.Forms;
using Keystone;
using Obtanix.XlsxReadWriteTools;
using OfficeOpenXml;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Keystone.Tests
{
    /// <summary>Folders, tab files and workbooks the Keystone jobs read, and MessageBox closing.</summary>
    internal static class Fixture
    {
        public static string NewFolder()
        {
            // The "N" format gives 32 hex digits with no hyphens, so each call returns a new
            // folder such as ks followed by those digits under the temp path.
            string dir = Path.Combine(Path.GetTempPath(), "ks" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(dir);
            return dir;
        }

        /// <summary>The repository's stand-in for the NetSim installation folder (IO_Starter.xlsx).</summary>
        public static readonly string NetSim = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/NetSim"));

        /// <summary>Windows form of a path, as the jobs split it on backslashes (MONO_IOMAP=all).</summary>
        public static string Win(string path) => path.Replace('/', '\\');

        /// <summary>A tabs folder with one analog input and one output channel, neither with a model variable.</summary>
        public static string Tabs(string controlFolder)
        {
            string tabs = Path.Combine(controlFolder, "tabs");
            Directory.CreateDirectory(tabs);
            // The sixth field (CAT.IN1 here, CAT.OUT1 below) is what later tests read back as the
            // GAP Block Name. The quoted description is expected verbatim in custom.h. The END OF
            // VARIABLES line closes the list.
            File.WriteAllText(Path.Combine(tabs, "tmp_itab.txt"),
                "header\nC1,AI_FLP,\"\",1,0,\"CAT.IN1\",A,LINEAR,\"1.CAT.IN1 inlet pressure\",0\nEND OF VARIABLES\n");
            File.WriteAllText(Path.Combine(tabs, "tmp_otab.txt"),
                "header\nC2,AO_FLP,\"\",2,0,\"CAT.OUT1\",A,LINEAR,\"2.CAT.OUT1 valve demand\",0\nEND OF VARIABLES\n");
            return tabs;
        }

        /// <summary>Writes a workbook with one sheet per name; each sheet gets the rows given for it.</summary>
        public static void Workbook(string file, params (string sheet, object[][] rows)[] sheets)
        {
            using (var pck = new ExcelPackage())
            {
                foreach (var (sheet, rows) in sheets)
                {
                    ExcelWorksheet ws = pck.Workbook.Worksheets.Add(sheet);
                    // The zero-based arrays map onto EPPlus's one-based cells, so rows[1][2] lands
                    // in C2. A short row just leaves the cells after it empty.
                    for (int r = 0; r < rows.Length; r++)
                        for (int c = 0; c < rows[r].Length; c++)
                            ws.Cells[r + 1, c + 1].Value = rows[r][c];
                }
                // WriteAllBytes replaces any file already at that path.
                File.WriteAllBytes(file, pck.GetAsByteArray());
            }
        }

        /// <summary>Runs job while a WinForms timer closes each MessageBox it shows; returns their texts.</summary>
        public static List<string> ClosingBoxes(Action job)
        {
            var texts = new List<string>();
            var seen = new HashSet<Form>();
            // This is the WinForms Timer, so Tick fires only while a message loop runs on this
            // thread. The modal loop of a message box gives it that chance while job is blocked.
            var timer = new Timer { Interval = 100 };
            timer.Tick += (s, e) =>
            {
                // The box is matched by its runtime type name because it is not a public type.
                // ToList takes a snapshot because Close removes forms from OpenForms during the
                // loop.
                foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.GetType().Name == "MessageBoxForm").ToList())
                {
                    // A form still open on the next tick is already in seen, so its text is
                    // recorded only once.
                    if (seen.Add(f))
                        texts.Add((string)f.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(f));
                    f.Close();
                }
            };
            timer.Start();
            // finally stops and disposes the timer even when job throws, so no tick runs during a
            // later test.
            try { job(); }
            finally { timer.Stop(); timer.Dispose(); }
            return texts;
        }
    }

    public class CommandLineTests : IDisposable
    {
        private readonly string root = Fixture.NewFolder();

        public void Dispose() => Directory.Delete(root, true);

        [Fact]
        public void WgcioWritesTheControlSourcesAndBatchThenStopsAtTheMissingCompiler()
        {
            string tabs = Fixture.Tabs(Path.Combine(root, "proj", "ctl"));
            string xref = Path.Combine(root, "xref.xlsx");
            Fixture.Workbook(xref,
                ("XREFIN", new[] { new object[] { "PIN", "", "model inlet" }, new object[] { "END_OF_VARS" } }),
                ("XREFOUT", new[] { new object[] { "POUT", "", "model outlet" }, new object[] { "END_OF_VARS" } }));

            // MSDevDir is set only for this job and cleared in finally so no later test inherits
            // it.
            Environment.SetEnvironmentVariable("MSDevDir", root);
            try
            {
                // build.bat can't run here (no cmd, no cl.exe): starting it throws.
                Assert.ThrowsAny<System.ComponentModel.Win32Exception>(() =>
                    new FormKeystone().cmdLineProcessor(new List<string> { Fixture.Win(tabs) }, null, xref));
            }
            finally { Environment.SetEnvironmentVariable("MSDevDir", null); }

            // The generated sources go into wgc_io beside the tabs folder: tabs is
            // root/proj/ctl/tabs, so the output is root/proj/ctl/wgc_io.
            string wgcio = Path.Combine(root, "proj", "ctl", "wgc_io");
            string cpp = File.ReadAllText(Path.Combine(wgcio, "custom.cpp"));
            Assert.Contains("//Input for CAT.IN1", cpp);
            // Tab channels are numbered on after the one XREFOUT row.
            Assert.Contains("(float)(*(rcdata + 1))", cpp);
            Assert.Contains("\"1.CAT.IN1 inlet pressure\"", File.ReadAllText(Path.Combine(wgcio, "custom.h")));
            Assert.Contains("cl.exe custom.cpp", File.ReadAllText(Path.Combine(wgcio, "build.bat")));
            // A sibling of the control folder, named after it with _XGAP, gets a cntrl subfolder.
            Assert.True(Directory.Exists(Path.Combine(root, "proj", "ctl_XGAP", "cntrl")));
        }

        [Fact]
        public void WgcioStopsAtAControlNumberThatIsNotANumber()
        {
            string tabs1 = Fixture.Tabs(Path.Combine(root, "proj", "ctl1"));
            string tabs2 = Fixture.Tabs(Path.Combine(root, "proj", "ctl2"));
            string xref = Path.Combine(root, "xref.xlsx");
            Fixture.Workbook(xref,
                ("XREFIN", new[] { new object[] { "PIN", "", "model inlet", "x" }, new object[] { "END_OF_VARS" } }),
                ("XREFOUT", new[] { new object[] { "END_OF_VARS" } }));

            List<string> boxes = Fixture.ClosingBoxes(() =>
                new FormKeystone().cmdLineProcessor(new List<string> { Fixture.Win(tabs1), Fixture.Win(tabs2) }, null, xref));

            Assert.Equal(new[] { $"Couldn't convert data in column 4 of {xref} to an integer" }, boxes);
            // The search covers every subfolder of root, including both ctl1 and ctl2.
            Assert.Empty(Directory.GetFiles(root, "custom.cpp", SearchOption.AllDirectories));
        }

        [Fact]
        public void GapGapFillsTheControlsDynamicIoWorkbookFromItsTabs()
        {
            Fixture.Tabs(Path.Combine(root, "proj", "ctl"));
            Environment.SetEnvironmentVariable("NetSim", Fixture.NetSim);
            List<string> boxes;
            try
            {
                // Neither GAP nor TemplateDatabase.mdb is here: their boxes are closed, the tab rows still go in.
                boxes = Fixture.ClosingBoxes(() => new FormKeystone().cmdLineGAPGAP(
                    new List<string> { Fixture.Win(Path.Combine(root, "proj", "ctl", "ctl.GAP4")) }, new List<string> { "" }, false, false, false, false));
            }
            finally { Environment.SetEnvironmentVariable("NetSim", null); }

            Assert.Contains(boxes, b => b.StartsWith("TemplateDatabase.mdb not found"));
            string workbook = Path.Combine(root, "proj", "ctl", "ctl_DynamicIO.xlsx");
            var inputs = new DataTable();
            var outputs = new DataTable();
            // Both sheets are read with their first row as column names, so each tab file's single
            // channel becomes one data row.
            XlsxReadWrite.ReadExcel(workbook, new List<string> { "Gap Inputs", "Gap Outputs" }, new List<DataTable> { inputs, outputs }, new List<bool> { true, true });
            Assert.Equal("CAT.IN1", Assert.Single(inputs.Rows.Cast<DataRow>())["GAP Block Name"]);
            Assert.Equal("CAT.OUT1", Assert.Single(outputs.Rows.Cast<DataRow>())["GAP Block Name"]);
        }
    }

    public class BlockBuilderTests
    {
        [Fact]
        public void MakeUniqueCatBlkShortensARepeatedLongNameToANewName()
        {
            var names = new List<string>();
            for (int i = 0; i < 3; i++)
            {
                // The name is 31 characters against a limit of 20. The first call cuts it to the
                // first 20, MODEL.A_VERY_LONG_VA. The later calls collide with that result and
                // must produce other names.
                var name = new StringBuilder("MODEL.A_VERY_LONG_VARIABLE_NAME");
                BlockBuilder.Make_Unique_Cat_Blk(name, names, 20);
                // Each result is added before the next call, so every call sees the names already
                // taken.
                names.Add(name.ToString());
            }
            Assert.All(names, n => Assert.True(n.Length <= 20));
            Assert.Equal(3, names.Distinct().Count());
            Assert.Equal("MODEL.A_VERY_LONG_VA", names[0]);
        }

    }

    public class GapGapTests : IDisposable
    {
        private readonly string dir = Fixture.NewFolder();

        public void Dispose() => Directory.Delete(dir, true);

        [Fact]
        public void UpdateExcelSheetMarksADelta12RowWithoutModelVariableBlink()
        {
            string book = Path.Combine(dir, "io.xlsx");
            // The sheet starts with no rows, so everything read back was written by
            // UpdateExcelSheet.
            Fixture.Workbook(book, ("Gap Inputs", new object[0][]));
            var dt = new DataTable();
            foreach (string c in new[] { "GAP Block Name", "Model Variable", "Rules", "Usage", "Data Type", "GAP Block Type" })
                dt.Columns.Add(c);
            // The first row has Usage DELTA12 and an empty Model Variable, and its Rules is
            // expected to become BLINK. The second row has "DELTA 12" with a space and a model
            // variable, and keeps LINEAR.
            dt.Rows.Add("CAT.B1", "", "LINEAR", "DELTA12", "B", "BI");
            dt.Rows.Add("CAT.B2", "PUMP_ON", "LINEAR", "DELTA 12", "B", "BI");
            var keys = new List<string>();
            bool blink = false, aBlink = false;

            Assert.Equal(0, GAP_GAP.UpdateExcelSheet(book, "Gap Inputs", ref dt, ref keys, ref blink, ref aBlink));

            var back = new DataTable();
            // The rows are read back from the saved file rather than from dt, so the check covers
            // what was written to disk.
            XlsxReadWrite.ReadExcel(book, "Gap Inputs", true, back);
            Assert.Equal("BLINK", back.Rows[0]["Rules"]);
            Assert.Equal("LINEAR", back.Rows[1]["Rules"]);
        }
    }
}
