/*
 * Builds two sets of generated wgc_io code and their DLLs for each tabs folder given. One set is
 * for the control, in a wgc_io folder beside the tabs folder; the other is in a <control>_XGAP
 * folder beside the control folder. BuildXGAPProject drives the run: GetInterfaceData reads the
 * XREFIN and XREFOUT sheets of a workbook, CreateTabsWithExtraData checks each folder's
 * tmp_itab.txt and tmp_otab.txt, and GetChannelInfoFromTabs turns those files into channelInfo
 * lists. MakeListItemsUnique and SortXGapChannelInfo then prepare the XGAP list before
 * XGapWgcioBuilder writes and builds the code. Per-folder data is kept in parallel lists indexed
 * by the folder's position in tabLocations, and a failure shows a message box and ends the build
 * early.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Data;
using System.IO;
using System.Windows.Forms;
using Obtanix.XlsxReadWriteTools;

namespace Keystone
{
    class XGAPBuilder
    {

        /// <summary>
        /// Checks that each folder holds both tmp_itab.txt and tmp_otab.txt, and adds one
        /// description dictionary per folder in tabLocations order, so entry i matches folder i.
        /// The first folder missing either file stops the check with false; the list then holds
        /// entries only for the folders before it.
        /// </summary>
        private static bool CreateTabsWithExtraData(List<String> tabLocations, ref List<SortedDictionary<string, BlockBuilder.gapBlockDescription>> gapDescriptionDictionaryList)
        {
            foreach (String location in tabLocations)
            {
                SortedDictionary<string, BlockBuilder.gapBlockDescription> descriptionDictionary = new SortedDictionary<string, BlockBuilder.gapBlockDescription>();
                StringBuilder itabLocation = new StringBuilder(String.Format("{0}\\tmp_itab.txt", location));
                StringBuilder otabLocation = new StringBuilder(String.Format("{0}\\tmp_otab.txt", location));
                if (!File.Exists(itabLocation.ToString()) || !File.Exists(otabLocation.ToString()))
                {
                    MessageBox.Show(String.Format("Oops. Tmp_itab.txt or tmp_otab.txt does not exist in {0}", location));
                    return false;
                }

                gapDescriptionDictionaryList.Add(descriptionDictionary);
            }
            return true;
        }


        /// <summary>
        /// One channel handed to the code writer: its block name, description, direction, whether
        /// it is analog, whether it uses a tieback, and the model variable from the tabs file,
        /// which is empty for workbook channels. For workbook channels xrefIndex is the row
        /// position in the XREFIN or XREFOUT list; for tabs channels it is the running output
        /// offset.
        /// </summary>
        public class channelInfo
        {
            public int xrefIndex;
            public string cat_block;
            public BlockBuilder.gapBlockDescription description;
            public bool isAnalog;
            public bool isInput;
            public bool useTieback;
            public string mdlVar;
        }

        /// <summary>
        /// Splits a tabs folder path into its parent folder (controlPath), that folder's name
        /// (controlName) and the folder above it (basePath). For C:\proj\ctrl1\tabs it gives
        /// controlPath C:\proj\ctrl1, controlName ctrl1 and basePath C:\proj. It returns false when
        /// either backslash is missing or sits at position 0, as for tabs or \tabs. The ref
        /// builders are replaced with new ones rather than appended to.
        /// </summary>
        public static bool GetBasePathAndControlNameFromTabLocation(String fullpath, ref StringBuilder basePath, ref StringBuilder controlPath, ref StringBuilder controlName)
        {
            int index = fullpath.LastIndexOf('\\');
            if (index > 0)
            {
                controlPath = new StringBuilder(fullpath.Substring(0, index));
                int innerIndex = controlPath.ToString().LastIndexOf('\\');
                if (innerIndex > 0)
                {
                    controlName = new StringBuilder(fullpath.Substring(innerIndex + 1, index - innerIndex - 1));
                    basePath = new StringBuilder(fullpath.Substring(0, innerIndex));
                }
                else
                    return false;
            }
            else
                return false;
            return true;
        }

        /// <summary>
        /// Runs the whole build for the given tabs folders against one workbook. Each stage
        /// finishes for all folders before the next starts: read the workbook, check the tabs
        /// files, derive the folder paths, clear the folders, collect channels, sort, then write
        /// and build. Nothing is returned; a failure shows a message and leaves behind whatever was
        /// already deleted or built.
        /// </summary>
        public static void BuildXGAPProject(List<String> tabLocations, List<string> dbFiles, String XREFLocation)
        {
            // Name length limit passed to MakeListItemsUnique for the XGAP block names.
            int MaximumFieldLength = 20;

            List<string> xrefinVariable = new List<string>();
            List<string> xrefoutVariable = new List<string>();
            List<BlockBuilder.gapBlockDescription> xrefinDescription = new List<BlockBuilder.gapBlockDescription>();
            List<BlockBuilder.gapBlockDescription> xrefoutDescription = new List<BlockBuilder.gapBlockDescription>();
            List<int> xrefinControlNumber = new List<int>();
            List<int> xrefoutControlNumber = new List<int>();
            // if we only have one tabs folder(tabLocations.Count() == 1), we don't want to store the control numbers
            bool doesNeedControlNumber = false;
            // With several folders, column 4 of each workbook row gives the 1-based folder the row
            // belongs to. With a single folder every row belongs to it, and column 4 is not read.
            if (tabLocations.Count() > 1)
            {
                doesNeedControlNumber = true;
            }
            // A workbook read failure ends the build before any folder is touched.
            if (GetInterfaceData(XREFLocation, doesNeedControlNumber, ref xrefinVariable, ref xrefoutVariable, ref xrefinDescription, ref xrefoutDescription, ref xrefinControlNumber, ref xrefoutControlNumber) == -1)
                return;

            List<SortedDictionary<string, BlockBuilder.gapBlockDescription>> gapDescriptionDictionaryList = new List<SortedDictionary<string, BlockBuilder.gapBlockDescription>>();

            // A missing tabs file also stops the build before any folder is deleted.
            if (!CreateTabsWithExtraData(tabLocations, ref gapDescriptionDictionaryList))
                return;

            List<String> wgcioFolderLocation = new List<String>();
            List<String> xGapCtrlFolderLocation = new List<String>();
            List<String> xGapWgcioFolderLocation = new List<String>();
            List<string> xGapModelLocation = new List<string>();

            foreach (String location in tabLocations)
            {
                StringBuilder basePath = new StringBuilder();
                StringBuilder controlPath = new StringBuilder();
                StringBuilder controlName = new StringBuilder();
                if (!GetBasePathAndControlNameFromTabLocation(location, ref basePath, ref controlPath, ref controlName))
                {
                    MessageBox.Show(String.Format("Could not get folder info from {0}. Bad folder structure?", location));
                    return;
                }

                // Paths are stored at the folder's index so the later loops can reach them through
                // tabIndex.
                wgcioFolderLocation.Add(String.Format("{0}\\wgc_io", controlPath.ToString()));
                xGapCtrlFolderLocation.Add(String.Format("{0}\\{1}_XGAP\\cntrl", basePath.ToString(), controlName.ToString()));
                xGapWgcioFolderLocation.Add(String.Format("{0}\\{1}_XGAP\\wgc_io", basePath.ToString(), controlName.ToString()));
                xGapModelLocation.Add(String.Format("{0}\\{1}_XGAP\\cntrl\\model.mdb", basePath.ToString(), controlName.ToString()));

            }


            int tabIndex = 0;
            foreach (String location in tabLocations)   //prep the directories
            {
                try
                {
                    // Both wgc_io folders are deleted with their contents and recreated empty, so
                    // no old generated files survive. The cntrl folder is only created, keeping
                    // anything it already holds. An error stops the build after earlier folders
                    // have already been cleared.
                    if (Directory.Exists(wgcioFolderLocation[tabIndex]))    //clear out wgc_io folder
                    {
                        Directory.Delete(wgcioFolderLocation[tabIndex], true);
                    }
                    Directory.CreateDirectory(wgcioFolderLocation[tabIndex]);

                    Directory.CreateDirectory(xGapCtrlFolderLocation[tabIndex]);

                    if (Directory.Exists(xGapWgcioFolderLocation[tabIndex]))    //clear out wgc_io folder
                    {
                        Directory.Delete(xGapWgcioFolderLocation[tabIndex], true);
                    }
                    Directory.CreateDirectory(xGapWgcioFolderLocation[tabIndex]);
                }
                catch (Exception e)
                {
                    MessageBox.Show(string.Format("Could not create or delete the folder. Error:{0}", e.Message));
                    return;
                }
                tabIndex++;
            }

            // create the cat_block name list and change names of outputs that are also used as inputs
            // also we need the individual block list and channel list for XGAP in addition to the combined list
            List<List<channelInfo>> cControlInfoList = new List<List<channelInfo>>();
            List<List<channelInfo>> cGapOnlyInfoList = new List<List<channelInfo>>();
            tabIndex = 0;
            // Carries the output index reached by one folder into the next, so tabs channels get
            // indexes that continue across folders.
            int xrefoutOffset = 0;
            foreach (String location in tabLocations)
            {
                List<XGAPBuilder.channelInfo> xGapChannelInfo = new List<XGAPBuilder.channelInfo>();
                List<XGAPBuilder.channelInfo> controlChannelInfo = new List<XGAPBuilder.channelInfo>();
                
                int xrefinIndex = 0;
                foreach (BlockBuilder.gapBlockDescription inDescription in xrefinDescription)
                {
                    // A row joins this folder when control numbers are off, when its number equals
                    // tabIndex + 1, or when its number is 0. With two folders, an XREFIN row
                    // numbered 2 goes only to the second folder, and a row numbered 0 goes to
                    // both. The first test short-circuits, so the empty control-number list is
                    // never indexed when control numbers are off.
                    if (!(doesNeedControlNumber) || (tabIndex == (xrefinControlNumber[xrefinIndex] - 1)) || xrefinControlNumber[xrefinIndex]==0)
                    {
                        XGAPBuilder.channelInfo ci = new XGAPBuilder.channelInfo();
                        // Workbook channels are all analog and named MODEL.<variable>. xrefIndex
                        // keeps the row's position in the sheet list.
                        ci.cat_block = String.Format("MODEL.{0}", xrefinVariable[xrefinIndex]);
                        ci.description = xrefinDescription[xrefinIndex];
                        ci.isAnalog = true;
                        ci.isInput = true;
                        ci.xrefIndex = xrefinIndex;
                        ci.useTieback = false;
                        ci.mdlVar = "";
                        xGapChannelInfo.Add(ci);
                    }
                    xrefinIndex++;
                }
                int xrefoutIndex = 0;
                foreach (BlockBuilder.gapBlockDescription outDescription in xrefoutDescription)
                {
                    // Unlike inputs, an output row with control number 0 matches no folder.
                    if (!(doesNeedControlNumber) || (tabIndex == (xrefoutControlNumber[xrefoutIndex] - 1)))
                    {
                        XGAPBuilder.channelInfo ci = new XGAPBuilder.channelInfo();
                        ci.cat_block = String.Format("MODEL.{0}", xrefoutVariable[xrefoutIndex]);
                        ci.description = xrefoutDescription[xrefoutIndex];
                        ci.isAnalog = true;
                        ci.isInput = false;
                        ci.xrefIndex = xrefoutIndex;
                        ci.useTieback = false;
                        ci.mdlVar = "";
                        xGapChannelInfo.Add(ci);
                    }
                    xrefoutIndex++;
                }

                // For the first folder, the loop above leaves xrefoutIndex at the number of
                // XREFOUT rows, and that becomes the starting offset. Later folders start where
                // the previous one ended. With 5 XREFOUT rows and 3 tabs lines without a model
                // variable in the first folder, those lines get 5, 6 and 7, and the second folder
                // starts at 8.
                if (tabIndex > 0)
                    xrefoutIndex = xrefoutOffset;

                GetChannelInfoFromTabs(location, ref xGapChannelInfo, ref controlChannelInfo, ref xrefoutIndex, gapDescriptionDictionaryList[tabIndex]);

                xrefoutOffset = xrefoutIndex;

                // Only the XGAP list is renamed; the control list keeps the block names exactly as
                // read from the tabs files.
                MakeListItemsUnique(ref xGapChannelInfo, MaximumFieldLength);
                cGapOnlyInfoList.Add(xGapChannelInfo);
                cControlInfoList.Add(controlChannelInfo);
                tabIndex++;
            }

            // sort the channel info lists for cat_block organization
            tabIndex = 0;
            List<List<channelInfo>> cleanCatChannelInfoList = new List<List<channelInfo>>();
            foreach (String loc in tabLocations)
            {
                List<channelInfo> cleanCatChannelInfo = new List<channelInfo>();
                // Each folder's list is rebuilt with inputs sorted by name first, then outputs
                // sorted by name.
                SortXGapChannelInfo(cGapOnlyInfoList[tabIndex], ref cleanCatChannelInfo);
                cleanCatChannelInfoList.Add(cleanCatChannelInfo);
                tabIndex++;
            }

            //write the cpp files and build the dll files
            tabIndex = 0;
            foreach (String location in tabLocations)
            {
                // The control list goes to the wgc_io beside the tabs folder, and the sorted XGAP
                // list goes to the _XGAP wgc_io. A failed DLL build returns at once, leaving later
                // folders unbuilt.
                XGapWgcioBuilder.Write_spreadsheetCppFiles(wgcioFolderLocation[tabIndex], cControlInfoList[tabIndex]);
                if (!(XGapWgcioBuilder.buildDll(wgcioFolderLocation[tabIndex])))
                    return;

                XGapWgcioBuilder.Write_spreadsheetCppFiles(xGapWgcioFolderLocation[tabIndex], cleanCatChannelInfoList[tabIndex]);
                if (!(XGapWgcioBuilder.buildDll(xGapWgcioFolderLocation[tabIndex])))
                    return;
                tabIndex++;
            }
        }
        /// <summary>
        /// Walks the list in order, passing each block name to BlockBuilder.Make_Unique_Cat_Blk
        /// with the names already taken and the length limit. The builder's resulting text is added
        /// to the taken names and written back onto the channel, so each name is checked against
        /// the ones before it. Always returns 0.
        /// </summary>
        private static int MakeListItemsUnique(ref List<channelInfo> cInfo, int maxFieldLength)
        {
            List<string> cat_names = new List<string>();
            foreach (channelInfo ci in cInfo)
            {
                StringBuilder uniqueName = new StringBuilder(ci.cat_block);
                BlockBuilder.Make_Unique_Cat_Blk(uniqueName, cat_names, maxFieldLength);
                cat_names.Add(uniqueName.ToString());
                ci.cat_block = uniqueName.ToString();
            }
            return 0;
        }

        /// <summary>
        /// Fills the parallel lists from the XREFIN sheet and then the XREFOUT sheet of the
        /// workbook at XREFLocation. Rows are read until END_OF_VARS appears in column 1. Column 1
        /// is the variable, column 3 the description, column 5 units, column 6 group and column 7
        /// usage; each of these is skipped when the row is too short to hold it. Returns -1 after a
        /// message when a sheet cannot be read or a control number will not convert, leaving the
        /// lists partly filled; otherwise returns 0.
        /// </summary>
        public static int  GetInterfaceData(String XREFLocation, bool needControlNumber, ref List<string> xrefinVariable, ref List<string> xrefoutVariable, ref List<BlockBuilder.gapBlockDescription> xrefinDescription, ref List<BlockBuilder.gapBlockDescription> xrefoutDescription, ref List<int> xrefinControlNumber, ref List<int> xrefoutControlNumber)
        {
            String sheetName = "XREFIN";
            DataTable table = new DataTable(sheetName);
            try
            {
                Obtanix.XlsxReadWriteTools.XlsxReadWrite.ReadExcel(XREFLocation, sheetName, false, table);
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "XGAP Builder Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return (-1);
            }

            foreach (DataRow line in table.Rows)
            {
                if (line[0].ToString() == "END_OF_VARS")
                    break;
                xrefinVariable.Add(line[0].ToString());
                BlockBuilder.gapBlockDescription blockDescription = new BlockBuilder.gapBlockDescription();
                if (line.ItemArray.Length > 2)
                {
                    blockDescription.description = line[2].ToString();
                }
                if (line.ItemArray.Length > 4)
                {
                    blockDescription.units = line[4].ToString();
                }
                if (line.ItemArray.Length > 5)
                {
                    blockDescription.group = line[5].ToString();
                }
                if (line.ItemArray.Length > 6)
                {
                    blockDescription.usage = line[6].ToString();
                }
                xrefinDescription.Add(blockDescription);
            }
            if (needControlNumber)
            {
                try
                {
                    // Control numbers come from column 4 of the same rows, read again from the top
                    // and stopped once there is one per variable, so index i matches variable i. A
                    // blank or non-numeric value, or one outside the 16-bit range, fails the whole
                    // read.
                    foreach (DataRow line in table.Rows)
                    {
                        xrefinControlNumber.Add(Convert.ToInt16(line[3].ToString()));
                        if (xrefinControlNumber.Count == xrefinVariable.Count)
                        {
                            break;
                        }
                    }
                }
                catch (Exception)
                {
                    MessageBox.Show(String.Format("Couldn't convert data in column 4 of {0} to an integer", XREFLocation));
                    return (-1);
                }
            }

            // XREFOUT is read with the same column layout and the same stop marker, into the
            // output lists.
            sheetName = "XREFOUT";
            table = new DataTable(sheetName);
            try
            {
                Obtanix.XlsxReadWriteTools.XlsxReadWrite.ReadExcel(XREFLocation, sheetName, false, table);
            }
            catch (Exception e)
            {

                MessageBox.Show(e.Message, "XGAP Builder Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return (-1);
            }

            foreach (DataRow line in table.Rows)
            {
                if (line[0].ToString() == "END_OF_VARS")
                    break;
                xrefoutVariable.Add(line[0].ToString());
                BlockBuilder.gapBlockDescription blockDescription = new BlockBuilder.gapBlockDescription();
                if (line.ItemArray.Length > 2)
                {
                    blockDescription.description = line[2].ToString();
                }
                if (line.ItemArray.Length > 4)
                {
                    blockDescription.units = line[4].ToString();
                }
                if (line.ItemArray.Length > 5)
                {
                    blockDescription.group = line[5].ToString();
                }
                if (line.ItemArray.Length > 6)
                {
                    blockDescription.usage = line[6].ToString();
                }
                xrefoutDescription.Add(blockDescription);
            }
            if (needControlNumber)
            {
                try
                {
                    foreach (DataRow line in table.Rows)
                    {
                        xrefoutControlNumber.Add(Convert.ToInt16(line[3].ToString()));
                        if (xrefoutControlNumber.Count == xrefoutVariable.Count)
                            break;
                    }
                }
                catch (Exception)
                {
                    MessageBox.Show(String.Format("Couldn't convert data in column 4 of {0} to an integer", XREFLocation));
                    return (-1);
                }
            }
            return (0);
        }

        /// <summary>
        /// Reads the input table, then the output table, skipping each header line and stopping at
        /// END OF VARIABLES. A line shorter than nine columns is reported and skipped; every other
        /// line goes to the control list with its model variable from column 3. Lines with an
        /// empty model variable also go to the XGAP list with the direction reversed, because a
        /// control input is a simulation output, and the offset is advanced for them. The
        /// description is taken from the dictionary when the block is present, otherwise a new one
        /// is made; the column 9 text always replaces the description.
        /// </summary>
        private static void GetChannelInfoFromTabs(String tabsLocation, ref List<XGAPBuilder.channelInfo> xGapChannelInfo, ref List<XGAPBuilder.channelInfo> controlChannelInfo, ref int xrefoutOffset, SortedDictionary<string, BlockBuilder.gapBlockDescription> descriptionDictionary)
        {
            int lineIndex = 0;
            List<string> fields = new List<string>();
            String buffer;
            StreamReader itabFile = new StreamReader(String.Format("{0}\\tmp_itab.txt", tabsLocation));
            // The first line is taken as a header and discarded. The loop then reads until the
            // marker line or the end of the file.
            buffer = String.Format("{0}", itabFile.ReadLine());
            while (itabFile.Peek() >= 0)
            {
                buffer = itabFile.ReadLine();
                if (buffer.Contains("END OF VARIABLES"))
                    break;
                fields.Clear();
                bool isAnalog = false;
                XGAPBuilder.channelInfo cinfo = new XGAPBuilder.channelInfo();
                XGAPBuilder.channelInfo wgcioInfo = new XGAPBuilder.channelInfo();
                // Fields are split on commas. Column 3 holds the model variable, column 6 the
                // block name, column 7 the channel type and column 9 the description.
                SpreadsheetTools.Find_Fields(buffer, ',', fields, 0);
                // A line without the nine columns read below is reported and skipped.
                if (fields.Count() < 9)
                {
                    System.Windows.Forms.MessageBox.Show(String.Format("tmp_itab line {0} is too short", lineIndex + 1));
                    lineIndex++;
                    continue;
                }
                // Channel type is read from column 7; A means analog and B means the other kind.
                // Any other value reports the problem and stops reading, leaving both lists partly
                // filled.
                if (fields[6].Contains("A") || fields[6].Contains("B"))
                    isAnalog = true;
                else
                    isAnalog = false;

                StringBuilder mdlVar = new StringBuilder(fields[2]);

                bool isAnalogLocal = false;
                if (isAnalog)
                {
                    // A type containing A is analog, and one containing only B is not; a value
                    // containing both counts as analog.
                    if (fields[6].Contains("A"))
                    {
                        isAnalogLocal = true;
                    }
                    else
                    {
                        isAnalogLocal = false;
                    }

                }
                else
                {
                    MessageBox.Show(String.Format("tmp_itab needs channel type in column 7", lineIndex));
                    itabFile.Close();
                    return;
                }

                StringBuilder cat_blk = new StringBuilder(fields[5]);
                StringBuilder cat_desc = new StringBuilder(fields[8]);
                // Double quotes are stripped, so a quoted and an unquoted block name give the same
                // name and the same dictionary key.
                cat_blk.Replace("\"", "");
                cat_desc.Replace("\"", "");
                mdlVar.Replace("\"", "");

                wgcioInfo.cat_block = cat_blk.ToString();

                BlockBuilder.gapBlockDescription blockDescription;

                try
                {
                    // The dictionary entry is copied so its other fields are kept while the
                    // description is replaced. A block missing from the dictionary throws, and any
                    // exception here falls back to a new description with only the text set.
                    blockDescription = new BlockBuilder.gapBlockDescription(descriptionDictionary[wgcioInfo.cat_block]);
                    blockDescription.description = cat_desc.ToString();
                }
                catch
                {
                    blockDescription = new BlockBuilder.gapBlockDescription();
                    blockDescription.description = cat_desc.ToString();
                }
                

                wgcioInfo.description = blockDescription;
                wgcioInfo.isAnalog = isAnalogLocal;
                wgcioInfo.isInput = true;
                // Every itab line becomes a control input with a tieback. Its mirror in the XGAP
                // list is made only when the model variable is empty, and it is an output without
                // a tieback.
                wgcioInfo.useTieback = true;
                // Control entries take the offset as it stands, and the offset only advances for
                // mirrored lines. At offset 8, a line with model variable X gets 8, and the next
                // line with an empty model variable also gets 8 before the offset moves to 9.
                wgcioInfo.xrefIndex = xrefoutOffset;
                wgcioInfo.mdlVar = mdlVar.ToString();
                controlChannelInfo.Add(wgcioInfo);
                if (mdlVar.ToString() == "")
                {
                    cinfo.cat_block = cat_blk.ToString();
                    cinfo.description = blockDescription;
                    cinfo.isAnalog = isAnalogLocal;
                    cinfo.isInput = false;
                    cinfo.useTieback = false;
                    cinfo.xrefIndex = xrefoutOffset;
                    cinfo.mdlVar = "";
                    xGapChannelInfo.Add(cinfo);
                    xrefoutOffset++;
                }
                lineIndex++;
            }
            itabFile.Close();

            StreamReader otabFile = new StreamReader(String.Format("{0}\\tmp_otab.txt", tabsLocation));
            // The output table is read with the same layout and checks as the input table, with
            // the directions swapped.
            buffer = String.Format("{0}", otabFile.ReadLine());
            while (otabFile.Peek() >= 0)
            {
                buffer = otabFile.ReadLine();
                if (buffer.Contains("END OF VARIABLES"))
                    break;
                fields.Clear();
                bool isAnalog = false;
                XGAPBuilder.channelInfo cinfo = new XGAPBuilder.channelInfo();
                XGAPBuilder.channelInfo wgcioInfo = new XGAPBuilder.channelInfo();
                SpreadsheetTools.Find_Fields(buffer, ',', fields, 0);
                if (fields.Count() < 9)
                {
                    System.Windows.Forms.MessageBox.Show(String.Format("tmp_otab line {0} is too short", lineIndex + 1));
                    lineIndex++;
                    continue;
                }
                if (fields[6].Contains("A") || fields[6].Contains("B"))
                    isAnalog = true;
                else
                    isAnalog = false;

                StringBuilder mdlVar = new StringBuilder(fields[2]);

                bool isAnalogLocal = false;
                if (isAnalog)
                {
                    if (fields[6].Contains("A"))
                    {
                        isAnalogLocal = true;
                    }
                    else
                    {
                        isAnalogLocal = false;
                    }
                }
                else
                {
                    MessageBox.Show(String.Format("tmp_otab needs channel type in column 7", lineIndex));
                    otabFile.Close();
                    return;
                }

                StringBuilder cat_blk = new StringBuilder(fields[5]);
                StringBuilder cat_desc = new StringBuilder(fields[8]);
                cat_blk.Replace("\"", "");
                cat_desc.Replace("\"", "");
                mdlVar.Replace("\"", "");

                wgcioInfo.cat_block = cat_blk.ToString();

                BlockBuilder.gapBlockDescription blockDescription;
                try
                {
                    blockDescription = new BlockBuilder.gapBlockDescription(descriptionDictionary[wgcioInfo.cat_block]);
                    blockDescription.description = cat_desc.ToString();
                }
                catch
                {
                    blockDescription = new BlockBuilder.gapBlockDescription();
                    blockDescription.description = cat_desc.ToString();
                }

                wgcioInfo.description = blockDescription;
                wgcioInfo.isAnalog = isAnalogLocal;
                // Every otab line becomes a control output without a tieback, while its XGAP
                // mirror is an input with a tieback.
                wgcioInfo.isInput = false;
                wgcioInfo.useTieback = false;
                wgcioInfo.xrefIndex = xrefoutOffset;
                wgcioInfo.mdlVar = mdlVar.ToString();
                controlChannelInfo.Add(wgcioInfo);
                if (mdlVar.ToString() == "")
                {
                    cinfo.cat_block = cat_blk.ToString();
                    cinfo.description = blockDescription;
                    cinfo.isAnalog = isAnalogLocal;
                    cinfo.isInput = true;
                    cinfo.useTieback = true;
                    cinfo.xrefIndex = xrefoutOffset;
                    cinfo.mdlVar = "";
                    xGapChannelInfo.Add(cinfo);
                    xrefoutOffset++;
                }
                lineIndex++;
            }

            otabFile.Close();

        }
        /// <summary>
        /// Appends to SortedInfo the input channels ordered by block name, then the output channels
        /// ordered by block name. The comparison is ordinal, so uppercase sorts before lowercase:
        /// MODEL.B comes before MODEL.a. Each name is mapped to its position in the split list, and
        /// the dictionary's value order is then used to rebuild the list.
        /// </summary>
        private static void SortXGapChannelInfo(List<XGAPBuilder.channelInfo> unSortedInfo, ref List<XGAPBuilder.channelInfo> SortedInfo)
        {          
            List<XGAPBuilder.channelInfo> ICatBlk = new List<XGAPBuilder.channelInfo>();
            List<XGAPBuilder.channelInfo> OCatBlk = new List<XGAPBuilder.channelInfo>();
            List<XGAPBuilder.channelInfo> ICatSortedBlk = new List<XGAPBuilder.channelInfo>();
            List<XGAPBuilder.channelInfo> OCatSortedBlk = new List<XGAPBuilder.channelInfo>();

            foreach (XGAPBuilder.channelInfo value in unSortedInfo)
            {
                if (value.isInput)
                {
                    ICatBlk.Add(value);
                }
                else
                {
                    OCatBlk.Add(value);
                }

            }
            //sorted input cat_block
            StringComparer stringComparer = StringComparer.Ordinal;
            // Add throws on a repeated name within one direction, so the names must already be
            // distinct; this list has been through MakeListItemsUnique before it reaches here.
            SortedDictionary<string, int> ICat = new SortedDictionary<string, int>(stringComparer);
            for (int i = 0; i < ICatBlk.Count; ++i)
            {
                ICat.Add(String.Format("{0}", ICatBlk[i].cat_block), i);
            }
            SortedDictionary<string, int>.ValueCollection.Enumerator ICatEtr = ICat.Values.GetEnumerator();
            for (int i = 0; ICatEtr.MoveNext(); ++i)
            {
                ICatSortedBlk.Add((ICatBlk[ICatEtr.Current]));
            }
            SortedDictionary<string, int> OCat = new SortedDictionary<string, int>(stringComparer);
            for (int i = 0; i < OCatBlk.Count; ++i)
            {
                OCat.Add(String.Format("{0}", OCatBlk[i].cat_block), i);
            }
            SortedDictionary<string, int>.ValueCollection.Enumerator OCatEtr = OCat.Values.GetEnumerator();
            for (int i = 0; OCatEtr.MoveNext(); ++i)
            {
                OCatSortedBlk.Add((OCatBlk[OCatEtr.Current]));
            }
            //merge Input and Output CatBlk list
            foreach (XGAPBuilder.channelInfo value in ICatSortedBlk)
            {
                SortedInfo.Add(value);
            }
            foreach (XGAPBuilder.channelInfo value in OCatSortedBlk)
            {
                SortedInfo.Add(value);
            }
        }


    }
}
