using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Text;

using OfficeOpenXml;

namespace Keystone
{
    /// <summary>
    /// Block description holder, unique cat_block names and the sheet writer shared by the
    /// dynamic IO, GAP to GAP and XGAP builders.
    /// </summary>
    class BlockBuilder
    {
        /// <summary>
        /// The description, units, group and usage fields of one GAP block.
        /// </summary>
        public class gapBlockDescription
        {
            public string description = "";
            public string units = "";
            public string group = "";
            public string usage = "";

            public gapBlockDescription()
            {
            }

            public gapBlockDescription(gapBlockDescription other)
            {
                description = other.description;
                units = other.units;
                group = other.group;
                usage = other.usage;
            }
        }

        /// <summary>
        /// Cuts name to maxFieldLength characters, then, while the list already holds it, puts a
        /// running number in place of its last characters, so the name differs from every name in
        /// names. The name is changed in place.
        /// </summary>
        public static void Make_Unique_Cat_Blk(StringBuilder name, List<string> names, int maxFieldLength)
        {
            if (name.Length > maxFieldLength)
                name.Length = maxFieldLength;

            string baseName = name.ToString();
            for (int n = 1; names.Contains(name.ToString()); n++)
            {
                string number = n.ToString();
                name.Clear();
                name.Append(baseName.Substring(0, Math.Min(baseName.Length, maxFieldLength - number.Length)));
                name.Append(number);
            }
        }

        /// <summary>
        /// Writes dt into the named sheet of an existing .xlsx, column names in row 1 and the rows
        /// from row 2, and keeps the workbook's other sheets. Throws when the workbook can't be
        /// read or written or has no such sheet.
        /// </summary>
        public static void WriteExcelTab(string workbook, string sheetName, DataTable dt)
        {
            using (ExcelPackage pck = new ExcelPackage())
            {
                //Open the Excel file and load it to the Package
                using (var stream = File.OpenRead(workbook))
                {
                    pck.Load(stream);
                }

                ExcelWorksheet ws = pck.Workbook.Worksheets[sheetName];

                ws.Cells["A1"].LoadFromDataTable(dt, true);

                //Save your file
                File.WriteAllBytes(workbook, pck.GetAsByteArray());
            }
        }
    }
}
