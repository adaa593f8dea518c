using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Text;
using System.Windows.Forms;

namespace Keystone
{
    public partial class FormKeystone : Form
    {
        public FormKeystone()
        {
            InitializeComponent();
        }

        /// <summary>
        /// -wgcio: checks every tabs folder first, then builds the control and XGAP wgc_io
        /// sources for all of them, in the order given, against the XREF workbook symbolloc.
        /// </summary>
        public void cmdLineProcessor(List<string> fileList, List<string> dbFiles, string symbolloc)
        {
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
            for (int i = 0; i < fileList.Count; i++)
            {
                string project = fileList[i];
                string tabs = project.Substring(0, Math.Max(project.LastIndexOf('\\'), 0)) + "\\tabs";
                StringBuilder basePath = new StringBuilder();
                StringBuilder controlPath = new StringBuilder();
                StringBuilder controlName = new StringBuilder();
                if (SpreadsheetTools.ValidateTabLocation(tabs) != 0 ||
                    !XGAPBuilder.GetBasePathAndControlNameFromTabLocation(tabs, ref basePath, ref controlPath, ref controlName))
                {
                    MessageBox.Show(string.Format("{0} needs readable tmp_itab.txt and tmp_otab.txt files", tabs), "GAP to GAP Error");
                    continue;
                }

                DataTable blocks = new DataTable();
                SpreadsheetTools.ConfigureGapDataTable(blocks);
                bool isGap3Table;
                SpreadsheetTools.GetDataTable(project, blocks, out isGap3Table);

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
                string xgapCntrl = string.Format("{0}\\{1}_XGAP\\cntrl", basePath, controlName);
                Directory.CreateDirectory(xgapCntrl);
                new Database().WriteProjectToDatabase(xgapCntrl + "\\model.mdb");

                string template = templateList[i] != "" ? templateList[i] : Environment.GetEnvironmentVariable("NetSim") + @"\Programfiles\bin\IO_Starter.xlsx";
                string workbook = string.Format("{0}\\{1}_DynamicIO.xlsx", controlPath, controlName);
                try
                {
                    File.Copy(template, workbook, true);
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message, "GAP to GAP Error");
                    continue;
                }

                List<string> existingKeys = new List<string>();
                bool hasBlink = false;
                bool hasA_Blink = false;
                foreach (string sheet in new[] { "Gap Inputs", "Gap Outputs" })
                {
                    DataTable dtTab = new DataTable("Tab Data");
                    dtTab.Columns.Add("Index", typeof(int));
                    foreach (string column in new[] { "GAP Block Name", "Description", "Model Variable", "Rules", "Comment", "K0", "K1", "K2", "A4", "A20", "C0", "C1", "C2", "Usage", "GAP Block Type", "Data Type", "WX" })
                    {
                        dtTab.Columns.Add(column, typeof(string));
                    }
                    int read;
                    using (StreamReader sr = new StreamReader(tabs + (sheet == "Gap Inputs" ? "\\tmp_itab.txt" : "\\tmp_otab.txt")))
                    {
                        read = DynamicIo.GetTabData(sr, blocks, true, false, false, false, isGap3Table, ref dtTab);
                    }
                    if (read == -1 || GAP_GAP.UpdateExcelSheet(workbook, sheet, ref dtTab, ref existingKeys, ref hasBlink, ref hasA_Blink) == -1)
                        break;
                }
            }
        }
    }
}
