/*
 * Loads an .xlsx workbook with EPPlus and copies the text of named worksheets into DataTables.
 * Both public ReadExcel overloads lead to GetDataTableEPPlus, and the single-sheet overload wraps
 * its arguments in one-element lists first. Sheet names, tables and header flags are parallel
 * lists matched by index. Each cell is stored as its displayed text, so every column holds
 * strings.
 */
using OfficeOpenXml;
using System;
using System.Collections.Generic;
using System.Data;
using System.Diagnostics;
using System.IO;
namespace Obtanix.XlsxReadWriteTools {
    public static class XlsxReadWrite {
        /// <summary>
        /// Fills dts[z] from the sheet named sheetNames[z], using hasHeader[z] to decide whether
        /// row 1 supplies the column names.
        /// </summary>
        static void GetDataTableEPPlus(string fileName, List<string> sheetNames, List<DataTable> dts, List<bool> hasHeader) {
            if (fileName == null) throw new ArgumentNullException("fileName");
            if (sheetNames == null) throw new ArgumentNullException("sheetNames");
            if (sheetNames.Count != dts.Count) throw new ArgumentOutOfRangeException("dts", "Different size than number of sheets");
            using (var excelPkg = new ExcelPackage()) {
                ExcelWorksheet sht = null;
                try {
                    // The stream is closed once Load returns, because the package keeps its own
                    // copy of the workbook.
                    using (FileStream fileStream = File.OpenRead(fileName)) {

                        excelPkg.Load(fileStream);
                    }

                    for (int z = 0; z < sheetNames.Count; z++)
                    {
                        //Find the requested worksheet if it exists
                        try
                        {
                            sht = excelPkg.Workbook.Worksheets[sheetNames[z]];
                        }
                        catch (Exception)
                        {
                            sht = excelPkg.Workbook.Worksheets[sheetNames[z]];
                        }
                        // Clear removes rows but keeps columns, so a table passed in must not
                        // already hold columns with the names added below, or Columns.Add throws.
                        dts[z].Clear();
                        //Did we open the sheet?
                        if (sht == null) throw new Exception("Couldn't open the " + sheetNames[z] + " tab of " + fileName + ".");
                        // A sheet with no cells has no dimension: its table stays empty.
                        if (sht.Dimension == null) continue;

                        //Build the DataTable column headers regardless
                        if (hasHeader[z])
                        {
                            // Columns run from 1 to the last used column, even if the used range
                            // starts further right.
                            for (int i = 1; i <= sht.Dimension.End.Column; i++)
                            {
                                string s = sht.Cells[1, i, 1, i].Text;
                                // A blank header gets its 1-based column number as its name, so a
                                // blank third header becomes "3". Repeated header text makes
                                // Columns.Add throw.
                                if (string.IsNullOrEmpty(s))
                                    // If the header is blank create it
                                    dts[z].Columns.Add(string.Format("{0}", i));
                                else
                                    dts[z].Columns.Add(s);
                            }
                        }
                        else
                        {
                            // no header so make one up!
                            for (int i = 0; i < sht.Dimension.End.Column; i++)
                            {
                                // Without a header the names are 0-based, so a three-column sheet
                                // gets "0", "1" and "2".
                                dts[z].Columns.Add(string.Format("{0}", i));
                            }
                        }

                        // now loop them ...
                        for (int r = hasHeader[z] ? 2 : 1; r <= sht.Dimension.End.Row; r++)
                        {
                            // With a header, data starts at row 2.
                            var row = sht.Cells[r, 1, r, sht.Dimension.End.Column];
                            //It's cheaper to add a new row, then set the values!
                            var newRow = dts[z].Rows.Add(new object[] { });
                            // cols counts the cells visited so far in this row and is used only in
                            // the error message.
                            int cols = 0;
                            foreach (ExcelRangeBase cell in row)
                            {
                                cols++;
                                try
                                {
                                    // Excel columns are 1-based and DataTable indexes are 0-based,
                                    // so column C (3) goes to index 2.
                                    newRow[cell.Start.Column - 1] = cell.Text;
                                }
                                catch (Exception)
                                {
                                    throw new Exception(string.Format("Failed to read column {0} of row {1} of sheet {2} of {3}", cols, r, sheetNames[z], fileName));
                                }
                            }
                        }
                    }
                }
                catch (Exception exc) {
                    {
                        // Writes the stack trace to debug output, then `throw;` rethrows the
                        // original exception with its stack unchanged.
                        Debug.WriteLine("Couldn't open the " + fileName + ".");
                        Debug.WriteLine(string.Format("  Stack dump {0}.", exc.StackTrace));
                        throw;
                    }
                }
                finally {
                    if (sht!=null) sht.Dispose();
                }
            }
            return;
        }
        /// <summary>
        /// Checks for null lists before delegating, because the reader calls dts.Count before it
        /// checks anything else.
        /// </summary>
        public static void ReadExcel(string fileName, List<string> sheetNames, List<DataTable> dts, List<bool> hasHeaders)
        {
            try
            {
                if (dts == null) throw new ArgumentNullException("dts");
                if (sheetNames == null) throw new ArgumentNullException("sheetNames");
                if (hasHeaders == null) throw new ArgumentNullException("hasHeaders");
                GetDataTableEPPlus(fileName, sheetNames, dts, hasHeaders);
            } catch { throw; }
        }
        /// <summary>
        /// The table is filled in place, so the caller reads the results from dt.
        /// </summary>
        public static void ReadExcel(string fileName, string sheetName, bool hasHeader, DataTable dt) {
            try
            {
                if (dt == null) throw new ArgumentNullException("dt");
                if (sheetName == null) throw new ArgumentNullException("sheetName");

                List<string> sheetNames = new List<string>();
                List<DataTable> dts = new List<DataTable>();
                List<bool> hasHeaders = new List<bool>();

                sheetNames.Add(sheetName);
                dts.Add(dt);
                hasHeaders.Add(hasHeader);
                ReadExcel(fileName,sheetNames,dts, hasHeaders);
            } catch { throw; }
        }
    }
}
