/*
 * Cross-checks the variables named in one or more control database spreadsheets against the XREFIN
 * and XREFOUT lists of an interface workbook, then writes a text report. Analyze finds the
 * interface file beside the first spreadsheet and loads both variable lists from it. Each
 * spreadsheet, numbered as NCE from 1 in list order, has its input and output sheets read into
 * DataTables and reduced to upper-cased variable names. Sheet names depend on a style flag.
 * Macro-style sheets are first renamed to the standard column names, so the list builders can
 * always read "Model Variable" and "Rules". Errors, notices and usage lines build up in lists and
 * are written to dynamicIoLog.txt in the project folder.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.IO;
using System.Data;
using Obtanix.XlsxReadWriteTools;
using System.Text;

namespace Keystone
{
    class AnalyzeDynamicIO
    {

        /// <summary>
        /// Asks DynamicIo for the interface file name belonging to a spreadsheet, which also sets
        /// the style flag. On failure it shows a message and returns false. On success the name is
        /// prefixed with the spreadsheet's own folder, so the builder ends up holding a full path
        /// and the interface file is expected to sit beside the spreadsheet.
        /// </summary>
        static bool GetInterfaceFileInfo(string spreadsheetFile, StringBuilder interfaceFileFullPath, ref bool isGapInputsStyle)
        {
            if (!DynamicIo.GetInterfaceFile(spreadsheetFile, interfaceFileFullPath, out isGapInputsStyle))
            {
                MessageBox.Show("Cannot find the interface file for the General Tab.");
                return false;
            }

            FileInfo fi = new FileInfo(spreadsheetFile);
            // When the spreadsheet path has no directory, the null-conditional gives null and the
            // prefix is only a backslash.
            interfaceFileFullPath.Insert(0, fi.Directory?.ToString() + @"\");

            return true;
        }

        /// <summary>
        /// Turns the input sheet rows into a list of distinct variable names, trimmed and
        /// upper-cased, from the "Model Variable" column. A cell may hold several names separated
        /// by commas, and each becomes its own entry. An empty table gives an empty list.
        /// </summary>
        static List<string> GetSpreadsheetInputsList(DataTable dt)
        {
            List<string> inputsList = new List<string>();

            foreach (DataRow dr in dt.Rows)
            {
                string modelVariable = dr["Model Variable"].ToString().Trim().ToUpper();
                string rules = dr["Rules"].ToString().Trim();

                // Numeric cells such as "42" or "1.5" parse as float and are skipped, so only
                // names remain.
                if (modelVariable == "" ||              // skip blank variables
                    rules.StartsWith("TB_") ||          // variables that start with "TB_" are external to the model
                    modelVariable.StartsWith("0") ||    // variables that start with "0" are external to the model
                    float.TryParse(modelVariable, out var _))  // floats are skipped
                {
                    continue;
                }

                string subString = modelVariable;

                // Handle comma separated lists in the <PROCESS_VAR> string
                int commaLocation;
                // Splits at each comma in turn: "A,B,C" gives A and leaves "B,C", then B and
                // leaves "C", then C with no comma left, which ends the loop. The pieces are not
                // trimmed, so "A, B" yields "A" and " B", and ",," yields an empty name.
                do
                {
                    commaLocation = subString.IndexOf(",");
                    string variableName;
                    if (commaLocation == -1)
                    {
                        variableName = subString;

                    }
                    else
                    {
                        variableName = subString.Substring(0, commaLocation);
                        subString = subString.Substring(commaLocation + 1);
                    }

                    if (!inputsList.Contains(variableName))
                    {
                        inputsList.Add(variableName);
                    }
                }
                while (commaLocation != -1);
            }

            return inputsList;
        }

        /// <summary>
        /// Builds the output variable list from the same two columns. Here the variable is
        /// upper-cased but not trimmed. The Rules tests are case-sensitive substring checks, so any
        /// rule whose text contains "OR", "AND" or "ADD" is skipped. Unlike inputs, a repeated
        /// variable is not silently merged: it is reported as an error for this NCE and kept once.
        /// </summary>
        static List<string> GetSpreadsheetOutputsList(DataTable dt, List<string> errorList, int nceNumber)
        {
            List<string> outputsList = new List<string>();

            foreach (DataRow dr in dt.Rows)
            {
                string modelVariable = dr["Model Variable"].ToString().ToUpper();
                string rules = dr["Rules"].ToString().Trim();

                if (modelVariable == "" ||              // skip blanks
                    rules == "NOTHING" ||               // skip "NOTHING"
                    rules.Contains("SET_LATCH") ||      // skip SET_LATCH
                    rules.Contains("RESET_LATCH") ||    // skip RESET_LATCH
                    rules.Contains("ADD") ||            // skip ADD
                    rules.Contains("OR") ||             // skip OR
                    rules.Contains("AND")               // skip AND
                   )
                {
                    continue;
                }

                if (outputsList.Contains(modelVariable))
                {
                    errorList.Add($@"Error: {modelVariable} is in NCE {nceNumber} outputs multiple times.");
                }
                else
                {
                    outputsList.Add(modelVariable);
                }
            }

            return outputsList;
        }

        /// <summary>
        /// Runs the whole check. It returns false only when the list is empty or an interface file
        /// cannot be found. Otherwise it returns true, including when the report cannot be written,
        /// and shows problems in message boxes.
        /// </summary>
        public static bool Analyze(string projectPath, List<string> spreadsheets) 
        {
            StringBuilder interfaceFilePath = new StringBuilder();

            FileInfo interfaceFile;

            List<string> xrefinList = new List<string>();
            List<string> xrefoutList = new List<string>();
            List<List<string>> spreadsheetInputsLists = new List<List<string>>();
            List<List<string>> spreadsheetOutputsLists = new List<List<string>>();

            List<string> errorList = new List<string>();
            List<string> noticeList = new List<string>();
            List<string> xrefinUsageStrings = new List<string>();
            List<string> xrefoutUsageStrings = new List<string>();

           

            // The report path is built with a backslash separator, so projectPath should not end
            // with one.
            string reportFile = projectPath + "\\dynamicIoLog.txt";

            if (spreadsheets.Count < 1)
            {
                return false; // no control database to analyze
            }

            bool isGapInputStyle = false;
            // The style flag found for the first spreadsheet is used to read every spreadsheet;
            // flags found for later ones go into a discarded variable.
            if (!GetInterfaceFileInfo(spreadsheets[0], interfaceFilePath, ref isGapInputStyle))
            {
                return false;
            }

            interfaceFile = new FileInfo(interfaceFilePath.ToString());
            
            
            // The XREFIN and XREFOUT lists come only from the first spreadsheet's interface file,
            // and every NCE is checked against them.
            GetXrefinXrefoutLists(interfaceFilePath.ToString(), xrefinList, xrefoutList);

            int nceNumber = 1;

            foreach (string spreadsheetFile in spreadsheets)
            {
                // For later spreadsheets the interface file is located again and compared
                // case-insensitively by folder and name. A mismatch is logged as an error, but
                // that spreadsheet is still processed against NCE 1's lists.
                if (nceNumber != 1)
                {
                    StringBuilder interfaceFilePath2 = new StringBuilder();

                    bool ignored = false;
                    if (!GetInterfaceFileInfo(spreadsheetFile, interfaceFilePath2, ref ignored))
                    {
                        return false;
                    }

                    FileInfo interfaceFile2 = new FileInfo(interfaceFilePath2.ToString());

                    if (interfaceFile2.DirectoryName.ToUpper() !=
                        interfaceFile.DirectoryName.ToUpper() ||
                        interfaceFile2.Name.ToUpper() !=
                        interfaceFile.Name.ToUpper())
                    {
                        errorList.Add($@"Error: NCE {nceNumber} is not using the same interface file as NCE 1");
                    }
                }

                // Build inputs list for this control database
                spreadsheetInputsLists.Add(GetSpreadsheetInputsList(GetInputSheetDatatable(spreadsheetFile, isGapInputStyle)));

                // Build Outputs list for this control database
                spreadsheetOutputsLists.Add(GetSpreadsheetOutputsList(GetOutputSheetDatatable(spreadsheetFile, isGapInputStyle), errorList, nceNumber));

                // Lists are appended in spreadsheet order, so list index i belongs to NCE i+1. The
                // loops below rebuild the NCE number by counting from 1 over the same lists.
                nceNumber += 1;
            }

            // Build usage strings based on info gathered from above code.
           
           

           
            foreach (string xrefinVar in xrefinList)
            {
                // Produces a line such as "VAR: 1, 3" naming every NCE whose inputs use this
                // XREFIN variable. Variables used by no NCE get no line. foundOne and first change
                // together, so either one would mark the first hit.
                StringBuilder usageString = new StringBuilder($@"{xrefinVar}:");
                int nce = 1;
                bool foundOne = false;
                bool first = true;

                foreach (List<string> inputsList in spreadsheetInputsLists)
                {
                    if (inputsList.Contains(xrefinVar))
                    {
                        if (first)
                        {
                            usageString.Append($@" {nce}");
                            first = false;
                            foundOne = true;
                        }
                        else
                        {
                            usageString.Append($@", {nce}");
                        }
                    }

                    nce += 1;
                }

                if (foundOne)
                {
                    xrefinUsageStrings.Add(usageString.ToString());
                }
            }

            foreach (string xrefoutVar in xrefoutList)
            {
                // An XREFOUT variable may be written by only one NCE, and nceUsingIt of 0 means
                // none yet, because NCE numbers start at 1. Example: a variable in NCE 2 and NCE 4
                // gives "VAR: 2, 4 (*** Error ***)" plus an error that NCE 4 clashes with NCE 2.
                StringBuilder usageString = new StringBuilder($@"{xrefoutVar}:");
                int nce = 1;
                int nceUsingIt = 0;
                bool foundOne = false;
                foreach (List<string> outputsList in spreadsheetOutputsLists)
                {
                    if (outputsList.Contains(xrefoutVar))
                    {
                        foundOne = true;
                        if (nceUsingIt == 0)
                        {
                            usageString.Append($@" {nce}");
                            nceUsingIt = nce;
                        }
                        else
                        {
                            usageString.Append($@", {nce} (*** Error ***)");
                            errorList.Add($@"Error: {xrefoutVar} for NCE {nce} already used by NCE {nceUsingIt}");
                        }
                    }

                    nce += 1;
                }

                if (foundOne)
                {
                    xrefoutUsageStrings.Add(usageString.ToString());
                }
            }

            // An input that is also an XREFOUT name only earns a notice, and this test comes
            // first, so it wins even if the name is in XREFIN too. Any other input missing from
            // XREFIN is an error.
            nceNumber = 1;
            foreach (List<string> sList in spreadsheetInputsLists)
            {
                foreach (string varName in sList)
                {
                    if (xrefoutList.Contains(varName))
                    {
                        noticeList.Add($"Notice: {varName} specified for NCE {nceNumber} is referencing an XREFOUT variable.");
                    }
                    else if (!xrefinList.Contains(varName))
                    {
                        errorList.Add($"Error: {varName} specified for NCE {nceNumber} does not exist in XREFIN");
                    }
                }

                nceNumber++;
            }

            // Every output must be an XREFOUT name; duplicates were already reported while the
            // list was built.
            nceNumber = 1;
            foreach (List<string> sList in spreadsheetOutputsLists)
            {
                foreach (string varName in sList)
                {
                    if (!xrefoutList.Contains(varName))
                    {
                        errorList.Add($"Error: {varName} specified for NCE {nceNumber} does not exist in XREFOUT");
                    }
                }

                nceNumber++;
            }

            // ********** Output files **************************************

            StreamWriter sw;
            // If the report cannot be opened, the exception text is shown and the method returns
            // true without writing anything or giving the final error message.
            try
            {
                sw = new StreamWriter(reportFile);
            }
            catch(Exception e)
            {
                MessageBox.Show(e.Message);
                return true;
            }

            // Report layout is all errors, then all notices, then a blank line with the XREFIN
            // usage section, then the XREFOUT usage section.
            foreach (string s in errorList)
            {
                sw.WriteLine(s);
            }

            foreach (string s in  noticeList)
            {
                sw.WriteLine(s);
            }

            sw.WriteLine("");
            sw.WriteLine("XREFIN usage:");
            foreach (string s in xrefinUsageStrings)
            {
                sw.WriteLine(s);
            }
            
            sw.WriteLine("");
            sw.WriteLine("XREFOUT usage:");
            foreach (string s in xrefoutUsageStrings)
            {
                sw.WriteLine(s);
            }

            sw.Flush();
            sw.Close();

            // Only errors trigger this message; a report with notices alone passes silently.
            if (errorList.Count > 0)
            {
                MessageBox.Show($@"Errors exist! Refer to ""{reportFile}"" for details.");
            }

            return true;
        }

        /// <summary>
        /// Get XREFIN and XREFOUT variables list from input file.
        /// </summary>
        /// <param name="interfaceFile">Input file that contains XREFIN and XREFOUT varirable names.</param>
        /// <param name="xrefinVars">Reference to string list of XREFIN variable names.</param>
        /// <param name="xrefoutVars">Reference to string list of XREFOUT variable names.</param>
        static void GetXrefinXrefoutLists(string interfaceFile, List<string> xrefinVars, List<string> xrefoutVars)
        {
            // Reads the XREFIN and then the XREFOUT sheet, taking column 0 of each row upper-cased
            // but not trimmed. If a read throws, the message is shown and the loop runs over
            // whatever the table holds, which may be nothing.
            DataTable dt = new DataTable();
            try
            {
                XlsxReadWrite.ReadExcel(interfaceFile, "XREFIN", false, dt);
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Spreadsheet Validation", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }

            foreach (DataRow dr in dt.Rows)
            {
                // The marker is compared after trimming and stops the list; rows after it are
                // ignored. Without the marker every row is taken, blank ones included.
                if (dr[0].ToString().Trim() == "END_OF_VARS")
                {
                    break;
                }

                xrefinVars.Add(dr[0].ToString().ToUpper());
            }

            // A fresh table is needed so the XREFOUT pass does not see the XREFIN rows.
            dt = new DataTable();
            try
            {
                XlsxReadWrite.ReadExcel(interfaceFile, "XREFOUT", false, dt);
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Spreadsheet Validation", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }

            foreach (DataRow dr in dt.Rows)
            {
                if (dr[0].ToString().Trim() == "END_OF_VARS")
                {
                    break;
                }

                xrefoutVars.Add(dr[0].ToString().ToUpper());
            }
        }

        /// <summary>
        /// Read input sheet into a datatable and make sure it's in "Standard Gap Style Control Database" format.
        /// Shows a message on Microsoft Excel error.
        /// </summary>
        /// <param name="spreadsheetFile">Input sheet to read from.</param>
        /// <param name="isGapInputsStyle">True if the spreadsheet is in "Standard Gap Style Control Database" format.</param>
        /// <returns>Datatable of input sheet in "Standard Gap Style Control Database" format.</returns>
        static DataTable GetInputSheetDatatable(string spreadsheetFile, bool isGapInputsStyle)
        {
            // In Gap style the "Gap Inputs" sheet already has the standard columns. Otherwise
            // "AIINN" is read and renamed in place. Any exception, including the one raised by the
            // renaming, is shown and the table is returned as it stands.
            DataTable dt = new DataTable();

            try
            {
                if (isGapInputsStyle)
                {
                    XlsxReadWrite.ReadExcel(spreadsheetFile, "Gap Inputs", true, dt);
                }
                else
                {
                    XlsxReadWrite.ReadExcel(spreadsheetFile, "AIINN", true, dt);
                    FormatMacroStyleDataTable(ref dt);
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Spreadsheet Validation", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }

            return dt;
        }

        /// <summary>
        /// Read output sheet into a datatable and make sure it's in "Standard Gap Style Control Database" format.
        /// Shows a message on Microsoft Excel error.
        /// </summary>
        /// <param name="spreadsheetFile">Output sheet to read from.</param>
        /// <param name="isGapInputsStyle">True if the spreadsheet is in "Standard Gap Style Control Database" format.</param>
        /// <returns>Datatable of output sheet in "Standard Gap Style Control Database" format.</returns>
        static DataTable GetOutputSheetDatatable(string spreadsheetFile, bool isGapInputsStyle)
        {
            // Same as the input reader, using "Gap Outputs" or "AIOUT". The result feeds
            // GetSpreadsheetOutputsList, which needs the "Model Variable" and "Rules" columns to
            // exist.
            DataTable dt = new DataTable();

            try
            {
                if (isGapInputsStyle)
                {
                    XlsxReadWrite.ReadExcel(spreadsheetFile, "Gap Outputs", true, dt);
                }
                else
                {
                    XlsxReadWrite.ReadExcel(spreadsheetFile, "AIOUT", true, dt);
                    FormatMacroStyleDataTable(ref dt);
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Spreadsheet Validation", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }

            return dt;
        }

        /// <summary>
        /// Format a datatable that was pulled from a "Macro Style Control Database" format to an "Standard Gap Style Control Database" format.
        /// *** Note - this assumes "Macros Off!" ***
        /// Throws exception if the "&lt;CONT_ID&gt;" header row is not found.
        /// </summary>
        /// <param name="dt">Datatable to format in place.</param>
        /// <returns>True when the datatable has been formatted.</returns>
        static bool FormatMacroStyleDataTable(ref DataTable dt)
        {
            // Drops every row above the header row, which is the first row whose first cell is
            // exactly "<CONT_ID>". It then renames each column after the tag in that row, removes
            // the header row and possibly one filler row after it. An empty table makes the first
            // Rows[0] access throw an index error before the custom exception can be raised.
            try
            {
                // Loop though each row until we find the one with "<CONT_ID>"...
                // delete any rows before that.
                while (dt.Rows[0][0].ToString() != "<CONT_ID>")
                {
                    dt.Rows.Remove(dt.Rows[0]);
                    // The count is checked after each removal. For example, rows "title", blank,
                    // "<CONT_ID>" lose two rows, but a sheet with no header row ends up empty and
                    // throws.
                    if (dt.Rows.Count < 1)
                    {
                        throw new Exception("<CONT_ID> name did not show up in the first column in this tab.");
                    }
                }

                // Loop thru the line containing the header names and change them to the GAP standard names.

                int headerCounter = 0;

                object[] headerList = dt.Rows[0].ItemArray;

                // headerCounter and i always move together, so the column renamed is the one at
                // the same position as the tag. Tags not listed keep the column's existing name.
                for (int i = 0; i < headerList.Length; headerCounter++, i++)
                {
                    switch (headerList[i].ToString())
                    {
                        case "<CONT_ID>":
                            dt.Columns[headerCounter].ColumnName = "Usage";
                            break;
                        case "<POINT_TYPE>":
                            dt.Columns[headerCounter].ColumnName = "GAP Block Type";
                            break;
                        case "<PROCESS_VAR>":
                            dt.Columns[headerCounter].ColumnName = "Model Variable";
                            break;
                        case "<CONTROL_VAR>":
                            dt.Columns[headerCounter].ColumnName = "WX";
                            break;
                        case "<BITS>":
                            dt.Columns[headerCounter].ColumnName = "SPARE_1";
                            break;
                        case "<CONTROL_BLOCK>":
                            dt.Columns[headerCounter].ColumnName = "GAP Block Name";
                            break;
                        case "<LOCATION>":
                            dt.Columns[headerCounter].ColumnName = "Data Type";
                            break;
                        case "<CONV_TYPE>":
                            dt.Columns[headerCounter].ColumnName = "Rules";
                            break;
                        case "<DESC>":
                            dt.Columns[headerCounter].ColumnName = "Description";
                            break;
                        case "<COMMENT>":
                            dt.Columns[headerCounter].ColumnName = "Comment";
                            break;
                        case "<K0>":
                            dt.Columns[headerCounter].ColumnName = "K0";
                            break;
                        case "<K1>":
                            dt.Columns[headerCounter].ColumnName = "K1";
                            break;
                        case "<K2>":
                            dt.Columns[headerCounter].ColumnName = "K2";
                            break;
                        case "<A4>":
                            dt.Columns[headerCounter].ColumnName = "A4";
                            break;
                        case "<A20>":
                            dt.Columns[headerCounter].ColumnName = "A20";
                            break;
                        case "<C0>":
                            dt.Columns[headerCounter].ColumnName = "C0";
                            break;
                        case "<C1>":
                            dt.Columns[headerCounter].ColumnName = "C1";
                            break;
                        case "<C2>":
                            dt.Columns[headerCounter].ColumnName = "C2";
                            break;
                    }
                }

                dt.Rows.Remove(dt.Rows[0]); // removes this: | <CONT_ID> | <POINT_TYPE> | <PROCESS_VAR> | <CONTROL_VAR> |
                                            // | <BITS> | <CONTROL_BLOCK> | <LOCATION> | <CONV_TYPE> |
                                            // <DESC> | <COMMENT> | < K0 > | < K1 > | < K2 > | < A4 > |
                                            // < A20 > | < C0 > | < C1 > | < C2 > | Row in the datatable


                // Removes the other crap lines that may be at the beginning.
                if (dt.Rows[0][1].ToString() == "" || dt.Rows[0][0].ToString() == "CONTROL START")
                {
                    // Only one such leading row is removed. Any further filler rows stay, and the
                    // list builders skip them only if their Model Variable is blank. If the header
                    // was the last row, the Rows[0] check before this throws.
                    dt.Rows.Remove(dt.Rows[0]);
                }
            }
            catch (Exception e)
            {
                throw e;
            }

            // Every path that gets here returns true. Failures reach the caller as exceptions, and
            // the sheet readers catch those and show them.
            return true;
        }


    }
}
