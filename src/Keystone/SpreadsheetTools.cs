/*
 * Rewrites the tab files tmp_itab.txt and tmp_otab.txt in a project folder into tmp_itab_new.txt
 * and tmp_otab_new.txt, filling one text field of each qualifying line with the block's
 * description, units, group and usage. GoSpreadsheet first builds a DataTable of block info,
 * either through the GAP API for .gap3/.gap4 files or through OLE DB from a Blocks or tblBlocks
 * table, and GetDataTable reports which column layout was loaded. Each tab file then goes through
 * Manipulate_File, which splits lines with Find_Fields, looks each block up with Extract_Data and
 * collects the looked-up values into a shared dictionary keyed by Category.Block. Manipulate_File
 * closes the reader and writer it is given, and errors while the tab files are processed are shown
 * in message boxes rather than thrown to the caller.
 */
using System;
using System.Data;
using System.Data.OleDb;
using System.Text;
using System.Windows.Forms;
using System.IO;
using System.Collections.Generic;
using System.Collections;
using GapApiTools;

namespace Keystone
{
    /// <summary>
    /// Only static helpers with no fields, so the only state shared between calls is the DataTable
    /// and dictionary passed in.
    /// </summary>
    internal class SpreadsheetTools
    {
        /// <summary>
        /// Returns 0 when location is a folder holding both tmp_itab.txt and tmp_otab.txt and each
        /// can be opened for reading. Returns -1 when the folder or either file is missing, and -2
        /// when opening a file throws.
        /// </summary>
        public static int ValidateTabLocation(string location)
        {

        if (!Directory.Exists(location)) return -1;

            try
            {
                String itab = string.Format("{0}\\{1}", location, "tmp_itab.txt");
                String otab = string.Format("{0}\\{1}", location, "tmp_otab.txt");

                if (!File.Exists(itab) || !File.Exists(otab)) return -1;

                // The reader is opened only to prove the file can be read and is closed at once;
                // no content is checked.
                StreamReader itabReader = new StreamReader(itab);
                itabReader.Close();

                StreamReader otabReader = new StreamReader(otab);
                otabReader.Close();

                return 0;
            }
            catch
            {
                return -2;
            }


        }

        /// <summary>
        /// Overload for callers that do not need the looked-up block values: it passes a fresh
        /// empty dictionary to the main overload and drops it afterwards.
        /// </summary>
        public static void GoSpreadsheet(string DbName, string DbLocation, string existingSpreadsheet, bool writeUsageInColumn1, bool useDesc, bool useUnits, bool useGroup, bool useUsage, bool successDialogDisplayed)
        {

            //declare the dictionary recieving the possibly changed field values
            SortedDictionary<string, BlockBuilder.gapBlockDescription> gapNameDictionary = new SortedDictionary<string, BlockBuilder.gapBlockDescription>();

            //call the main method
            GoSpreadsheet(DbName,
                          DbLocation, 
                          existingSpreadsheet, 
                          writeUsageInColumn1, 
                          useDesc, 
                          useUnits, 
                          useGroup, 
                          useUsage, 
                          successDialogDisplayed, 
                          ref gapNameDictionary);
        }

        /// <summary>
        /// Loads the block table for DbName, then rewrites DbLocation's two tab files into the
        /// *_new.txt files. gapNameDictionary gains one entry per distinct Category.Block seen in
        /// either file, and entries it already holds are kept.
        /// </summary>
        public static void GoSpreadsheet(string DbName, string DbLocation, string existingSpreadsheet, bool writeUsageInColumn1, bool useDesc, bool useUnits, bool useGroup, bool useUsage, bool successDialogDisplayed, ref SortedDictionary<string, BlockBuilder.gapBlockDescription> gapNameDictionary)  //build a spreadsheet of block info from the project info.
        {

           
            // Set by GetDataTable: true for the GAP layout and for a Blocks table, false only when
            // tblBlocks was read. If no source loads, the table stays empty, no lookup finds a row
            // and qualifying lines are copied unchanged.
            bool IsGap3 = false;
            DataTable dtDataBaseInfo = new DataTable();
            // The six columns exist before the fill; an OLE DB Fill adds any source columns not
            // already present, so a tblBlocks table brings its own Name and Block ... columns
            // alongside these.
            ConfigureGapDataTable(dtDataBaseInfo);

            GetDataTable(DbName, dtDataBaseInfo, out IsGap3);

            
            // Declared outside the try so the catch can close whichever streams were already
            // opened; the ?. skips those never created.
            StreamReader sr1 = null, sr2 = null;
            StreamWriter sw1 = null, sw2 = null;
            try //lets all errors be caught and shows a message with error information.
            {
                sr1 = new StreamReader(String.Format("{0}\\{1}", DbLocation, "tmp_itab.txt"));
                sr2 = new StreamReader(String.Format("{0}\\{1}", DbLocation, "tmp_otab.txt"));

                // StreamWriter(string) overwrites an existing file, so an earlier *_new.txt is
                // replaced.
                sw1 = new StreamWriter(String.Format("{0}\\{1}", DbLocation, "tmp_itab_new.txt"));//spreadsheet with WGC_IO Info
                sw2 = new StreamWriter(String.Format("{0}\\{1}", DbLocation, "tmp_otab_new.txt"));//spreadsheet with WGC_IO Info

                #region Input

                //!*cat.block				bn1.fieldname                   1 nrates grate_sc2 -0   LINEAR_V greateroflessers _ SC2 ROLL AXIS RATE SPIKE _		 input
                //112345678-2345678-1,000,100000.0,120.0,-360.0,4359,,,,


                bool copied = Manipulate_File(sr1, sw1, dtDataBaseInfo, writeUsageInColumn1, useDesc, useUnits, useGroup, useUsage, IsGap3, ref gapNameDictionary);

                #endregion //Input

                #region Output


                #endregion //Output

                // Manipulate_File is the left operand of &&, so the output file is still processed
                // when the input file failed; the success message needs both calls to return true.
                // Both calls have closed their own reader and writer by the time they return.
                copied = Manipulate_File(sr2, sw2, dtDataBaseInfo, writeUsageInColumn1, useDesc, useUnits, useGroup, useUsage, IsGap3, ref gapNameDictionary) && copied;
                if (successDialogDisplayed && copied)
                {
                    MessageBox.Show("tmp_tab_new.txt and tmp_otab_new.txt successfully created!");
                }
            }
            catch (Exception ex)
            {
                // Reached when a stream cannot be opened or an exception escapes Manipulate_File;
                // closing a stream that is already closed does no harm.
                sr1?.Close();
                sr2?.Close();
                sw1?.Close();
                sw2?.Close();
                MessageBox.Show(ex.Message);
            }
        }


        /// <summary>
        /// Linear scan for the first row whose Category and block name equal the given ones
        /// (case-sensitive string equality), appending that row's four values to the builders.
        /// isGap3 picks the column names: Blockname, Description, Units_, Group_ and Usage_ for the
        /// GAP layout and a Blocks table, Name and the Block ... columns for tblBlocks. With no
        /// match the builders are left untouched, which callers read as empty values.
        /// </summary>
        public static void Extract_Data(DataTable dt, string Category, string Name, StringBuilder BlockDescription, StringBuilder BlockUnits, StringBuilder BlockGroup, StringBuilder BlockUsage, bool isGap3)
        {
            foreach (DataRow dr in dt.Rows)
            {
                if (Category == dr["Category"].ToString())
                {
                    if (isGap3)
                    {
                        if (Name == dr["Blockname"].ToString())
                        {
                            BlockDescription.Append(dr["Description"].ToString());
                            BlockUnits.Append(dr["Units_"].ToString());
                            BlockGroup.Append(dr["Group_"].ToString());
                            BlockUsage.Append(dr["Usage_"].ToString());
                            break;
                        }
                    }
                    else
                    {
                        if (Name == dr["Name"].ToString())
                        {
                            BlockDescription.Append(dr["Block Description"].ToString());
                            BlockUnits.Append(dr["Block Units"].ToString());
                            BlockGroup.Append(dr["Block Group"].ToString());
                            BlockUsage.Append(dr["Block Usage"].ToString());
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Opens the GAP file through GapApiMethods only when it is not already open, then passes
        /// CreateHwDatatable's bool result straight back.
        /// </summary>
        private static bool GetDataTableFromGap(string gapFile, DataTable dt)
        {
            if (!GapApiMethods.IsGapOpen(gapFile)) GapApiMethods.OpenGap(gapFile);

            return GapApiMethods.CreateHwDatatable(gapFile, dt);     
        }
        /// <summary>
        /// Adds the six string columns of the GAP layout; a null table is ignored. Calling it twice
        /// on the same table throws, because DataColumnCollection.Add rejects a duplicate column
        /// name.
        /// </summary>
        public static void ConfigureGapDataTable(DataTable dt)
        {
            dt?.Columns.Add(new DataColumn("Category", typeof(string)));
            dt?.Columns.Add(new DataColumn("Blockname", typeof(string)));
            dt?.Columns.Add(new DataColumn("Description", typeof(string)));
            dt?.Columns.Add(new DataColumn("Units_", typeof(string)));
            dt?.Columns.Add(new DataColumn("Group_", typeof(string)));
            dt?.Columns.Add(new DataColumn("Usage_", typeof(string)));
        }

        /// <summary>
        /// The extension picks the source: .gap3 or .gap4 in any letter case goes to the GAP API,
        /// and anything else is tried as an Access database, first table Blocks, then tblBlocks.
        /// isGap3 is true unless tblBlocks was the table read, and it stays true when every attempt
        /// fails and false is returned.
        /// </summary>
        public static bool GetDataTable(string fileName, DataTable dt, out bool isGap3)
        {
            isGap3 = true;

            if (fileName == null)
                throw new ArgumentNullException(nameof(fileName));

            if (dt == null)
                throw new ArgumentNullException(nameof(dt));

            // FileInfo is used only for its Extension, so the file is not opened here; for example
            // "Plant.GAP4" gives ".GAP4", which matches.
            var fileInfo = new FileInfo(fileName);

            if (String.Equals(fileInfo.Extension, ".gap3", StringComparison.OrdinalIgnoreCase) ||
               String.Equals(fileInfo.Extension, ".gap4", StringComparison.OrdinalIgnoreCase))
            {
                return GetDataTableFromGap(fileName, dt);
            }

            // A failed Fill returns false and the next table name is tried with the same
            // DataTable.
            if (GetDataTableFromDb(fileName, "Blocks", dt))
                return true;

            if (GetDataTableFromDb(fileName, "tblBlocks", dt))
            {
                isGap3 = false;
                return true;
            }

            return false;            
        }

        /// <summary>
        /// Builds a Jet 4.0 OLE DB connection string for dbName with user Admin and fills dt with
        /// every row of tblName. Fill opens and closes the connection itself, and any exception it
        /// throws, such as for a missing table, gives false instead of propagating.
        /// </summary>
        private static bool GetDataTableFromDb(string dbName, string tblName, DataTable dt)
        {

            var connStrBuilder = new OleDbConnectionStringBuilder();
            connStrBuilder["Provider"] = "Microsoft.Jet.OLEDB.4.0";
            connStrBuilder["Data Source"] = dbName;
            connStrBuilder["User Id"] = "Admin";
            using (OleDbConnection conn = new OleDbConnection(String.Format(connStrBuilder.ToString())))
            using (OleDbDataAdapter da = new OleDbDataAdapter(String.Format("SELECT * FROM {0}", tblName), conn))
            {
                try
                {
                    da.Fill(dt);
                }
                catch (Exception)
                {
                    return false;
                }

                return true;
            }
        }

        /// <summary>
        /// Splits str at each delim into list, after whatever list already holds, then pads with
        /// empty strings until list.Count reaches minimumSize. Quote marks get no special handling,
        /// so a delimiter inside quotes still splits. Empty fields between delimiters are kept, but
        /// one trailing delimiter adds none: "a,,b" gives [a, "", b] while "a,b," gives [a, b]. An
        /// empty str adds nothing.
        /// </summary>
        public static void Find_Fields(String str, char delim, List<String> list, int minimumSize)
        {
            IEnumerator et = str.GetEnumerator();
            StringBuilder sb = new StringBuilder();
            while (et.MoveNext())
            {
                // Each pass of the outer loop builds one field, starting from the character
                // MoveNext has just read.
                sb.Length = 0;
                // A delimiter here means the field before it was empty, so an empty entry is added
                // and the inner loop goes on to read the next field.
                if (et.Current.Equals(delim))
                {
                    list.Add(sb.ToString());
                }
                else
                {
                    sb.Append(et.Current);
                }
                // Reads up to the next delimiter, which is consumed but not stored, or to the end
                // of the string.
                while (et.MoveNext())
                {
                    if (et.Current.Equals(delim)) break;
                    sb.Append(et.Current);
                }
                list.Add(sb.ToString());
            }

            // Compared against the whole list, including entries present before the call; a
            // minimumSize of 0 or less adds nothing.
            var emptyStrings = minimumSize - list.Count;
            if (emptyStrings > 0)
            {
                for (var i = 0; i < emptyStrings; i++)
                {
                    list.Add("");
                }
            }
        }

        #pragma warning disable CA1305
        /// <summary>
        /// Copies each line through unchanged unless it has 10 or more fields and field 2 is
        /// exactly "" (a wgc_io line). For those lines, field 8 is rebuilt from the block's
        /// database info. Returns false, after showing the error, when a line fails.
        /// </summary>
        public static bool Manipulate_File(StreamReader sr, StreamWriter sw, DataTable dtDataBaseInfo, bool writeUsageInColumn1, bool checkBoxDesc, bool checkBoxUnits, bool checkBoxGroup, bool checkBoxUsage, bool isGap3, ref SortedDictionary<string, BlockBuilder.gapBlockDescription> gapNameDictionary)
        {
            // 1-based number of the line being processed, used only in the error message.
            var currentLine = 0;
            try
            {

                String str;
                var fields = new List<String>();
                int wgcioCount = 0;

                // Peek returns -1 at the end of the stream, so lines are read until the input is
                // used up.
                while (sr.Peek() >= 0)
                {
                    currentLine++;
                    str = sr.ReadLine();
                    // The literal two-character text of two double quotes, an empty quoted CSV
                    // field.
                    string check = "\"\"";
                    fields.Clear();
                    // minimumSize 0 means no padding, so short lines keep their real field count
                    // for the check below.
                    Find_Fields(str, ',', fields, 0);

                    if (fields.Count < 10) //blank or invalid line
                    {
                        sw.WriteLine(str);
                        continue;
                    }
                    if (fields[2].CompareTo(check) != 0) //has C code in it
                    {
                        sw.WriteLine(str);
                        continue;
                    }
                    wgcioCount++;
                    int dot = fields[5].IndexOf(".", StringComparison.InvariantCultureIgnoreCase);
                    if (dot == -1)
                        throw new Exception("Category.Block not found in item 6 in the line");

                    int len = fields[5].Length;
                    // fields[5] is taken as a quoted Category.Block, with its first and last
                    // characters dropped as the quotes. For "ABC.XYZ" with its quotes (length 9,
                    // dot at 4), Category is Substring(1, 3) = ABC and BlockName is Substring(5,
                    // 3) = XYZ.
                    String Category = fields[5].Substring(1, dot - 1);
                    String BlockName = fields[5].Substring(dot + 1, len - dot - 2);

                    string indexBlock = string.Format("{0}.{1}", Category, BlockName);

                    //capture fields such as 1.THEBLOCK LINEAR_C (what is thesecond item we find)
                    String PostFix = string.Empty;
                    // PostFix is the text after Category.Block in fields[8], found
                    // case-insensitively, without the final character, which is taken as the
                    // closing quote. For a quoted x ABC.XYZ LIN (length 15), stLoc is 3 + 7 = 10
                    // and PostFix is Substring(10, 4) = " LIN"; if only the quote follows, PostFix
                    // stays empty.
                    if (fields[8].IndexOf(indexBlock, StringComparison.InvariantCultureIgnoreCase) > -1)   //if thereis stuff inbetween the block name and the canape settings
                    {
                        int stLoc = fields[8].IndexOf(indexBlock, StringComparison.InvariantCultureIgnoreCase) + indexBlock.Length;
                        if (fields[8].Length - stLoc - 1 > 0) //make sure we're not silly and have a length smaller than zero
                        {
                            PostFix = fields[8].Substring(stLoc, fields[8].Length - stLoc - 1);
                        }
                    }

                    StringBuilder BlockDescription = new StringBuilder();
                    StringBuilder BlockUnits = new StringBuilder();
                    StringBuilder BlockGroup = new StringBuilder();
                    StringBuilder BlockUsage = new StringBuilder();

                    // The builders are new for each line, so a block with no row in the table
                    // leaves all four empty.
                    Extract_Data(dtDataBaseInfo, Category, BlockName, BlockDescription, BlockUnits, BlockGroup, BlockUsage, isGap3);

                    //and get the blocks description, units, group and usage fields
                    var gapDescription = new BlockBuilder.gapBlockDescription();
                    gapDescription.description = BlockDescription.ToString();
                    gapDescription.group = BlockGroup.ToString();
                    gapDescription.units = BlockUnits.ToString();
                    gapDescription.usage = BlockUsage.ToString();

                    try
                    {
                        // Add throws on a key already present, so the first line seen for a
                        // Category.Block keeps its entry, including entries from an earlier file
                        // or from the caller.
                        gapNameDictionary.Add(indexBlock, gapDescription);
                    }
                    catch (Exception )  //ignore the exception, if it still doesn't exist, the dictionary will produce an error when it is fed into a WGCIO sheet. 
                    {
                    }

                    // The line is rebuilt only when a description was found, or units were found
                    // and units are wanted; otherwise it is copied as read. A found description
                    // starts the rebuild even when checkBoxDesc is false.
                    if ((BlockDescription.Length > 0) || ((BlockUnits.Length > 0) & checkBoxUnits))
                    {
                        StringBuilder output = new StringBuilder();

                        // The prefix runs from after the first character of fields[8] up to and
                        // including its first space, and is written after a new opening quote
                        // followed by one more space.
                        int space = fields[8].IndexOf(" ");
                        if (space > -1)
                        {
                            string prefix = fields[8].Substring(1, space);
                            output.AppendFormat("\"{0} ", prefix); //Canape Settings
                        }

                        // Each selected, non-empty value is appended after a dash, in the fixed
                        // order description, units, group, usage.
                        if ((checkBoxDesc) && (BlockDescription.Length > 0))
                        {
                            output.AppendFormat("-{0}", BlockDescription);
                        }
                        if ((checkBoxUnits) && (BlockUnits.Length > 0))
                        {
                            output.AppendFormat("-{0}", BlockUnits);
                        }
                        if ((checkBoxGroup) && (BlockGroup.Length > 0))
                        {
                            output.AppendFormat("-{0}", BlockGroup);
                        }
                        if ((checkBoxUsage) && (BlockUsage.Length > 0))
                        {
                            output.AppendFormat("-{0}", BlockUsage);
                        }

                        if (PostFix.Length > 0)  //add back in the after colon canape settings for this channel.
                        {
                            output.Append(PostFix);
                        }

                        // The replacements start at index 1 and run to the end, so only the opening
                        // quote is never changed. The length is taken again for each call, so for
                        // example a "deg " replacement widens the later range.
                        output.Replace("°", "deg ", 1, output.Length - 1);
                        output.Replace(",", ";", 1, output.Length - 1);   //There shouldn't be any commas in from this line since it is a comma seperated files.
                        // Quote doubling runs before the closing quote is appended, so that quote
                        // stays single.
                        output.Replace("\"", "\"\"", 1, output.Length - 1);
                        output.Append("\"");
                        // fields[8] is swapped in place so every other field keeps its position.
                        fields.RemoveAt(8);  //remove Canape Code
                        fields.Insert(8, output.ToString());
                        if (writeUsageInColumn1)
                        {
                            // Column 0 then holds the usage text, which can be empty.
                            fields.RemoveAt(0); //remove cat.block
                            fields.Insert(0, BlockUsage.ToString());  //Use usage in column1 instead of C866, C1750, etc in column one.
                        }
                        // Every field, the last one included, is followed by a comma, so a rebuilt
                        // line always ends in one; since Find_Fields drops one trailing empty
                        // field, an input line ending in a single comma keeps that shape.
                        foreach (String s in fields)
                        {
                            sw.Write(s);
                            sw.Write(",");
                        }

                        sw.WriteLine("");
                    }
                    else
                    {
                        sw.WriteLine(str);
                    }

                    fields.Clear();
                }

                // The reader and writer are closed here on success, so the caller must not use
                // them afterwards.
                sw.Flush();  //finish writing this temp file
                sw.Close();
                sr.Close();
                return true;
            }
            catch (Exception ex)
            {
                // On any error, the output written so far is flushed and kept, the rest of the
                // input file is not copied, and the caller is told it failed.
                MessageBox.Show(String.Format("Failed getting the data from {0} on line {1}. Error: {2}.", (sr.BaseStream as FileStream).Name, currentLine, ex.Message), "Spreadsheet Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                // Both streams are closed on failure too, so they belong to this method once
                // passed in, whichever way it ends.
                sw.Flush();
                sw.Close();
                sr.Close();
                return false;
            }
        }   
    }    
}
