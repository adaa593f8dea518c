using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Keystone;
using Xunit;

namespace Keystone.Tests
{
    /// <summary>The main form's jobs, through its buttons on a shown form.</summary>
    public class FormKeystoneTests : IDisposable
    {
        private readonly FormKeystone form = new FormKeystone();
        private readonly string dir = Fixture.NewFolder();

        public FormKeystoneTests() { form.Show(); }

        public void Dispose() { form.Close(); form.Dispose(); }

        private string NewFile(string name)
        {
            string path = Path.Combine(dir, name);
            File.WriteAllText(path, "");
            return Fixture.Win(path);
        }

        [Fact]
        public void BuildBatAndPs1WriteWhatScriptBuilderWritesForTheFormsFields()
        {
            form.textBoxScriptLocation.Text = Fixture.Win(dir);
            form.textBoxScriptName.Text = "viaForm";
            form.textBoxNce1Control.Text = NewFile("c1.ctl");
            form.textBoxNce1Ip.Text = "10.0.0.1";
            form.textBoxNce1DynamicIo.Text = NewFile("io1.xlsx");
            form.textBoxModel.Text = NewFile("plant.exe");
            form.buttonAddNce.PerformClick();
            TextBox[] nce2 = form.flowLayoutPanelRows.Controls[0].Controls.OfType<TextBox>().ToArray();
            nce2[0].Text = NewFile("c2.ctl");
            nce2[1].Text = "10.0.0.2";
            form.checkBoxUseDynamicIo.Checked = form.checkBoxStartComms.Checked = form.checkBoxRunModelsMin.Checked = true;
            form.checkBoxPause.Checked = form.checkBoxSpecifyIp.Checked = true;
            form.buttonBuildBat.PerformClick();
            form.buttonBuildPs1.PerformClick();

            var ces = new List<TextBox> { new TextBox { Text = nce2[0].Text } };
            var ips = new List<TextBox> { new TextBox { Text = "10.0.0.2" } };
            var dios = new List<TextBox> { new TextBox { Text = "" } };
            var none = new List<TextBox>();
            string loc = form.textBoxScriptLocation.Text, ctl = form.textBoxNce1Control.Text, io = form.textBoxNce1DynamicIo.Text, mdl = form.textBoxModel.Text;
            Assert.True(ScriptBuilder.CommonScriptWork(loc, "direct", ces, none, io, dios, true, mdl, "", ctl, "10.0.0.1", false));
            ScriptBuilder.buildBat(loc, "direct", ces, none, none, ips, mdl, "", ctl, "10.0.0.1", false, true, false, false, true, false, true, true, 1, io, dios, true);
            ScriptBuilder.buildPs1(loc, "direct", ces, none, none, ips, mdl, "", ctl, "10.0.0.1", false, true, false, false, true, false, true, true, 1, io, dios, true);

            foreach (string ext in new[] { ".bat", ".ps1" })
                Assert.Equal(File.ReadAllText(Path.Combine(dir, "direct" + ext)), File.ReadAllText(Path.Combine(dir, "viaForm" + ext)));
            Assert.Contains("@set CE_control_num=2", File.ReadAllText(Path.Combine(dir, "viaForm.bat")));
        }

        [Fact]
        public void BuildBatRefusesAnEmptyScriptName()
        {
            form.textBoxScriptLocation.Text = Fixture.Win(dir);
            form.textBoxNce1Control.Text = NewFile("c1.ctl");
            List<string> boxes = Fixture.ClosingBoxes(() => form.buttonBuildBat.PerformClick());
            Assert.Equal(new[] { "File name cannot be empty" }, boxes);
            Assert.Empty(Directory.GetFiles(dir, "*.bat"));
        }

        [Fact]
        public void AnalyzeWritesDynamicIoLogForTheNceWorkbooks()
        {
            Fixture.Workbook(Path.Combine(dir, "xref.xlsx"),
                ("XREFIN", new[] { new object[] { "PIN" }, new object[] { "END_OF_VARS" } }),
                ("XREFOUT", new[] { new object[] { "POUT" }, new object[] { "END_OF_VARS" } }));
            var general = new object[8][];
            for (int i = 0; i < 8; i++) general[i] = new object[] { "", "", i == 7 ? "xref.xlsx" : "" };
            object[] header = { "Model Variable", "Rules" };
            Fixture.Workbook(Path.Combine(dir, "io1.xlsx"), ("General", general),
                ("Gap Inputs", new[] { header, new object[] { "PIN", "LINEAR" }, new object[] { "MISSING", "LINEAR" } }),
                ("Gap Outputs", new[] { header, new object[] { "POUT", "LINEAR" } }));
            form.textBoxScriptLocation.Text = Fixture.Win(dir);
            form.textBoxNce1DynamicIo.Text = Fixture.Win(Path.Combine(dir, "io1.xlsx"));

            List<string> boxes = Fixture.ClosingBoxes(() => form.buttonAnalyze.PerformClick());

            string log = File.ReadAllText(Path.Combine(dir, "dynamicIoLog.txt"));
            Assert.Contains("Error: MISSING specified for NCE 1 does not exist in XREFIN", log);
            Assert.Contains("XREFIN usage:\nPIN: 1", log.Replace("\r", ""));
            Assert.Contains("XREFOUT usage:\nPOUT: 1", log.Replace("\r", ""));
            Assert.Single(boxes, b => b.StartsWith("Errors exist!"));
        }

        [Fact]
        public void XgapButtonWritesTheControlsCustomCppAndStopsWithoutVisualCpp()
        {
            string tabs = Fixture.Tabs(Path.Combine(dir, "proj", "ctl"));
            string xref = Path.Combine(dir, "xref.xlsx");
            Fixture.Workbook(xref, ("XREFIN", new[] { new object[] { "END_OF_VARS" } }), ("XREFOUT", new[] { new object[] { "END_OF_VARS" } }));
            form.textBoxXgapTabs.Text = Fixture.Win(tabs);
            form.textBoxXref.Text = xref;

            List<string> boxes = Fixture.ClosingBoxes(() => form.buttonXgap.PerformClick());

            Assert.Contains("//Input for CAT.IN1", File.ReadAllText(Path.Combine(dir, "proj", "ctl", "wgc_io", "custom.cpp")));
            Assert.Equal(new[] { "Must install either Visual C++ 6.0 or Visual Studio 2008/2010/2012/2013 to run this utility!" }, boxes);
        }
    }
}
