/*
 * Collects file paths and options from the user and passes them to ScriptBuilder, DynamicIo,
 * SpreadsheetTools, XGAPBuilder, GAP_GAP and Database, which do the real work. The Browse handlers
 * fill text boxes from file, save and folder dialogs. The Add buttons build extra rows at run
 * time, and the rows' text boxes are kept in index-aligned lists that the script builders receive
 * together with the fixed NCE 1 fields. Both build buttons run CommonScriptWork first and stop
 * when it returns false. cmdLineProcessor and cmdLineGAPGAP are public, so Program's command-line
 * switches and this form's buttons share one code path.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace Keystone
{
    public partial class FormKeystone : Form
    {
        /// <summary>
        /// The model field's text until a model is chosen; ScriptBuilder reads it as no model.
        /// </summary>
        private const string noModelMsg = "No model: the NCEs run internally";

        // NCE 2..n in step (control file, IP, dynamic IO file), then the extra models and the
        // external programs, as ScriptBuilder takes them.
        private readonly List<TextBox> nceControls = new List<TextBox>();
        /// <summary>
        /// buttonAddNce_Click appends to nceControls, nceIps and nceDynamicIos in the same call,
        /// and no code here removes from them. So the three lists stay the same length, and index k
        /// in each belongs to the row labelled NCE k+2.
        /// </summary>
        private readonly List<TextBox> nceIps = new List<TextBox>();
        private readonly List<TextBox> nceDynamicIos = new List<TextBox>();
        /// <summary>
        /// Index k holds the row labelled Model k+2, whose text box Name is also set to that
        /// number.
        /// </summary>
        private readonly List<TextBox> extraModels = new List<TextBox>();
        /// <summary>
        /// Programs are numbered from 1 because, unlike NCEs and models, there is no fixed first
        /// field.
        /// </summary>
        private readonly List<TextBox> externalPrograms = new List<TextBox>();

        public FormKeystone()
        {
            InitializeComponent();
            // Set after InitializeComponent so it replaces whatever text the designer gave the
            // field; the Browse button for the model overwrites it with a real path.
            textBoxModel.Text = noModelMsg;
        }

        #region Browse
        /// <summary>
        /// A cancelled dialog leaves target's text as it was.
        /// </summary>
        private void BrowseFile(TextBox target)
        {
            using (OpenFileDialog dialog = new OpenFileDialog())
            {
                if (dialog.ShowDialog(this) == DialogResult.OK)
                    target.Text = dialog.FileName;
            }
        }

        /// <summary>
        /// filter uses the dialog's "description|pattern" form and restricts the files shown.
        /// </summary>
        private void BrowseSaveFile(TextBox target, string filter)
        {
            using (SaveFileDialog dialog = new SaveFileDialog())
            {
                dialog.Filter = filter;
                // The actions ask themselves before changing an existing file.
                dialog.OverwritePrompt = false;
                if (dialog.ShowDialog(this) == DialogResult.OK)
                    target.Text = dialog.FileName;
            }
        }

        private void BrowseFolder(TextBox target)
        {
            using (FolderBrowserDialog dialog = new FolderBrowserDialog())
            {
                if (dialog.ShowDialog(this) == DialogResult.OK)
                    target.Text = dialog.SelectedPath;
            }
        }

        /// <summary>
        /// Multi-line fields hold one path a line; Browse adds a line.
        /// </summary>
        private static void AddLine(TextBox target, string path)
        {
            // An empty path, as left by a cancelled dialog, adds nothing. A line break is written
            // only before the second and later paths, so "C:\a" followed by "C:\b" gives the two
            // lines "C:\a" and "C:\b" with no leading blank line.
            if (path != "")
                target.AppendText((target.Text == "" ? "" : Environment.NewLine) + path);
        }

        private static List<string> Lines(TextBox textBox)
        {
            // Drops empty and whitespace-only lines but does not trim the lines it keeps; lines
            // "a", "  " and "" give the list ["a"].
            return textBox.Lines.Where(line => line.Trim() != "").ToList();
        }

        private void buttonBrowseScriptLocation_Click(object sender, EventArgs e) { BrowseFolder(textBoxScriptLocation); }
        private void buttonBrowseNce1Control_Click(object sender, EventArgs e) { BrowseFile(textBoxNce1Control); }
        private void buttonBrowseNce1DynamicIo_Click(object sender, EventArgs e) { BrowseFile(textBoxNce1DynamicIo); }
        private void buttonBrowseModel_Click(object sender, EventArgs e) { BrowseFile(textBoxModel); }
        private void buttonBrowseBlockSource_Click(object sender, EventArgs e) { BrowseFile(textBoxBlockSource); }
        private void buttonBrowseTabs_Click(object sender, EventArgs e) { BrowseFolder(textBoxTabs); }
        private void buttonBrowseEarlierWorkbook_Click(object sender, EventArgs e) { BrowseFile(textBoxEarlierWorkbook); }
        private void buttonBrowseNewWorkbook_Click(object sender, EventArgs e) { BrowseSaveFile(textBoxNewWorkbook, "Workbooks (*.xlsx)|*.xlsx"); }
        private void buttonBrowseXref_Click(object sender, EventArgs e) { BrowseFile(textBoxXref); }
        private void buttonBrowseDatabase_Click(object sender, EventArgs e) { BrowseSaveFile(textBoxDatabase, "Access databases (*.mdb)|*.mdb"); }

        private void buttonBrowseXgapTabs_Click(object sender, EventArgs e)
        {
            // A throwaway text box is the dialog's target so that BrowseFolder can be reused, and
            // its text is then appended as a new line.
            TextBox folder = new TextBox();
            BrowseFolder(folder);
            AddLine(textBoxXgapTabs, folder.Text);
        }

        private void buttonBrowseProjects_Click(object sender, EventArgs e)
        {
            // Same throwaway-target pattern as the XGAP tabs folders, with a file dialog.
            TextBox project = new TextBox();
            BrowseFile(project);
            AddLine(textBoxProjects, project.Text);
        }
        #endregion Browse

        #region Launch script
        /// <summary>
        /// Adds a row to flowLayoutPanelRows: a label, then a text box for each width, each path
        /// field followed by its Browse button. Returns the text boxes.
        /// </summary>
        private List<TextBox> AddRow(string label, params (int width, bool isPath)[] fields)
        {
            FlowLayoutPanel row = new FlowLayoutPanel();
            row.AutoSize = true;
            // With wrapping off, a row's label, fields and Browse buttons stay on one line and the
            // outer panel grows instead.
            row.WrapContents = false;
            row.Controls.Add(new Label { Text = label, Width = 70, TextAlign = System.Drawing.ContentAlignment.MiddleLeft });
            List<TextBox> boxes = new List<TextBox>();
            foreach (var field in fields)
            {
                TextBox textBox = new TextBox { Width = field.width };
                row.Controls.Add(textBox);
                boxes.Add(textBox);
                if (field.isPath)
                {
                    Button browse = new Button { Text = "Browse", Width = 55 };
                    // The foreach variable is a new variable on each pass, so each Browse button
                    // fills the text box created on the same pass.
                    browse.Click += (s, e) => BrowseFile(textBox);
                    row.Controls.Add(browse);
                }
            }
            flowLayoutPanelRows.Controls.Add(row);
            return boxes;
        }

        private void buttonAddNce_Click(object sender, EventArgs e)
        {
            // The count is read before the new boxes are added and NCE 1 has fixed fields, so the
            // first click makes "NCE 2". boxes[0..2] follow the order of the field tuples: control
            // file, IP, dynamic IO file.
            List<TextBox> boxes = AddRow(string.Format("NCE {0}", nceControls.Count + 2), (140, true), (80, false), (140, true));
            nceControls.Add(boxes[0]);
            nceIps.Add(boxes[1]);
            nceDynamicIos.Add(boxes[2]);
        }

        private void buttonAddModel_Click(object sender, EventArgs e)
        {
            TextBox model = AddRow(string.Format("Model {0}", extraModels.Count + 2), (420, true))[0];
            // CommonScriptWork names a missing extra model by its text box's Name.
            model.Name = (extraModels.Count + 2).ToString();
            extraModels.Add(model);
        }

        private void buttonAddProgram_Click(object sender, EventArgs e)
        {
            externalPrograms.Add(AddRow(string.Format("Program {0}", externalPrograms.Count + 1), (420, true))[0]);
        }

        private bool CommonScriptWork()
        {
            // Passes the same fields the build methods receive, including noModelMsg so that the
            // model text can be compared with it.
            return ScriptBuilder.CommonScriptWork(textBoxScriptLocation.Text, textBoxScriptName.Text, nceControls, extraModels, textBoxNce1DynamicIo.Text, nceDynamicIos,
                checkBoxUseDynamicIo.Checked, textBoxModel.Text, noModelMsg, textBoxNce1Control.Text, textBoxNce1Ip.Text, checkBoxDemo.Checked);
        }

        private void buttonBuildBat_Click(object sender, EventArgs e)
        {
            if (!CommonScriptWork())
                return;
            // nceControls.Count is the number of added NCE rows and does not include NCE 1.
            ScriptBuilder.buildBat(textBoxScriptLocation.Text, textBoxScriptName.Text, nceControls, extraModels, externalPrograms, nceIps,
                textBoxModel.Text, noModelMsg, textBoxNce1Control.Text, textBoxNce1Ip.Text, checkBoxDemo.Checked, checkBoxStartComms.Checked, checkBoxStartATComms.Checked,
                checkBoxRunControlsMin.Checked, checkBoxRunModelsMin.Checked, checkBoxStartControls.Checked, checkBoxPause.Checked, checkBoxSpecifyIp.Checked, nceControls.Count,
                textBoxNce1DynamicIo.Text, nceDynamicIos, checkBoxUseDynamicIo.Checked);
        }

        private void buttonBuildPs1_Click(object sender, EventArgs e)
        {
            if (!CommonScriptWork())
                return;
            // Takes the same argument list as buildBat, so a new option must be added to both
            // calls.
            ScriptBuilder.buildPs1(textBoxScriptLocation.Text, textBoxScriptName.Text, nceControls, extraModels, externalPrograms, nceIps,
                textBoxModel.Text, noModelMsg, textBoxNce1Control.Text, textBoxNce1Ip.Text, checkBoxDemo.Checked, checkBoxStartComms.Checked, checkBoxStartATComms.Checked,
                checkBoxRunControlsMin.Checked, checkBoxRunModelsMin.Checked, checkBoxStartControls.Checked, checkBoxPause.Checked, checkBoxSpecifyIp.Checked, nceControls.Count,
                textBoxNce1DynamicIo.Text, nceDynamicIos, checkBoxUseDynamicIo.Checked);
        }

        private void buttonAnalyze_Click(object sender, EventArgs e)
        {
            // NCE 1's spreadsheet comes first, then each added row's in row order. Empty fields
            // are passed through as "".
            List<string> spreadsheets = new List<string> { textBoxNce1DynamicIo.Text };
            spreadsheets.AddRange(nceDynamicIos.Select(textBox => textBox.Text));
            AnalyzeDynamicIO.Analyze(textBoxScriptLocation.Text, spreadsheets);
        }
        #endregion Launch script

        #region Block descriptions, XGAP, GAP to GAP
        private void buttonDynamicIo_Click(object sender, EventArgs e)
        {
            // The ninth argument is fixed to true here, and the same literal is passed to
            // SpreadsheetTools.GoSpreadsheet below.
            DynamicIo.GoSpreadsheet(textBoxBlockSource.Text, textBoxTabs.Text, textBoxEarlierWorkbook.Text, textBoxNewWorkbook.Text,
                checkBoxDescription.Checked, checkBoxUnits.Checked, checkBoxGroup.Checked, checkBoxUsage.Checked, true,
                checkBoxMatchDescription.Checked, checkBoxMatchBlockName.Checked, checkBoxMatchCategory.Checked);
        }

        private void buttonTabFiles_Click(object sender, EventArgs e)
        {
            // A nonzero result means the folder failed the check, and the message names the two
            // tab files it needs.
            if (SpreadsheetTools.ValidateTabLocation(textBoxTabs.Text) != 0)
            {
                MessageBox.Show(string.Format("{0} needs readable tmp_itab.txt and tmp_otab.txt files", textBoxTabs.Text), "Spreadsheet Error");
                return;
            }
            SpreadsheetTools.GoSpreadsheet(textBoxBlockSource.Text, textBoxTabs.Text, "", checkBoxUsageInColumn1.Checked,
                checkBoxDescription.Checked, checkBoxUnits.Checked, checkBoxGroup.Checked, checkBoxUsage.Checked, true);
        }

        private void buttonXgap_Click(object sender, EventArgs e)
        {
            // Blank lines are removed first. dbFiles is null here, as it is for the -wgcio switch.
            cmdLineProcessor(Lines(textBoxXgapTabs), null, textBoxXref.Text);
        }

        private void buttonGapGap_Click(object sender, EventArgs e)
        {
            List<string> projects = Lines(textBoxProjects);
            // As on the command line: "" templates, and an external model implies no model.
            cmdLineGAPGAP(projects, projects.Select(project => "").ToList(), checkBoxNoModel.Checked || checkBoxExternalModel.Checked,
                checkBoxNoDefault.Checked, checkBoxGap3.Checked, checkBoxExternalModel.Checked);
        }

        private void buttonSaveDatabase_Click(object sender, EventArgs e)
        {
            new Database().WriteProjectToDatabase(textBoxDatabase.Text);
        }
        #endregion

        /// <summary>
        /// -wgcio: checks every tabs folder first, then builds the control and XGAP wgc_io
        /// sources for all of them, in the order given, against the XREF workbook symbolloc.
        /// </summary>
        public void cmdLineProcessor(List<string> fileList, List<string> dbFiles, string symbolloc)
        {
            // Every folder is checked before any building starts. The first bad folder shows a
            // message and returns, so a list with one bad entry builds nothing.
            foreach (string location in fileList)
            {
                if (SpreadsheetTools.ValidateTabLocation(location) != 0)
                {
                    MessageBox.Show(string.Format("{0} needs readable tmp_itab.txt and tmp_otab.txt files", location), "XGAP Builder Error");
                    return;
                }
            }
            XGAPBuilder.BuildXGAPProject(fileList, dbFiles, symbolloc);
        }

        /// <summary>
        /// -gapgap: for each GAP project, whose folder holds the tabs folder, writes the project's
        /// blocks as tblQueryData nodes to the XGAP model database
        /// (&lt;base&gt;\&lt;control&gt;_XGAP\cntrl\model.mdb) and fills the Gap Inputs and Gap
        /// Outputs sheets of a copy of templateList[i] ("" = IO_Starter.xlsx) saved as
        /// &lt;control folder&gt;\&lt;control&gt;_DynamicIO.xlsx.
        /// Flags: no member here takes addNoModel, noDefault, isGap3 or isExtModel (GetDataTable
        /// tells the block table's column set itself), so they are accepted and not used.
        /// </summary>
        public void cmdLineGAPGAP(List<string> fileList, List<string> templateList, bool addNoModel, bool noDefault, bool isGap3, bool isExtModel)
        {
            // A failing project shows a message and continues, so later projects are still
            // processed.
            for (int i = 0; i < fileList.Count; i++)
            {
                string project = fileList[i];
                // Swaps the project file name for "\tabs": "C:\p\x.gap" gives "C:\p\tabs". With no
                // backslash, LastIndexOf gives -1, Max clamps it to 0, and the result is "\tabs".
                string tabs = project.Substring(0, Math.Max(project.LastIndexOf('\\'), 0)) + "\\tabs";
                StringBuilder basePath = new StringBuilder();
                StringBuilder controlPath = new StringBuilder();
                StringBuilder controlName = new StringBuilder();
                // The || evaluates left to right, so the base path and control name are only read
                // from a folder that passed the tab check. The three StringBuilders receive them
                // by ref.
                if (SpreadsheetTools.ValidateTabLocation(tabs) != 0 ||
                    !XGAPBuilder.GetBasePathAndControlNameFromTabLocation(tabs, ref basePath, ref controlPath, ref controlName))
                {
                    MessageBox.Show(string.Format("{0} needs readable tmp_itab.txt and tmp_otab.txt files", tabs), "GAP to GAP Error");
                    continue;
                }

                DataTable blocks = new DataTable();
                // The table's columns are configured before GetDataTable fills it. isGap3Table
                // comes back from the file and is passed on to GetTabData below.
                SpreadsheetTools.ConfigureGapDataTable(blocks);
                bool isGap3Table;
                SpreadsheetTools.GetDataTable(project, blocks, out isGap3Table);

                // Cleared once per project before that project's rows become nodes. The row
                // columns ending in "_" map to the node properties without it.
                tblQueryData.ClearNodes();
                foreach (DataRow dr in blocks.Rows)
                {
                    tblQueryData node = new tblQueryData();
                    node.Category = dr["Category"].ToString();
                    node.Blockname = dr["Blockname"].ToString();
                    node.Description = dr["Description"].ToString();
                    node.Units = dr["Units_"].ToString();
                    node.Group = dr["Group_"].ToString();
                    node.Usage = dr["Usage_"].ToString();
                }
                // With base "C:\b" and control "C1" this gives "C:\b\C1_XGAP\cntrl".
                // CreateDirectory also creates any missing parent folders and does nothing when
                // the folder already exists.
                string xgapCntrl = string.Format("{0}\\{1}_XGAP\\cntrl", basePath, controlName);
                Directory.CreateDirectory(xgapCntrl);
                new Database().WriteProjectToDatabase(xgapCntrl + "\\model.mdb");

                // "" selects IO_Starter.xlsx under the NetSim environment variable's folder. If
                // that variable is unset, the null becomes "" and the path starts at
                // "\Programfiles".
                string template = templateList[i] != "" ? templateList[i] : Environment.GetEnvironmentVariable("NetSim") + @"\Programfiles\bin\IO_Starter.xlsx";
                string workbook = string.Format("{0}\\{1}_DynamicIO.xlsx", controlPath, controlName);
                try
                {
                    // Overwrite is on, so an existing <control>_DynamicIO.xlsx is replaced by a
                    // fresh copy of the template. Any copy failure skips the sheet updates for
                    // this project.
                    File.Copy(template, workbook, true);
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message, "GAP to GAP Error");
                    continue;
                }

                // These three are shared by the two sheets of one project through ref and start
                // empty again for the next project.
                List<string> existingKeys = new List<string>();
                bool hasBlink = false;
                bool hasA_Blink = false;
                foreach (string sheet in new[] { "Gap Inputs", "Gap Outputs" })
                {
                    DataTable dtTab = new DataTable("Tab Data");
                    dtTab.Columns.Add("Index", typeof(int));
                    // The sheet table has an int Index column followed by these 17 string columns.
                    foreach (string column in new[] { "GAP Block Name", "Description", "Model Variable", "Rules", "Comment", "K0", "K1", "K2", "A4", "A20", "C0", "C1", "C2", "Usage", "GAP Block Type", "Data Type", "WX" })
                    {
                        dtTab.Columns.Add(column, typeof(string));
                    }
                    int read;
                    // Gap Inputs reads tmp_itab.txt and Gap Outputs reads tmp_otab.txt. The reader
                    // is closed before the workbook is updated.
                    using (StreamReader sr = new StreamReader(tabs + (sheet == "Gap Inputs" ? "\\tmp_itab.txt" : "\\tmp_otab.txt")))
                    {
                        read = DynamicIo.GetTabData(sr, blocks, true, false, false, false, isGap3Table, ref dtTab);
                    }
                    // Short-circuit: a -1 from GetTabData skips UpdateExcelSheet. A -1 from either
                    // stops the remaining sheet, so a failure on Gap Inputs leaves Gap Outputs
                    // untouched, and the loop moves on to the next project.
                    if (read == -1 || GAP_GAP.UpdateExcelSheet(workbook, sheet, ref dtTab, ref existingKeys, ref hasBlink, ref hasA_Blink) == -1)
                        break;
                }
            }
        }
    }
}
