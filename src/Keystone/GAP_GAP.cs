/*
 * Builds an export copy of a table of I/O rows and writes it to a named Excel sheet. Rows whose
 * Usage mentions DELTA12 and which have no Model Variable get blink values written into the
 * caller's own table before being copied. The return is 0 on success, or -1 after a write failure
 * has been shown to the user in a message box.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace Keystone
{
    class GAP_GAP
    {
        #region UpdateExcelSheet
        /// <summary>
        /// The rows of dtTabInfo are changed in place, so the caller sees the new Rules and Model
        /// Variable values. When existingKeys is empty, a matching row only gets Rules = "BLINK",
        /// whatever the two flags say.
        /// </summary>
        public static int UpdateExcelSheet(String spreadsheetFileWithPath, String sheetName, ref DataTable dtTabInfo, ref List<String> existingKeys, ref Boolean hasBlink, ref Boolean hasA_Blink)
        {
            if (dtTabInfo == null)
                throw new ArgumentNullException("dtTabInfo");

            if (existingKeys == null)
                throw new ArgumentNullException("existingKeys");

            // Clone copies only the columns, not the rows, so the export table starts empty with
            // the same schema.
            using (DataTable exportDataTab = dtTabInfo.Clone())
            {
                Boolean hasKeys = existingKeys.Count > 0;

                foreach (DataRow dataRow in dtTabInfo.Rows)
                {
                    System.Text.StringBuilder strBldr = new System.Text.StringBuilder();

                    // Rows that already have a Model Variable are never changed, even if their
                    // Usage mentions DELTA12.
                    Boolean hasMdlVar = (dataRow["Model Variable"].ToString() != "");
                    if (hasKeys)
                    {
                        // Check to see if this input needs to have the Blink rule applied to it. These will have a "DELTA12" in the usage
                        strBldr.Append(DynamicIo.GetBlockTypeInfo(dataRow));
                        int index = existingKeys.IndexOf(strBldr.ToString());

                        // Usage is upper-cased first, so "delta 12" or "Delta12" also match.
                        bool foundDELTA12 =
                            dataRow["Usage"].ToString().ToUpper().Contains("DELTA12") ||
                            dataRow["Usage"].ToString().ToUpper().Contains("DELTA 12");

                        if (foundDELTA12 && (!hasMdlVar))
                        {
                            // This test is case-sensitive. For example, Data Type "AI" with
                            // hasA_Blink true gives Model Variable "A_BLINK" and Rules
                            // "AI_DEFAULT". With the flag false, only Rules becomes "BLINK".
                            if (dataRow["Data Type"].ToString().Contains("A"))
                            {
                                if (hasA_Blink)
                                {
                                    dataRow["Model Variable"] = "A_BLINK";
                                    dataRow["Rules"] = "AI_DEFAULT";
                                }
                                else
                                    dataRow["Rules"] = "BLINK";
                            }
                            else
                            {
                                if (hasBlink)
                                {
                                    dataRow["Model Variable"] = "BLINK";
                                    dataRow["Rules"] = "AI_DEFAULT";
                                }
                                else
                                     dataRow["Rules"] = "BLINK";
                            }
                        }
                    }
                    else if ((dataRow["Usage"].ToString().ToUpper().Contains("DELTA12") ||
                              dataRow["Usage"].ToString().ToUpper().Contains("DELTA 12")) 
                              && (!hasMdlVar))
                    {
                        dataRow["Rules"] = "BLINK";
                    }

                    // Add the entry
                    DataRow exportRow = exportDataTab.NewRow();
                    // The cloned value array gives the export row the updated values, taken after
                    // the blink rules above have been applied.
                    exportRow.ItemArray = dataRow.ItemArray.Clone() as object[];
                    exportDataTab.Rows.Add(exportRow); // Load data ...
                }

                try { BlockBuilder.WriteExcelTab(spreadsheetFileWithPath, sheetName, exportDataTab); }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message, "Spreadsheet Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return -1;
                }
            }
            return 0;
        }
        #endregion UpdateExcelSheet
    }
}
