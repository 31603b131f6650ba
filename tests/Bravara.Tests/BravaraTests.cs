/*
 * Checks the Bravara helpers that the jobs rest on: exporting a Janus grid to a DataSet and then
 * to an .xlsx file, the start-up upgrade of the database, the next-id helpers, FunQry on a failing
 * statement, the national code and Shamsi date checks, the levy month shares and the Persian
 * spelling used in searches. The database tests call SignIn first, because the village they work
 * on is held in the static ClsFunction.code_dy. The tests share one database, so a test that adds
 * its own rows deletes them again.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Bravara;
using Xunit;

// The rules Bravara's jobs rest on, as the program runs after Fensaro's sign-in.
public class BravaraTests
{
    /// <summary>
    /// The village code is set after Session.SignIn, so the helpers under test read this value.
    /// </summary>
    static void SignIn(string codeDy)
    {
        Session.SignIn();
        ClsFunction.code_dy = codeDy;
    }

    [Fact]
    public void GridIsExportedToExcelWithItsVisibleColumns()
    {
        var grid = new Janus.Windows.GridEX.GridEX();
        var form = new Form();
        form.Controls.Add(grid);
        form.Show();
        var dt = new DataTable();
        dt.Columns.Add("Id"); dt.Columns.Add("Name"); dt.Columns.Add("Hidden");
        dt.Rows.Add("1", "علی", "x"); dt.Rows.Add("2", "رضا", "y");
        grid.DataSource = dt;
        grid.RetrieveStructure();
        grid.RootTable.Columns["Name"].Caption = "نام";
        grid.RootTable.Columns["Hidden"].Visible = false;
        string file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") + ".xlsx");

        DataSet ds = ClsFunction.GetDataSetFromJanusGridEx(grid, "");
        // Of the three columns, Hidden is invisible and is left out, and Name is exported under
        // its caption: this gives {"Id", "نام"}.
        Assert.Equal(new[] { "Id", "نام" }, ds.Tables[0].Columns.Cast<DataColumn>().Select(c => c.ColumnName).ToArray());
        Assert.Equal(2, ds.Tables[0].Rows.Count);
        Assert.True(CreateExcelFile.CreateExcelDocument(ds, file));
        form.Close();

        using (var fs = File.OpenRead(file))
        {
            var sheet = new NPOI.XSSF.UserModel.XSSFWorkbook(fs).GetSheetAt(0);
            // Row 0 of the sheet holds the captions, so the second data row ("رضا") is row 2, and
            // the hidden third column has no cell at all.
            Assert.Equal("نام", sheet.GetRow(0).GetCell(1).StringCellValue);
            Assert.Equal("رضا", sheet.GetRow(2).GetCell(1).StringCellValue);
            Assert.Null(sheet.GetRow(0).GetCell(2));
        }
    }

    [Fact]
    public void StartUpgradeCreatesTheLevyTablesAndSeedsTheLevyKindsOnce()
    {
        SignIn("04/01/01/01/01");
        ClassCreatData.CreatData();

        DataTable kinds = ClsFunction.FunQry(false, "select Id from Table_ER_ZarayebList order by cast(Id as int)");
        // The levy kinds every village has (the province's own, 15 to 18, only where the first start was in "04").
        Assert.Equal(Enumerable.Range(1, 14).Select(i => i.ToString()), kinds.Rows.Cast<DataRow>().Select(r => r[0].ToString().Trim()).Take(14));
        // The upgrade also adds the Ebtal column to H_Table_Parvane, and this checks that the
        // column is there.
        Assert.Equal(1, ClsFunction.FunQry(false, "select column_name from INFORMATION_SCHEMA.COLUMNS where column_name='Ebtal' and table_name='H_Table_Parvane'").Rows.Count);
        // A second start finds the marker and adds nothing.
        int rows = ClsFunction.FunQry(false, "select * from Table_ER_ZarayebList").Rows.Count;
        ClassCreatData.CreatData();
        Assert.Equal(rows, ClsFunction.FunQry(false, "select * from Table_ER_ZarayebList").Rows.Count);
    }

    [Fact]
    public void NewRecordIdsFollowTheVillagesOwnRows()
    {
        SignIn("01/02/03/04/05");
        ClsFunction.FunQry(false, "insert into Table_EP_Tarif (Id, FormName, Name, code_dy) values ('7', N'test', N'a', '01/02/03/04/05')");
        ClsFunction.FunQry(false, "insert into Table_EP_Tarif (Id, FormName, Name, code_dy) values ('40', N'test', N'b', '09/09/09/09/09')");
        // The village's own highest id is 7, which gives "8". Over all villages it is 40, which
        // gives "41". A non-blank second argument comes back trimmed, so " 12 " gives "12".
        Assert.Equal("8", ClsFunction.MaxId("Table_EP_Tarif", ""));
        Assert.Equal("41", ClsFunction.MaxIdBedomDeh("Table_EP_Tarif", ""));
        Assert.Equal("12", ClsFunction.MaxId("Table_EP_Tarif", " 12 "));
        // The test rows are removed by their FormName, so the next run starts from the same ids.
        ClsFunction.FunQry(false, "delete from Table_EP_Tarif where FormName=N'test'");
    }

    [Fact]
    public void FailingStatementGivesAnEmptyTable()
    {
        SignIn("01/02/03/04/05");
        // The statement fails on a missing table, and FunQry then gives a table with no rows
        // instead of throwing.
        Assert.Equal(0, ClsFunction.FunQry(false, "alter table NoSuchTable add x int").Rows.Count);
    }

    [Theory]
    [InlineData("0499370899", true)]
    [InlineData("0499370898", false)]
    [InlineData("1111111111", false)]
    [InlineData("049937089", false)]
    public void NationalCodeCheckDigit(string code, bool valid)
    {
        // For 0499370899 the first nine digits, weighted 10 down to 2, sum to 266; 266 mod 11 = 2,
        // and since 2 is at least 2 the check digit is 11 - 2 = 9. The last case has only nine
        // digits, and 1111111111 is repeated digits.
        Assert.Equal(valid, Validations.IsValidNationalCode(code));
    }

    [Fact]
    public void ShamsiDatesAreCheckedAndConverted()
    {
        Assert.Equal("1403/01/01", ClsFunction.MiladiToShamsi("2024", "3", "20"));
        Assert.Equal("2024/03/20", ClsFunction.ShamsiTomiladi("1403/01/01"));
        // 1402 is not a leap year, so its Esfand ends on day 29. SehatDate wants two-digit month
        // and day fields, and ShamsiTomiladi gives "" for month 13.
        Assert.True(ClsFunction.SehatDate("1403/12/30"));   // 1403 is a leap year
        Assert.False(ClsFunction.IsDate("1402/12/30"));
        Assert.False(ClsFunction.SehatDate("1403/1/1"));
        Assert.Equal("", ClsFunction.ShamsiTomiladi("1403/13/01"));
    }

    [Fact]
    public void LevyMonthSharesCountTheDaysOfTheShamsiMonth()
    {
        // Starting on day 1 of a 31-day month counts (31 - 1 + 1) / 31 = 1. Ending on day 1 counts
        // 1/31. Esfand 1403 has 30 days, so starting on day 30 counts 1/30.
        Assert.Equal(1.0, ClsFunction.GetMonthShoro(1, 1, "1403"));
        Assert.Equal(1.0 / 31, ClsFunction.GetMonthPayan(1, 1, "1403"), 6);
        Assert.Equal(1.0 / 30, ClsFunction.GetMonthShoro(12, 30, "1403"), 6);
    }

    [Fact]
    public void ArabicLettersAreWrittenAsPersianInSearches()
    {
        // The Arabic ي and ك are written as the Persian ی and ک.
        Assert.Equal("علی کریمی", ClsFunction.toPersianSQL("علي كريمي"));
    }
}
