/*
 * Each test gets a fresh temp workbook, built in the constructor and deleted in Dispose, with
 * three sheets. IO has a header row with B1 left blank and one data row. Tabs has a single row and
 * no header. Empty has no cells. The tests read these sheets into DataTables to check how columns
 * are named with and without a header row, that values come back as strings, and that asking for a
 * missing sheet throws.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using Obtanix.XlsxReadWriteTools;
using OfficeOpenXml;
using Xunit;

namespace Suite.Tests
{
    public class XlsxReadWriteTests : IDisposable
    {
        readonly string file = Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".xlsx");

        public XlsxReadWriteTests()
        {
            using (var pkg = new ExcelPackage())
            {
                var io = pkg.Workbook.Worksheets.Add("IO");
                io.Cells["A1"].Value = "Name";
                io.Cells["C1"].Value = "Units";
                io.Cells["A2"].Value = "AI_1";
                io.Cells["B2"].Value = 5;
                io.Cells["C2"].Value = "rpm";
                var tabs = pkg.Workbook.Worksheets.Add("Tabs");
                tabs.Cells["A1"].Value = "MAIN";
                tabs.Cells["B1"].Value = "SYS";
                pkg.Workbook.Worksheets.Add("Empty");
                pkg.SaveAs(new FileInfo(file));
            }
        }

        public void Dispose() => File.Delete(file);

        [Fact]
        public void OneSheetWithHeaderNamesBlankHeaderByColumnNumber()
        {
            var dt = new DataTable();
            XlsxReadWrite.ReadExcel(file, "IO", true, dt);
            // The blank header cell B1 becomes the column named "2", its one-based column number.
            Assert.Equal(new[] { "Name", "2", "Units" }, dt.Columns.Cast<DataColumn>().Select(c => c.ColumnName));
            // The number 5 comes back as the string "5".
            Assert.Equal(new object[] { "AI_1", "5", "rpm" }, dt.Rows[0].ItemArray);
            Assert.Single(dt.Rows);
        }

        [Fact]
        public void SeveralSheetsWithoutHeaderNumberColumnsFromZeroAndAnEmptySheetGivesAnEmptyTable()
        {
            var dts = new List<DataTable> { new DataTable(), new DataTable(), new DataTable() };
            // The flags match the sheets by position: Tabs is read with no header row.
            XlsxReadWrite.ReadExcel(file, new List<string> { "IO", "Tabs", "Empty" }, dts, new List<bool> { true, false, true });
            Assert.Equal("rpm", dts[0].Rows[0]["Units"]);
            // Without a header, columns are named from "0", so column B is "1". Row 1 stays as
            // data, which gives Tabs its single row.
            Assert.Equal("SYS", dts[1].Rows[0]["1"]);
            Assert.Single(dts[1].Rows);
            Assert.Empty(dts[2].Rows);
        }

        [Fact]
        public void MissingSheetThrows()
        {
            // Assert.Throws requires the exact type Exception, and the message must name the
            // missing sheet.
            var e = Assert.Throws<Exception>(() => XlsxReadWrite.ReadExcel(file, "Nope", true, new DataTable()));
            Assert.Contains("Nope", e.Message);
        }
    }
}
