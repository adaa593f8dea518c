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
            string dir = Path.Combine(Path.GetTempPath(), "ks" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(dir);
            return dir;
        }

        /// <summary>Windows form of a path, as the jobs split it on backslashes (MONO_IOMAP=all).</summary>
        public static string Win(string path) => path.Replace('/', '\\');

        /// <summary>A tabs folder with one analog input and one output channel, neither with a model variable.</summary>
        public static string Tabs(string controlFolder)
        {
            string tabs = Path.Combine(controlFolder, "tabs");
            Directory.CreateDirectory(tabs);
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
                    for (int r = 0; r < rows.Length; r++)
                        for (int c = 0; c < rows[r].Length; c++)
                            ws.Cells[r + 1, c + 1].Value = rows[r][c];
                }
                File.WriteAllBytes(file, pck.GetAsByteArray());
            }
        }

        /// <summary>Runs job while a WinForms timer closes each MessageBox it shows; returns their texts.</summary>
        public static List<string> ClosingBoxes(Action job)
        {
            var texts = new List<string>();
            var seen = new HashSet<Form>();
            var timer = new Timer { Interval = 100 };
            timer.Tick += (s, e) =>
            {
                foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.GetType().Name == "MessageBoxForm").ToList())
                {
                    if (seen.Add(f))
                        texts.Add((string)f.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(f));
                    f.Close();
                }
            };
            timer.Start();
            try { job(); }
            finally { timer.Stop(); timer.Dispose(); }
            return texts;
        }
    }

    public class CommandLineTests
    {
        [Fact]
        public void WgcioWritesTheControlSourcesAndBatchThenStopsAtTheMissingCompiler()
        {
            string root = Fixture.NewFolder();
            string tabs = Fixture.Tabs(Path.Combine(root, "proj", "ctl"));
            string xref = Path.Combine(root, "xref.xlsx");
            Fixture.Workbook(xref,
                ("XREFIN", new[] { new object[] { "PIN", "", "model inlet" }, new object[] { "END_OF_VARS" } }),
                ("XREFOUT", new[] { new object[] { "POUT", "", "model outlet" }, new object[] { "END_OF_VARS" } }));

            Environment.SetEnvironmentVariable("MSDevDir", root);
            try
            {
                // build.bat can't run here (no cmd, no cl.exe): starting it throws.
                Assert.ThrowsAny<System.ComponentModel.Win32Exception>(() =>
                    new FormKeystone().cmdLineProcessor(new List<string> { Fixture.Win(tabs) }, null, xref));
            }
            finally { Environment.SetEnvironmentVariable("MSDevDir", null); }

            string wgcio = Path.Combine(root, "proj", "ctl", "wgc_io");
            string cpp = File.ReadAllText(Path.Combine(wgcio, "custom.cpp"));
            Assert.Contains("//Input for CAT.IN1", cpp);
            // Tab channels are numbered on after the one XREFOUT row.
            Assert.Contains("(float)(*(rcdata + 1))", cpp);
            Assert.Contains("\"1.CAT.IN1 inlet pressure\"", File.ReadAllText(Path.Combine(wgcio, "custom.h")));
            Assert.Contains("cl.exe custom.cpp", File.ReadAllText(Path.Combine(wgcio, "build.bat")));
            Assert.True(Directory.Exists(Path.Combine(root, "proj", "ctl_XGAP", "cntrl")));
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
                var name = new StringBuilder("MODEL.A_VERY_LONG_VARIABLE_NAME");
                BlockBuilder.Make_Unique_Cat_Blk(name, names, 20);
                names.Add(name.ToString());
            }
            Assert.All(names, n => Assert.True(n.Length <= 20));
            Assert.Equal(3, names.Distinct().Count());
            Assert.Equal("MODEL.A_VERY_LONG_VA", names[0]);
        }

        [Fact]
        public void WriteExcelTabIsReadBackWithHeadersAndKeepsTheOtherSheets()
        {
            string book = Path.Combine(Fixture.NewFolder(), "io.xlsx");
            Fixture.Workbook(book, ("General", new[] { new object[] { "", "", "keep" } }), ("Gap Outputs", new object[0][]));
            var dt = new DataTable();
            dt.Columns.Add("GAP Block Name");
            dt.Columns.Add("Model Variable");
            dt.Rows.Add("CAT.OUT1", "POUT");
            dt.Rows.Add("CAT.OUT2", "");

            BlockBuilder.WriteExcelTab(book, "Gap Outputs", dt);

            var back = new DataTable();
            XlsxReadWrite.ReadExcel(book, "Gap Outputs", true, back);
            Assert.Equal(new[] { "GAP Block Name", "Model Variable" }, back.Columns.Cast<DataColumn>().Select(c => c.ColumnName));
            Assert.Equal(new object[] { "CAT.OUT1", "POUT" }, back.Rows[0].ItemArray);
            Assert.Equal("CAT.OUT2", back.Rows[1][0]);
            var general = new DataTable();
            XlsxReadWrite.ReadExcel(book, "General", false, general);
            Assert.Equal("keep", general.Rows[0][2]);
        }

        [Fact]
        public void WriteExcelTabThrowsWithoutTheSheet()
        {
            string book = Path.Combine(Fixture.NewFolder(), "io.xlsx");
            Fixture.Workbook(book, ("General", new object[0][]));
            Assert.ThrowsAny<Exception>(() => BlockBuilder.WriteExcelTab(book, "Gap Inputs", new DataTable()));
        }
    }

    public class GapGapTests
    {
        [Fact]
        public void UpdateExcelSheetMarksADelta12RowWithoutModelVariableBlink()
        {
            string book = Path.Combine(Fixture.NewFolder(), "io.xlsx");
            Fixture.Workbook(book, ("Gap Inputs", new object[0][]));
            var dt = new DataTable();
            foreach (string c in new[] { "GAP Block Name", "Model Variable", "Rules", "Usage", "Data Type", "GAP Block Type" })
                dt.Columns.Add(c);
            dt.Rows.Add("CAT.B1", "", "LINEAR", "DELTA12", "B", "BI");
            dt.Rows.Add("CAT.B2", "PUMP_ON", "LINEAR", "DELTA 12", "B", "BI");
            var keys = new List<string>();
            bool blink = false, aBlink = false;

            Assert.Equal(0, GAP_GAP.UpdateExcelSheet(book, "Gap Inputs", ref dt, ref keys, ref blink, ref aBlink));

            var back = new DataTable();
            XlsxReadWrite.ReadExcel(book, "Gap Inputs", true, back);
            Assert.Equal("BLINK", back.Rows[0]["Rules"]);
            Assert.Equal("LINEAR", back.Rows[1]["Rules"]);
        }
    }
}
