using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Text;
using System.Windows.Forms;

using Obtanix.XlsxReadWriteTools;
using OfficeOpenXml;

namespace Keystone
{
    class DynamicIo
    {
        /// <summary>
        /// This overload passes a throwaway dictionary for callers that do not need the block
        /// description map.
        /// </summary>
        public static void GoSpreadsheet(string DbName, string DbLocation, string existingSpreadsheet, string newSpreadsheetWithPath, bool useDesc, bool useUnits,
                                   bool useGroup, bool useUsage, bool successDialogDisplayed,
                                   bool mustMatchDescription, bool mustMatchBlockName, bool mustMatchCategory)
        {
            SortedDictionary<string, BlockBuilder.gapBlockDescription> gapNameDictionary = new SortedDictionary<string, BlockBuilder.gapBlockDescription>();
            GoSpreadsheet(DbName, DbLocation, existingSpreadsheet, newSpreadsheetWithPath, useDesc, useUnits, useGroup, useUsage, successDialogDisplayed, mustMatchDescription, mustMatchBlockName, mustMatchCategory, ref gapNameDictionary);
        }

        /// <summary>
        /// Splits str on delim into list. A delimiter inside double quotes does not end a field,
        /// and the quotes stay in the field text. For example, a,"b,c",d gives a, "b,c" and d, and
        /// a trailing delimiter ends with an empty field. The list is then padded with empty
        /// strings up to minimumSize. With 0, as in GetTabData, it is never padded.
        /// </summary>
        static void Find_Fields(string str, char delim, List<String> list, int minimumSize)
        {
            IEnumerator<char> en = str.GetEnumerator();
            StringBuilder sb = new StringBuilder();
            bool endedAtDelim = false;

            while (en.MoveNext())
            {
                sb.Length = 0;
                endedAtDelim = false;
                if (en.Current.Equals(delim))
                {
                    //Found adjacent commas
                    list.Add(sb.ToString());
                }
                else
                {
                    sb.Append(en.Current);
                }

                bool quoted = en.Current.Equals('"');

                //Get rest of field
                while (en.MoveNext())
                {
                    // A quote that starts a field opens a quoted run and the next quote closes it.
                    // Doubled quotes are simply an open and a close.
                    if (quoted)
                    {
                        quoted = !en.Current.Equals('"');
                    }
                    else if (en.Current.Equals(delim))
                    {
                        endedAtDelim = true;
                        break;
                    }
                    else if (sb.Length == 0)
                    {
                        // The field after an empty one starts here, not at the delimiter.
                        quoted = en.Current.Equals('"');
                    }

                    sb.Append(en.Current);
                }

                //Add field to the list.
                list.Add(sb.ToString());
            }

            if (endedAtDelim)
            {
                list.Add("");
            }

            int extra = minimumSize - list.Count;

            if (extra > 0)
            {
                for (int i = 0; i < extra; i++)
                {
                    list.Add("");
                }
            }
        } //end method Find_Fields()

        /// <summary>
        /// Fills a copy of the IO_Starter template with the rows from tmp_itab.txt and
        /// tmp_otab.txt, carrying rules, model variables and K/A/C constants over from an earlier
        /// workbook where keys match. Both earlier tabs are read, and the BLINK and A_BLINK flags
        /// set, before any row is written, so the flags seen by the inputs pass also reflect the
        /// earlier outputs tab. Each block read from the tab files goes into gapNameDictionary,
        /// keyed "Submodel.Block", with its description, units, group and usage.
        /// </summary>
        public static void GoSpreadsheet(string DbName, string DbLocation, string existingSpreadsheet, string newSpreadsheetFileWithPath, bool useDesc, bool useUnits,
                               bool useGroup, bool useUsage, bool successDialogDisplayed,
                               bool mustMatchDescription, bool mustMatchBlockName, bool mustMatchCategory,
                               ref SortedDictionary<string, BlockBuilder.gapBlockDescription> gapNameDictionary )
        {
            string missingDataFile;
            StreamWriter missingDataFileSW = null;
            StreamReader itab_sr = null;
            StreamReader otab_sr = null;

            bool hasBlink = false;
            bool hasA_Blink = false;

            bool isGap3;
            DataTable dbInfoTable = new DataTable();
            SpreadsheetTools.ConfigureGapDataTable(dbInfoTable);
            SpreadsheetTools.GetDataTable(DbName, dbInfoTable,  out isGap3);

            try
            {
                itab_sr = new StreamReader(DbLocation + @"\tmp_itab.txt");
                otab_sr = new StreamReader(DbLocation + @"\tmp_otab.txt");
                string source_dir = Environment.GetEnvironmentVariable("NetSim") + @"\Programfiles\bin";

                FileInfo newFile = new FileInfo(newSpreadsheetFileWithPath);
                string newFileName = newFile.Name;
                string dirName = newFile.Directory.FullName;
                // The user is asked before overwriting. File.Copy below then overwrites with no
                // further check.
                if (( newFile.Exists ) && ( MessageBox.Show("New spreadsheet file already exists. Would you like to overwrite it?",
                                                          "Overwriting Existing File", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                        == DialogResult.No ))
                {
                    return;
                }

                //Create Data Tabs (DataTable)...
                DataTable EXin = new DataTable();
                List<string> existingKeysIn = new List<string>();

                DataTable EXout = new DataTable();
                List<string> existingKeysOut = new List<string>();

                StringBuilder interfaceFile = new StringBuilder();

                //If an existing spreadsheet was selected, extract that data from the spreadsheet...
                if (existingSpreadsheet != "" && !GetExistingData(existingSpreadsheet, ref EXin, ref existingKeysIn, ref EXout, ref existingKeysOut, interfaceFile, mustMatchDescription, mustMatchBlockName, mustMatchCategory, ref hasBlink, ref hasA_Blink))
                {
                    return;
                }

                //Copy Template File...
                File.Copy(source_dir + @"\IO_Starter.xlsx", newSpreadsheetFileWithPath, true);

                DataTable dtTemp = new DataTable("Tab Data");

                dtTemp.Columns.Add(new DataColumn("Index", typeof(int)));
                dtTemp.Columns.Add(new DataColumn("GAP Block Name", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("Description", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("Model Variable", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("Rules", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("Comment", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("K0", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("K1", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("K2", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("A4", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("A20", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("C0", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("C1", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("C2", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("Usage", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("GAP Block Type", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("Data Type", typeof(string)));
                dtTemp.Columns.Add(new DataColumn("WX", typeof(string)));

                // The General tab is written only when an interface file name was found in the
                // earlier workbook.
                if( ( interfaceFile.ToString() != "" ) && ( UpdateGeneralSheet(newSpreadsheetFileWithPath, interfaceFile.ToString()) == -1 ) )
                {
                    return;
                }

                //Create report for any missing model variables and/or descriptions from existing spreadsheet...
                if (( existingKeysIn.Count > 0 ) || ( existingKeysOut.Count > 0 ))
                {
                    missingDataFile = dirName + @"\missingData.txt";
                    try
                    {
                        missingDataFileSW = new StreamWriter(missingDataFile);
                        missingDataFileSW.WriteLine("Spreadsheet lines that are missing model variables ");
                        missingDataFileSW.WriteLine("------------------------------------------");
                    }
                    catch( Exception missingFileExceptionCaught )
                    {
                        MessageBox.Show(missingFileExceptionCaught.Message);
                    }
                }

                //Get Input Tab data...
                int nLinesAdded = GetTabData(itab_sr, dbInfoTable, useDesc, useUnits, useGroup, useUsage, isGap3, ref dtTemp, gapNameDictionary);
                itab_sr.Close();
                if( nLinesAdded == -1 )
                {
                    return;
                }

                //Write Inputs to Spreadsheet...
                string sheetName = "Gap Inputs";
                if( UpdateExcelSheet(newSpreadsheetFileWithPath, sheetName, ref dtTemp, ref EXin, ref existingKeysIn, true,
                                    mustMatchDescription, mustMatchBlockName, mustMatchCategory,
                                    ref hasBlink, ref hasA_Blink, missingDataFileSW) == -1 )
                {
                    return;
                }

                //Clear tabs Data Table...
                dtTemp.Clear();

                //Get Ouput Tab data...
                int nLinesAdded2 = GetTabData(otab_sr, dbInfoTable, useDesc, useUnits, useGroup, useUsage, isGap3, ref dtTemp, gapNameDictionary);
                otab_sr.Close();
                if( nLinesAdded2 == -1 )
                {
                    return;
                }

                //Write Outputs to Spreadsheet...
                sheetName = "Gap Outputs";
                if( UpdateExcelSheet(newSpreadsheetFileWithPath, sheetName, ref dtTemp, ref EXout, ref existingKeysOut, false,
                                    mustMatchDescription, mustMatchBlockName, mustMatchCategory,
                                    ref hasBlink, ref hasA_Blink, missingDataFileSW) == -1 )
                {
                    return;
                }

                if( successDialogDisplayed )
                {
                    MessageBox.Show( $"{newFileName} successfully created!" );
                }
                return; //returns if all code is sucessfully run
            }
            catch (Exception generalExceptionCaught)
            {
                MessageBox.Show($"Couldn't create {newSpreadsheetFileWithPath}. Error:{generalExceptionCaught.Message}");
                return;
            }
            finally
            {
                // This closes the report on every path, including early returns and exceptions, so
                // its buffered lines are written out, and releases both tab files.
                itab_sr?.Close();
                otab_sr?.Close();
                if (missingDataFileSW != null)
                {
                    missingDataFileSW.Flush();
                    missingDataFileSW.Close();
                }
            }
        } //end method GoSpreadsheet()

        /// <summary>
        /// Appends one row per accepted line of sr to dtTabData. It returns -1 after showing an
        /// error and 0 otherwise, so the caller can only tell failure from success, not how many
        /// lines were added. When gapNameDictionary is given, each block's description is added
        /// to it under "Submodel.Block"; the first one seen for a block is kept.
        /// </summary>
        public static int GetTabData(StreamReader sr, DataTable dtDataBaseInfo,
                                     bool checkBoxDesc, bool checkBoxUnits, bool checkBoxGroup, bool checkBoxUsage, bool isGap3, ref DataTable dtTabData,
                                     SortedDictionary<string, BlockBuilder.gapBlockDescription> gapNameDictionary = null)
        {
            try
            {
                List<String> fieldsList = new List<String>();

                //Index all lines with all information
                int i = 0;

                while (sr.Peek() >= 0)
                {
                    string line = sr.ReadLine();

                    fieldsList.Clear();
                    Find_Fields(line, ',', fieldsList, 0);
                    // Lines with fewer than ten fields are skipped without error. Index counts
                    // only the accepted lines, so it can differ from the file line number.
                    if (fieldsList.Count >= 10)
                    {
                        i++;
                        // Field 5 is expected to be a quoted "Submodel.Block". For "\"S1.B2\"",
                        // dotPos is 3 and len is 7, so the submodel is Substring(1,2) = "S1" and
                        // the block is Substring(4,2) = "B2". The leading and trailing quotes are
                        // left out.
                        int dotPos = fieldsList[5].IndexOf(".");
                        int len = fieldsList[5].Length;

                        //Remove quotes from Submodel and Block.
                        string submodel = fieldsList[5].Substring(1, dotPos - 1);
                        string block = fieldsList[5].Substring(dotPos + 1, len - (dotPos + 2));

                        string baseBlockName = string.Format("{0}.{1}", submodel, block);

                        // The comment is whatever follows "Submodel.Block" inside field 8, without
                        // field 8's last character, which is its closing quote.
                        int commentStart = fieldsList[8].IndexOf(baseBlockName) + baseBlockName.Length;
                        string comment = fieldsList[8].Substring(commentStart, fieldsList[8].Length - commentStart - 1);

                        //  5"Submodel.Block_name" -7lower or upper rule -8block type -6data type -2Input Variable Name -everything else are can be comments -9always (*annotated) or (*annotated) if there is any text added.   -10 should be blank  
                        //        5.Name                                 7 _u                    8.All possible block types...     
                        //Assign line number
                        DataRow dataTableNewRow = dtTabData.NewRow();

                        BlockBuilder.gapBlockDescription thisDescriptionLine = new BlockBuilder.gapBlockDescription();

                        StringBuilder notesUnits = new StringBuilder();
                        StringBuilder notesGroup = new StringBuilder();
                        StringBuilder notesUsage = new StringBuilder();

                        //If DataBaseInfo was provided then the normal method of using it.
                        if( dtDataBaseInfo != null )
                        {
                            StringBuilder notesDesc = new StringBuilder();
                            SpreadsheetTools.Extract_Data( dtDataBaseInfo, submodel, block, notesDesc, notesUnits, notesGroup, notesUsage, isGap3 );
                            thisDescriptionLine.description = notesDesc.ToString();
                            thisDescriptionLine.group = notesGroup.ToString();
                            thisDescriptionLine.units = notesUnits.ToString();
                            thisDescriptionLine.usage = notesUsage.ToString();

                            if ((notesDesc.Length > 0) || ((notesUnits.Length > 0) && checkBoxUnits) )
                            {
                                StringBuilder descriptionUnits = new StringBuilder();

                                // This keeps field 8's first word without its opening quote.
                                // Substring(1, firstSpace) ends on the space that follows the word, so that
                                // space is kept too.
                                int firstSpace = fieldsList[8].IndexOf(" ");
                                string firstWord = fieldsList[8].Substring(1, firstSpace);
                                descriptionUnits.AppendFormat("{0} ", firstWord);

                                if ((checkBoxDesc) && (notesDesc.Length > 0))
                                {
                                    descriptionUnits.AppendFormat("-{0}", notesDesc);
                                }
                                if ((checkBoxUnits) && (notesUnits.Length > 0))
                                {
                                    descriptionUnits.AppendFormat("-{0}", notesUnits);
                                }
                                if ((checkBoxGroup) && (notesGroup.Length > 0))
                                {
                                    descriptionUnits.AppendFormat("-{0}", notesGroup);
                                }
                                if ((checkBoxUsage) && (notesUsage.Length > 0))
                                {
                                    descriptionUnits.AppendFormat("-{0}", notesUsage);
                                }
                                if (comment.Length > 0)
                                {
                                    descriptionUnits.Append(comment);
                                }
                                // The range starts at index 1 and runs to the end, so only the
                                // first character is never replaced.
                                descriptionUnits.Replace("°", "deg ", 1, (descriptionUnits.Length - 1));

                                descriptionUnits.Append(" ");
                                // Field 8 is replaced with the built description. Only the
                                // Description column is read from it after this point.
                                fieldsList.RemoveAt(8);
                                fieldsList.Insert(8, descriptionUnits.ToString());
                                dataTableNewRow["Description"] = descriptionUnits.ToString();
                            }
                            else
                            {
                                dataTableNewRow["Description"] = removeDoubleQuotes(fieldsList[8]);
                            }
                        }
                        else
                        {
                            //If problems arise, make sure that the database information is configured properly in the gap3_home.dat 
                            //file "Keystone_addon_setup" command. The "field1" command will need to line up with the ",d" setting in the 
                            //cl_setup.txt processing.
                            dataTableNewRow["Description"] = removeDoubleQuotes(fieldsList[8]);
                            thisDescriptionLine.group = notesGroup.ToString();
                            thisDescriptionLine.units = notesUnits.ToString();
                            thisDescriptionLine.usage = notesUsage.ToString();
                        }

                        dataTableNewRow["Index"] = i;
                        //5.Name "Submodel" and "Block_Name"	
                        dataTableNewRow["GAP Block Name"] = removeDoubleQuotes(fieldsList[5]);

                        dataTableNewRow["Usage"] = removeDoubleQuotes(notesUsage.ToString());

                        //7_u rules 
                        dataTableNewRow["Rules"] = removeDoubleQuotes(fieldsList[7]);

                        dataTableNewRow["GAP Block Type"] = removeDoubleQuotes(fieldsList[1]);

                        //6 data Type
                        dataTableNewRow["Data Type"] = removeDoubleQuotes(fieldsList[6]);

                        //2 Model variable name 
                        dataTableNewRow["Model Variable"] = removeDoubleQuotes(fieldsList[2]);

                        //3 WX
                        dataTableNewRow["WX"] = removeDoubleQuotes(fieldsList[3]);

                        dtTabData.Rows.Add(dataTableNewRow);

                        if (gapNameDictionary != null && !gapNameDictionary.ContainsKey(baseBlockName))
                        {
                            gapNameDictionary.Add(baseBlockName, thisDescriptionLine);
                        }

                    }
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(string.Format("Couldn't copy information from the selected database. Error:{0}", e.Message));
                return -1;
            }
            return 0;
        } //end method GetTabData()

        //This method attempts to open the interface file, and returns the FileName associated with the interface file.
        //It assumes correct names of the tabs and column header cells - look at settings in the "try" and "catch" statements below...
        public static bool GetInterfaceFile(string fileName, StringBuilder interfaceFile, out bool isGapInputsStyle)
        {
            using (DataTable dtTmpMessages = new DataTable())
            {
                var sheets = new List<string>();
                var dts = new List<DataTable>();
                var hasHeaders = new List<bool>();

                sheets.Add("General");
                dts.Add(dtTmpMessages);
                hasHeaders.Add(false);
                isGapInputsStyle = false;

                try
                {
                    XlsxReadWrite.ReadExcel(fileName, sheets, dts, hasHeaders);

                    interfaceFile.Append(dtTmpMessages.Rows[7][2].ToString());
                    isGapInputsStyle = true;
                    return true;
                }
                catch { }

                try
                {
                    sheets.Clear();

                    sheets.Add("General Data");
                    XlsxReadWrite.ReadExcel(fileName, sheets, dts, hasHeaders);

                    interfaceFile.Append(dtTmpMessages.Rows[4][2].ToString());
                    return true;
                }
                catch { }
            }
            return false;
        }

        //This method extracts the existing data set from the proper tabs.
        private static bool GetDataSetAndList(string fileName, string sheetName, ref DataTable dt, ref List<string> existingKeys,
                                              bool mustMatchDescription, bool mustMatchBlockName, bool mustMatchCategory,
                                              ref bool hasBlink, ref bool hasA_Blink)
        {
            try
            {
                XlsxReadWrite.ReadExcel(fileName, sheetName, true, dt);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Spreadsheet Validation", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }

            //Overhead Spreadsheet handling...
            if (sheetName == "AIINN" || sheetName == "AIOUT")
            {
                // Overhead tabs have rows above the header. Rows are dropped until "<CONT_ID>"
                // appears in the first column. If the tab empties first, it is rejected.
                while (dt.Rows[0][0].ToString() != "<CONT_ID>")
                {
                    dt.Rows.Remove(dt.Rows[0]);
                    if (dt.Rows.Count < 1)
                    {
                        throw new Exception(@"<CONT_ID> name did not show up in the first column in this tab.");
                    }
                }
                int headerCounter = 0;
                //Change the column names as needed
                object[] headerList = dt.Rows[0].ItemArray;
                // Columns are renamed to the Gap tab names by the header text in each position, so
                // the rest of this method and UpdateExcelSheet can use one set of column names.
                // Headers not listed here keep their original column names.
                for (int i = 0; i < headerList.Length; i++, headerCounter++)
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
                } //end for(int i = 0...)
                //Get Rid of the Header rows
                dt.Rows.Remove(dt.Rows[0]);

                // Check for a blank row - assuming key is the GAP MODEL VARIABLE
                if ((dt.Rows[0][1].ToString() == "") || ( dt.Rows[0][0].ToString() == "CONTROL START" ))
                {
                    dt.Rows.Remove(dt.Rows[0]);
                }
            } //end if (sheetName == "AIINN" || sheetName == "AIOUT")

            //Ready to start handling the large Keystone DataBase...
            foreach (DataRow dr in dt.Rows)
            {
                if (dr["Model Variable"].ToString() == "BLINK")
                {
                    hasBlink = true;
                }

                if (dr["Model Variable"].ToString() == "A_BLINK")
                {
                    hasA_Blink = true;
                }

                //Conversion settings based on known differences...
                if (dr["Rules"].ToString().Contains("MAX_K"))
                {
                    dr["Rules"] = dr["Rules"].ToString().Replace("MAX_K", "CEILING_K");
                }
                if (dr["Rules"].ToString().Contains("MAX_A"))
                {
                    dr["Rules"] = dr["Rules"].ToString().Replace("MAX_A", "CEILING_A");
                }
                if (dr["Rules"].ToString().Contains("MIN_K"))
                {
                    dr["Rules"] = dr["Rules"].ToString().Replace("MIN_K", "FLOOR_K");
                }
                if (dr["Rules"].ToString().Contains("MIN_A"))
                {
                    dr["Rules"] = dr["Rules"].ToString().Replace("MIN_A", "FLOOR_A");
                }

                //Create the key used to find a match after a new line is initially created...
                StringBuilder sbKey = new StringBuilder();
                // This key must be built exactly as in UpdateExcelSheet, or no new row will ever
                // find its match. The parts are joined with no separator, so "AI__" plus "S1" and
                // "AI__S" plus "1" give the same key.
                if (mustMatchDescription)
                {
                    //Descriptions were corrected in the databse and a one to one match is needed...
                    sbKey.Append(RemoveStartingNumber(dr["Description"].ToString().Trim()));
                }
                else
                {
                    //Usually the Data-Base did not change, so just check the variable type (AI_FLP) and the data type (A)...
                    sbKey.Append(GetBlockTypeInfo(dr));
                }
                if (mustMatchCategory || mustMatchBlockName)
                {
                    int dotIndex = dr["GAP Block Name"].ToString().IndexOf(".");
                    if (dotIndex == -1)
                    {
                        //This shouldn't happen... keep the keys aligned with the rows
                        existingKeys.Add(null);
                        continue;
                    }
                    if (mustMatchCategory)
                    {
                        //Get the category...
                        string strPart = dr["GAP Block Name"].ToString().Substring(0, dotIndex).Trim();
                        sbKey.Append(strPart);
                    }
                    if (mustMatchBlockName)
                    {
                        //Get the block name...
                        string strPart = dr["GAP Block Name"].ToString().Substring(dotIndex + 1).Trim();
                        sbKey.Append(strPart);
                    }
                }
                existingKeys.Add(sbKey.ToString());

            } //end foreach (DataRow dr in DtTemp.Rows)

            return true;
        } //end method("GetDataSetAndList")

        /// <summary>
        /// Empty or whitespace header cells keep their existing column names. The first row is
        /// always removed, so the table must have at least one row.
        /// </summary>
        public static void BuildHeadersFromFirstRowThenRemoveFirstRow(ref DataTable dt)
        {
            DataRow dr = dt.Rows[0];
            for( int colCnt = 0; colCnt < dt.Columns.Count; colCnt++ )
            {
                if( !string.IsNullOrWhiteSpace( dr[colCnt].ToString() ) )
                {
                    dt.Columns[colCnt].ColumnName = dr[colCnt].ToString().Trim();
                }
            }
            dt.Rows.RemoveAt(0);
        }

        //This method searches for the "General" Tab, where the names of the existing interface files are stored...
        //Attempts one Data-Set Inputs and also Outputs, and returns that respective 'ExistingData' Data Table
        private static bool GetExistingData(string fileName, ref DataTable dtIn, ref List<string> existingKeysIn, ref DataTable dtOut, ref List<string> existingKeysOut, StringBuilder interfaceFile,
                                            bool mustMatchDescription, bool mustMatchBlockName, bool mustMatchCategory,
                                            ref bool hasBlink, ref bool hasA_Blink)
        {
            if (!GetInterfaceFile(fileName, interfaceFile, out bool isGapInputsStyle))
            {
                MessageBox.Show("Cannot find the interface file for the General Tab.");
                return false;
            }

            string tabName = "Gap Inputs";
            try
            {
                // The Gap layout has "Gap Inputs" and "Gap Outputs" tabs, while the other layout
                // uses "AIINN" and "AIOUT". The inputs tab is read first, and if it fails the
                // outputs tab is not read.
                if( isGapInputsStyle)
                {
                    tabName = "Gap Inputs";
                    if (!GetDataSetAndList(fileName, tabName, ref dtIn, ref existingKeysIn,
                                                            mustMatchDescription, mustMatchBlockName, mustMatchCategory,
                                                            ref hasBlink, ref hasA_Blink))
                    {
                        return false;
                    }
                    //Now attempt an Outputs Data-Set...
                    tabName = "Gap Outputs";
                    return GetDataSetAndList(fileName, tabName, ref dtOut, ref existingKeysOut,
                                            mustMatchDescription, mustMatchBlockName, mustMatchCategory,
                                            ref hasBlink, ref hasA_Blink);
                }

                tabName = "AIINN";
                if (!GetDataSetAndList(fileName, tabName, ref dtIn, ref existingKeysIn,
                        mustMatchDescription, mustMatchBlockName, mustMatchCategory,
                        ref hasBlink, ref hasA_Blink))
                {
                    return false;
                }
                //Now attempt an Overhead Outputs Data-Set...
                tabName = "AIOUT";
                return GetDataSetAndList(fileName, tabName, ref dtOut, ref existingKeysOut,
                                        mustMatchDescription, mustMatchBlockName,mustMatchCategory,
                                        ref hasBlink, ref hasA_Blink);
            }
            catch (Exception ex)
            {
                MessageBox.Show(string.Format("Couldn't read {0} tab from {1}. Error:{2}", tabName, fileName, ex.Message));
                return false;
            }
        } //end method(GetExistingData)

        /// <summary>
        /// Strips a leading "number-" prefix so renumbered descriptions still match. "3-Pump speed"
        /// becomes "Pump speed". If the text starts with a digit but has no dash, it is only
        /// trimmed. Strings shorter than two characters are returned as they are, without trimming.
        /// </summary>
        public static string RemoveStartingNumber(string str)
        {
            if (str.Length < 2)
            {
                return str;
            }

            int result = 0;
            // Only the first character is tested, so "12-x" qualifies through its "1". The cut is
            // made at the first dash wherever it falls.
            if (Int32.TryParse(str.Substring(0, 1), out result))
            {
                int posOfDash = str.IndexOf('-');
                if (posOfDash == -1)
                {
                    //We don't exctly know how this string is formatted.
                    return str.Trim();
                }
                return str.Substring(posOfDash + 1).Trim();
            }
            else
            {
                return str.Trim();
            }
        }

        //This method writes the interface file on the General Tab...
        public static int UpdateGeneralSheet(string spreadsheetFileWithPath, string interfaceFileWithRelativePath)
        {
            if (spreadsheetFileWithPath == null) throw new ArgumentNullException(nameof(spreadsheetFileWithPath));
            string tabName = "General";

            if (!spreadsheetFileWithPath.Trim().EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase))
            {
                MessageBox.Show("Only xlsx files supported", "Spreadsheet Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return -1;
            }

            using (ExcelPackage pck = new ExcelPackage())
            {
                ExcelWorksheet ws = null;

                try
                {
                    //Open the Excel file and load it to the Package
                    using (var stream = File.OpenRead(spreadsheetFileWithPath))
                    {
                        pck.Load(stream);
                    }

                    //Get worksheet
                    try
                    {
                        ws = pck.Workbook.Worksheets[tabName];
                    }
                    catch (Exception)
                    {
                        ws = pck.Workbook.Worksheets[tabName];
                    }
                    if (ws == null) throw new Exception("Couldn't open the " + tabName + " tab of " + spreadsheetFileWithPath + ".");

                    //Write the file names...
                    ws.Cells["C8"].Value = interfaceFileWithRelativePath;

                    //Save your file
                    byte[] excelContents = pck.GetAsByteArray();
                    File.WriteAllBytes(spreadsheetFileWithPath, excelContents);
                }
                catch (Exception ex)
                {
                    MessageBox.Show("Couldn't write the interface file location in the General tab of " + spreadsheetFileWithPath + ". " + ex.Message, "SpreadsheetTools Error",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return -1;
                }
            }
            return 0;
        } // end method(UpdateGeneralSheet)

        //Function to map the DataBase file entries to the Model Variables in the BlockBuilder...
        public static string GetBlockTypeInfo(DataRow dr)
        {
            string newStr;
            string strTypeToUpper = dr["GAP Block Type"].ToString().Trim().ToUpper();

            if (strTypeToUpper.Equals("LN_BIN") || strTypeToUpper.Equals("BI")
                                                || strTypeToUpper.Equals("BI_ATL")
                                                || strTypeToUpper.Equals("BI_L")
                                                  || strTypeToUpper.Equals("BIO_BI"))
            {
                //LN_BIN
                newStr = "BIN";
            }
            else if (strTypeToUpper.Equals("BO_ATL") || strTypeToUpper.Equals("REL_L")
                                                     || strTypeToUpper.Equals("BO")
                                                      || strTypeToUpper.Equals("BIO_BO")
                                                     || strTypeToUpper.Equals("LN_BOUT"))
            {
                //BO_L
                newStr = "BOUT";
            }
            else if (strTypeToUpper.Equals("AI_420_ATL") || strTypeToUpper.Equals("AI_420_L")
                                                || strTypeToUpper.Equals("VI_0_10") || strTypeToUpper.Equals("VI_0_5")
                                                || strTypeToUpper.Equals("AI_420")
                                                || strTypeToUpper.Equals("AI_420_HD")
                                                || strTypeToUpper.Equals("LN_AI") || strTypeToUpper.Equals("AI_COMBO"))
            {
                newStr = "AI__";
            }
            else if (strTypeToUpper.Equals("AO_420_ATL") || strTypeToUpper.Equals("AO_420_L")
                                                || strTypeToUpper.Equals("AO_0_1") || strTypeToUpper.Equals("AO_4_20")
                                                || strTypeToUpper.Equals("VO_0_10") || strTypeToUpper.Equals("VO_0_5") || strTypeToUpper.Equals("VO_16_BIT")
                                                || strTypeToUpper.Equals("LN_AO_420")
                                                || strTypeToUpper.Equals("AO_COMBO"))
            {
                newStr = "AO__";
            }
            else if (strTypeToUpper.Equals("AI_MPU_ENG") || strTypeToUpper.Equals("TSS_ATL")
                                                || strTypeToUpper.Equals("SS_COMBO")
                                                      || strTypeToUpper.Equals("AI_MPU"))
            {
                newStr = "AI__SS";
            }
            else if (strTypeToUpper.Equals("AI_MPU_ENG_DERIV") || strTypeToUpper.Equals("TSS_ATL_DERIV")
                                                    || strTypeToUpper.Equals("AI_MPU_DERIV"))
            {
                newStr = "AI__SS_DERIV";
            }
            else if (strTypeToUpper.Equals("AI_RTD_ATL") || strTypeToUpper.Equals("AI_RTD_L") || strTypeToUpper.Equals("AI_RTD")
                                                || strTypeToUpper.Equals("AI_RTD_HD")
                                                || strTypeToUpper.Equals("LN_RTD")
                                                || strTypeToUpper.Equals("AI_TC_ATL") || strTypeToUpper.Equals("AI_TC_L") || strTypeToUpper.Equals("AI_TC")
                                                || strTypeToUpper.Equals("AI_TC_HD")
                                                || strTypeToUpper.Equals("LN_TC"))
            {
                newStr = "AI__TEMP";
            }
            else if (strTypeToUpper.Equals("AI_RTD_ATL_UNITS") || strTypeToUpper.Equals("AI_RTD_L_UNITS") || strTypeToUpper.Equals("AI_RTD_UNITS")
                                                || strTypeToUpper.Equals("AI_RTD_HD_UNITS")
                                                || strTypeToUpper.Equals("LN_RTD_UNITS")
                                                || strTypeToUpper.Equals("AI_TC_ATL_UNITS") || strTypeToUpper.Equals("AI_TC_L_UNITS") || strTypeToUpper.Equals("AI_TC_UNITS")
                                                || strTypeToUpper.Equals("AI_TC_HD_UNITS")
                                                || strTypeToUpper.Equals("LN_TC_UNITS"))
            {
                newStr = "AI__TEMP_UNITS";
            }
            else
            {
                newStr = strTypeToUpper;
            }
            return newStr;
        } //end method GetBlockTypeInfo()

        //This method passes the interface files data to the spreadsheet using the proper tab specified in 'sheetName'. The also
        //takes an array of Data Sets to work with variables specific to the interface files data...
        private static int UpdateExcelSheet(string spreadsheetFileWithPath, string sheetName, ref DataTable dtTabInfo, ref DataTable dtExisting, ref List<string> existingKeys, bool isInputs,
                                            bool mustMatchDescription, bool mustMatchBlockName, bool mustMatchCategory,
                                            ref bool hasBlink, ref bool hasA_Blink,
                                            StreamWriter missingDataFileSW)
        {
            if( missingDataFileSW != null )
            {
                missingDataFileSW.WriteLine("");
                missingDataFileSW.WriteLine(sheetName);
                missingDataFileSW.WriteLine("------------------");
            }
            
            if (dtTabInfo == null) throw new ArgumentNullException(nameof(dtTabInfo));
            if (dtExisting == null) throw new ArgumentNullException(nameof(dtExisting));

            using (DataTable dtFinal = dtTabInfo.Clone())
            {
                // With no earlier keys, the only change made is to blank DELTA12 rows. Inputs get
                // BLINK and outputs get NOTHING.
                bool hasKeys = existingKeys.Count > 0;
                int cnt = 1;
                foreach (DataRow dr in dtTabInfo.Rows)
                {
                    bool hasModelVariable = (dr["Model Variable"].ToString() != "");
                    if (hasKeys)
                    {
                        //There was an Existing Data-Set!
                        //Create the same key used when the existing Data-Set was created
                        StringBuilder sbKey = new StringBuilder();
                        // This mirrors the key built in GetDataSetAndList. Any change to one must
                        // be made to the other.
                        if (mustMatchDescription)
                        {
                            //Descriptions were corrected in the databse and a one to one match is needed...
                            sbKey.Append(RemoveStartingNumber(dr["Description"].ToString().Trim()));
                        }
                        else
                        {
                            //Usually the Data-Base did not change, so just check the variable type (AI_FLP) and the data type (A)...
                            sbKey.Append(GetBlockTypeInfo(dr));
                        }
                        if (mustMatchCategory || mustMatchBlockName)
                        {
                            int dotIndex = dr["GAP Block Name"].ToString().IndexOf(".");
                            if (dotIndex == -1)
                            {
                                //This shouldn't happen...
                                continue;
                            }
                            if (mustMatchCategory)
                            {
                                //Get the category...
                                string strPart = dr["GAP Block Name"].ToString().Substring(0, dotIndex).Trim();
                                sbKey.Append(strPart);
                            }
                            if (mustMatchBlockName)
                            {
                            //Get the block name...
                            string strPart = dr["GAP Block Name"].ToString().Substring(dotIndex + 1).Trim();
                                sbKey.Append(strPart);
                            }

                        }
                        // The position found here is used directly as a row index into dtExisting,
                        // so this only works while existingKeys holds exactly one entry per
                        // existing row, in row order. With duplicate keys the first existing row
                        // wins.
                        int posInExisting = existingKeys.IndexOf(sbKey.ToString());
                        //Look for the key word that means don't find a match, this is always a blink bit and handled in the "else" statement below...
                        if (dr["Usage"].ToString().ToUpper().Contains("DELTA12") || dr["Usage"].ToString().ToUpper().Contains("DELTA 12"))
                        {
                            if (!hasModelVariable)
                            {
                                //We know that this is usually a blink bit...
                                if (isInputs)
                                {
                                // On inputs, a data type containing "A" takes A_BLINK when the
                                // earlier workbook used A_BLINK anywhere. Other inputs take BLINK
                                // when BLINK was used. Otherwise only the rule is set to BLINK and
                                // the model variable stays blank.
                                if (dr["Data Type"].ToString().Contains(@"A"))
                                {
                                    if (hasA_Blink)
                                    {
                                        dr["Model Variable"] = "A_BLINK";
                                        dr["Rules"] = "AI_DEFAULT";
                                    }
                                    else
                                    {
                                        dr["Rules"] = "BLINK";
                                    }
                                }
                                    else if (hasBlink)
                                    {
                                        dr["Model Variable"] = "BLINK";
                                        dr["Rules"] = "AI_DEFAULT";
                                    }
                                    else
                                    {
                                        dr["Rules"] = "BLINK";
                                    }
                                }
                                else
                                {
                                    //Model Variable don't match and Delta12 in Outputs - can't handle this...
                                    dr["Rules"] = "NOTHING";
                                }
                            }
                        }
                        else if (posInExisting != -1)
                        {
                            //There is a match!
                            dr["Rules"] = dtExisting.Rows[posInExisting]["Rules"];
                            dr["Model Variable"] = dtExisting.Rows[posInExisting]["Model Variable"];
                            try
                            {
                                // Older workbooks may have no Comment column. In that case the
                                // indexer throws, and the comment is set to empty instead.
                                dr["Comment"] = dtExisting.Rows[posInExisting]["Comment"];
                            }
                            catch
                            {
                                //Possible for Comment not to exist...
                                dr["Comment"] = "";
                            }
                            dr["K0"] = dtExisting.Rows[posInExisting]["K0"];
                            dr["K1"] = dtExisting.Rows[posInExisting]["K1"];
                            dr["K2"] = dtExisting.Rows[posInExisting]["K2"];
                            dr["A4"] = dtExisting.Rows[posInExisting]["A4"];
                            dr["A20"] = dtExisting.Rows[posInExisting]["A20"];
                            dr["C0"] = dtExisting.Rows[posInExisting]["C0"];
                            dr["C1"] = dtExisting.Rows[posInExisting]["C1"];
                            dr["C2"] = dtExisting.Rows[posInExisting]["C2"];
                        }
                        else
                        {
                            // Only rows with no model variable of their own are reported. A row
                            // that already has one is not listed, even when it has no match.
                            if( ( ! hasModelVariable ) && ( missingDataFileSW != null ) )
                            {
                                //Could not find a match - report this line...
                                missingDataFileSW.WriteLine("Line {0}", cnt + 1);
                            }
                        }
                    }
                    else
                    {
                        //No Existing Data-Set...
                        //Look for the key word that means don't find a match, this is always a blink bit...
                        if (dr["Usage"].ToString().ToUpper().Contains("DELTA12") || dr["Usage"].ToString().ToUpper().Contains("DELTA 12"))
                        {
                            //We know that this is a blink bit...
                            if (!hasModelVariable)
                            {
                                if (isInputs)
                                {
                                    dr["Rules"] = "BLINK";
                                }
                                else
                                {
                                    dr["Rules"] = "NOTHING";
                                }
                            }
                        }
                    }

                    //Copy the single line to the Final Data Table...
                    var row = dtFinal.NewRow();
                    // The item array is cloned, so the written row does not share its array with
                    // dtTabInfo, which the caller clears before the outputs pass.
                    row.ItemArray = dr.ItemArray.Clone() as object[];
                    dtFinal.Rows.Add(row);

                    //Next line...
                    cnt += 1;
                }

                //Write this tabs completely configured Data Table to the tab...
                try
                {
                    BlockBuilder.WriteExcelTab(spreadsheetFileWithPath, sheetName, dtFinal);
                }
                catch (Exception exception)
                {
                    MessageBox.Show(exception.Message, "Spreadsheet Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return -1;
                }
            } //end "using( DataTable dtFinal = dtTabInfo.Clone() )"

            return 0;
        } //end method UpdateExcelSheet()

        /// <summary>
        /// Removes one pair of surrounding quotes, only when the string both starts and ends with
        /// one. "\"ab\"" becomes "ab", while "\"ab" and a lone "\"" are returned as they are.
        /// </summary>
        private static string removeDoubleQuotes(string str)
        {
            if (str.Length > 1)
            {
                if (str[0] == '"')
                {
                    string str1_withoutFirst = str.Remove(0, 1);
                    if (str1_withoutFirst[str1_withoutFirst.Length - 1] == '"')
                    {
                        return str.Substring(1, str.Length - 2);
                    }
                }
            }
            return str;
        }
    }
} //end namespace
