using System.Data;
using System.IO;
using NPOI.SS.UserModel;
using NPOI.XSSF.UserModel;

namespace Bravara
{
    /// <summary>
    /// Writes a DataSet to an .xlsx workbook (one sheet per table: a header row of column names, then
    /// the rows as text) for the forms' Excel export; the forms open the file afterwards.
    /// </summary>
    public static class CreateExcelFile
    {
        public static bool CreateExcelDocument(DataSet ds, string excelFilename)
        {
            IWorkbook book = new XSSFWorkbook();
            foreach (DataTable dt in ds.Tables)
            {
                ISheet sheet = book.CreateSheet(string.IsNullOrEmpty(dt.TableName) ? "Sheet" + (book.NumberOfSheets + 1) : dt.TableName);
                sheet.IsRightToLeft = true;
                IRow header = sheet.CreateRow(0);
                for (int c = 0; c < dt.Columns.Count; c++) header.CreateCell(c).SetCellValue(dt.Columns[c].ColumnName);
                for (int r = 0; r < dt.Rows.Count; r++)
                {
                    IRow row = sheet.CreateRow(r + 1);
                    for (int c = 0; c < dt.Columns.Count; c++) row.CreateCell(c).SetCellValue(System.Convert.ToString(dt.Rows[r][c]));
                }
            }
            using (FileStream fs = new FileStream(excelFilename, FileMode.Create, FileAccess.Write))
                book.Write(fs);
            return true;
        }
    }
}
