/*
 * Loads the Table_AR_MohasebeFardiParvane rows for Noe values 8 through 15 into one Janus GridEX
 * grid each, Dg8 to Dg15. The rows are filtered by the Avarez id held in TAvarez.Tag, by
 * ClsFunction.code_dy and, when ChSal is checked, by the year taken from
 * Fensaro.set_data.date_roze. Every method builds the same column list through ClsFunction.FunQry
 * and rewrites coded cells into fixed Persian labels in memory: column 7 (Shart_T) in all of them,
 * and also column 6 (Noe) in dgshow9, dgshow10 and dgshow13. The table is then bound read-only
 * with no sort keys, the current row is set from the shared dgcount field, and any filter left in
 * the grid is cleared. Nothing is written back to the database; only the bound DataTable holds the
 * labels.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Data.SqlClient;
using System.Net.Mail;
using Miritor;
using Janus.Windows.GridEX.EditControls;
using System.Drawing.Drawing2D;
using System.Web;
using Janus.Windows.GridEX;
using Fensaro;
using Microsoft.Office.Interop.Word;
using DevComponents.DotNetBar;
using System.Runtime.Serialization.Formatters.Binary;
using System.ServiceModel;
using DevComponents.DotNetBar.Controls;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Shows the Noe=8 rows in Dg8 and gives labels only to the Shart_T column. The label loop
        /// runs outside any try block, so an exception while mapping leaves Dg8 bound to its old
        /// data and propagates to the caller.
        /// </summary>
        public void dgshow8()
        {
            // Stays empty unless ChSal is checked, so by default rows of every year are listed.
            // When it is set, the clause is appended after the code_dy test, which is why it
            // carries its own leading and trailing spaces.
            var strSal = "";
            // The year is the first four characters of date_roze. With a year part YYYY, the
            // clause keeps rows whose TDate2 lies from 'YYYY/01/01' to 'YYYY/12/30' inclusive,
            // compared with quoted literals. Substring(0, 4) throws if date_roze is shorter than
            // four characters.
            if (ChSal.Checked == true)
                strSal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            // This empty table is discarded as soon as FunQry returns its own table.
            var Dt = new System.Data.DataTable();
            // Column order matters because the label loops address cells by position: index 6 is
            // Noe (Co1_2 cast to nvarchar(10), so it is a string column that can take a text
            // label) and index 7 is Shart_T. Adding a column before them shifts both. Avarez and
            // the other lookups are scalar subqueries, so each must find at most one row. Mab
            // comes from TSumAvarez here, and MabKol and MabP both repeat TMabkol2. Quotes in
            // TAvarez.Tag are doubled so the id stays inside its literal. Rows come back ordered
            // by Id.
            Dt = ClsFunction.FunQry(false, "select " +
                "TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and " +
                "code_dy='" + ClsFunction.code_dy + "') as Avarez ,cast( Co1_2 as nvarchar(10)) as Noe ,Shart_T, cast(0 as nvarchar(10)) as " + 
                "NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TSumAvarez  AS Mab,'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 " +
                "as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as " +
                "MabP,MohatPay from Table_AR_MohasebeFardiParvane where  Noe=8" +
                " and  Avarez='" + TAvarez.Tag.ToString().Replace("'", "''") + "'" + 
                "and  code_dy='" + ClsFunction.code_dy + "' " + strSal + " order by Id");
            // Walks every returned row. On an empty table the test 0 <= -1 is false and the loop
            // does nothing.
            int i = 0;
            while (i <= Dt.Rows.Count - 1)
            {
                // Shart_T codes 0 to 3 each get a fixed label, compared as trimmed text, so ' 1'
                // also matches. Each test reads the cell again, but no label equals a code, so a
                // cell is changed at most once. Any other value, such as '5' or an empty cell, is
                // left as it is.
                if (Dt.Rows[i][7].ToString().Trim() == "0")
                {
                    Dt.Rows[i][7] = "افراد بهزیستی";
                }

                if (Dt.Rows[i][7].ToString().Trim() == "1")
                {
                    Dt.Rows[i][7] = "کمیته امداد";
                }

                if (Dt.Rows[i][7].ToString().Trim() == "2")
                {
                    Dt.Rows[i][7] = "مجوز شورا";
                }

                if (Dt.Rows[i][7].ToString().Trim() == "3")
                {
                    Dt.Rows[i][7] = "ندارد";
                }

                i++;
            }

            try
            {
                // Detaches the previous table before the new one is bound. Any exception the grid
                // throws here is ignored.
                Dg8.DataSource = null;
            }
            catch
            {
            }

            Dg8.DataSource = Dt;
            // Makes the grid read-only and drops sort keys, so rows keep the Id order from the
            // query rather than a sort left over from an earlier view.
            Dg8.RootTable.AllowEdit = InheritableBoolean.False;
            Dg8.RootTable.SortKeys.Clear();
            // dgcount is a field shared by all these methods. A value of 1 moves the current row
            // to the last row and 0 sets Row to -3; any other value leaves the row position alone.
            // Errors from either assignment are swallowed.
            if (dgcount == 1)
            {
                try
                {
                Dg8.Row = Dg8.RowCount - 1;
                
}
                catch
                {
                }
            }

            if (dgcount == 0)
            {
                try
                {
                Dg8.Row = -3;
                }
                catch
                {
                }
            }

            // Empties each filter-row cell and then removes the root filter condition, so a filter
            // typed against the previous data cannot hide rows of the new table. If an exception
            // occurs, the clearing stops at that column without raising.
            try
            {
                int J = 0;
                while (J < Dg8.RootTable.Columns.Count)
                {
                    Dg8.FilterRow.Cells[J].Value = null;
                    J++;
                }

                Dg8.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }

        /// <summary>
        /// Same flow as dgshow8 for the Noe=9 rows in Dg9, but it also turns Noe codes 0 to 22 into
        /// labels. The whole rewrite sits inside a try block, so an exception stops the mapping at
        /// that row, leaves the later rows with raw codes and still binds the table.
        /// </summary>
        public void dgshow9()
        {
            // Optional year clause, built exactly as in dgshow8 from the state of ChSal at the
            // time of the call.
            var strSal = "";
            if (ChSal.Checked == true)
                strSal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            var Dt = new System.Data.DataTable();
            // Same column list as dgshow8, including Mab from TSumAvarez, with Noe=9 as the only
            // change; indexes 6 and 7 are again Noe and Shart_T.
            Dt = ClsFunction.FunQry(false, "select " +
                "TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and " +
                "code_dy='" + ClsFunction.code_dy + "') as Avarez ,cast( Co1_2 as nvarchar(10)) as Noe ,Shart_T, cast(0 as nvarchar(10)) as " +
                "NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TSumAvarez  AS Mab,'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 " +
                "as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as " +
                "MabP,MohatPay from Table_AR_MohasebeFardiParvane where  Noe=9" +
                " and  Avarez='" + TAvarez.Tag.ToString().Replace("'", "''") + "'" +
                "and  code_dy='" + ClsFunction.code_dy + "' " + strSal + " order by Id");
            try
            {
                // The loop itself would already run zero times on an empty table; this check only
                // skips entering it.
                if (Dt.Rows.Count > 0)
                    {
                        int i = 0;
                        while (i <= Dt.Rows.Count - 1)
                        {
                            // Noe codes 0 to 22 each map to one label. Whole trimmed strings are
                            // compared, so '10' does not match the '1' test and gets its own label
                            // further down. A code above 22, or any text not in the list, keeps
                            // its original value.
                            if (Dt.Rows[i][6].ToString().Trim() == "0")
                            {
                                Dt.Rows[i][6] = "جایگاههای فروش مواد نفتی و نظایر آن";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "1")
                            {
                                Dt.Rows[i][6] = "خواربار، خشکبار، تره بار، لبنیات و نظایر آن";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "2")
                            {
                                Dt.Rows[i][6] = "انواع اغذیه، رستوران ها و قصابی ها، قنادی ها، نانوایی ها و نظایر آن";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "3")
                            {
                                Dt.Rows[i][6] = "فروشندگان لوازم خانگی و صنعتی و صنایع دستی و نظایر آن";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "4")
                            {
                                Dt.Rows[i][6] = "تالارهای پذیرایی";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "5")
                            {
                                Dt.Rows[i][6] = "فروشندگان پوشاک، قماش کیف و کفش و نظایر آن";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "6")
                            {
                                Dt.Rows[i][6] = "خدمات عمومی و نظایر آن";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "7")
                            {
                                Dt.Rows[i][6] = "خدمات اتومبیل شامل تعمیرگاه‌ها و امثال آن همچنین خدمات حمل و نقل شخصی و آژانس";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "8")
                            {
                                Dt.Rows[i][6] = "تعمیرکاران لوازم برقی، الکتریکی، صوتی و تصویری و نظایر آن";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "9")
                            {
                                Dt.Rows[i][6] = "فروشندگان قطعات اتومبیل و موتورسیکلت و نظایر آن";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "10")
                            {
                                Dt.Rows[i][6] = "شال کوبی و کمباین های مخصوص برداشت گندم";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "11")
                            {
                                Dt.Rows[i][6] = "مصالح ساختمانی و ابزارآلات و نظایر آن";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "12")
                            {
                                Dt.Rows[i][6] = "سایر مشاغل";
                            }
                            if (Dt.Rows[i][6].ToString().Trim() == "13")
                            {
                                Dt.Rows[i][6] = "صنف مشاورین املاک و خودرو و نظایر آنها";
                            }
                            if (Dt.Rows[i][6].ToString().Trim() == "14")
                            {
                                Dt.Rows[i][6] = "بانک های دولتی و خصوصی ،صندوق های قرض الحسنه و مسسات مالی و اعتباری";
                            }
                            if (Dt.Rows[i][6].ToString().Trim() == "15")
                            {
                                Dt.Rows[i][6] = "عوارض شغلی سالیانه محل فعالیت فعالان اقتصادی(مشمول وغیر مشمول صنفی)";
                            }
                            if (Dt.Rows[i][6].ToString().Trim() == "16")
                            {
                                Dt.Rows[i][6] = "خدمات عمومی و پزشکی و نظایر آن";
                            }
                            if (Dt.Rows[i][6].ToString().Trim() == "17")
                            {
                                Dt.Rows[i][6] = "فروشندگان لوازم تحریر";
                            }
                            if (Dt.Rows[i][6].ToString().Trim() == "18")
                            {
                                Dt.Rows[i][6] = "آرایشی و بهداشتی و نظایر آن";
                            }
                            if (Dt.Rows[i][6].ToString().Trim() == "19")
                            {
                                Dt.Rows[i][6] = "درودگران";
                            }
                            if (Dt.Rows[i][6].ToString().Trim() == "20")
                            {
                                Dt.Rows[i][6] = "سازندگان مبل، صندلی،صنایع فلزی و نظایر آن";
                            }
                            if (Dt.Rows[i][6].ToString().Trim() == "21")
                            {
                                Dt.Rows[i][6] = "کلیه خدمات کشاورزی";
                            }
                            if (Dt.Rows[i][6].ToString().Trim() == "22")
                            {
                                Dt.Rows[i][6] = "فروشندگان طلا،جواهر و ساعت";
                            }
                            // Shart_T in column 7 gets the same four labels as in dgshow8. The two
                            // columns are checked independently, so one row can have both cells
                            // rewritten before i advances.
                            if (Dt.Rows[i][7].ToString().Trim() == "0")
                            {
                                Dt.Rows[i][7] = "افراد بهزیستی";
                            }

                            if (Dt.Rows[i][7].ToString().Trim() == "1")
                            {
                                Dt.Rows[i][7] = "کمیته امداد";
                            }

                            if (Dt.Rows[i][7].ToString().Trim() == "2")
                            {
                                Dt.Rows[i][7] = "مجوز شورا";
                            }

                            if (Dt.Rows[i][7].ToString().Trim() == "3")
                            {
                                Dt.Rows[i][7] = "ندارد";
                            }

                            i++;
                        }

                    }
            }
            catch
            {
            }
            try
            {
                // Unbinds and then rebinds Dg9, with exceptions during unbinding ignored as in
                // dgshow8.
                Dg9.DataSource = null;
            }
            catch
            {
            }

            Dg9.DataSource = Dt;
            Dg9.RootTable.AllowEdit = InheritableBoolean.False;
            Dg9.RootTable.SortKeys.Clear();
            // Current-row handling through dgcount is the same as for Dg8: 1 selects the last row,
            // 0 assigns -3, and other values change nothing.
            if (dgcount == 1)
            {
                try
                {
                    Dg9.Row = Dg9.RowCount - 1;
                }
                catch
                {
                }
            }

            if (dgcount == 0)
            {
                try
                {
                    Dg9.Row = -3;
                }
                catch
                {
                }
            }

            try
            {
                // Clears the filter left from the previous contents column by column, then the
                // root filter condition; errors are ignored.
                int J = 0;
                while (J < Dg9.RootTable.Columns.Count)
                {
                    Dg9.FilterRow.Cells[J].Value = null;
                    J++;
                }

                Dg9.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }

        /// <summary>
        /// Shows the Noe=10 rows in Dg10. Unlike dgshow8 and dgshow9, Mab is read from TMabAvarez2.
        /// Noe has only three labelled codes, mapped together with Shart_T inside a try block as in
        /// dgshow9.
        /// </summary>
        public void dgshow10()
        {
            var strSal = "";
            if (ChSal.Checked == true)
                strSal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            var Dt = new System.Data.DataTable();
            // Column positions match the other methods, so indexes 6 and 7 still point at Noe and
            // Shart_T; only the Mab source differs from dgshow8 and dgshow9.
            Dt = ClsFunction.FunQry(false, "select " +
                "TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and " +
                "code_dy='" + ClsFunction.code_dy + "') as Avarez ,cast( Co1_2 as nvarchar(10)) as Noe ,Shart_T, cast(0 as nvarchar(10)) as " +
                "NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2  AS Mab,'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 " +
                "as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as " +
                "MabP,MohatPay from Table_AR_MohasebeFardiParvane where  Noe=10" +
                " and  Avarez='" + TAvarez.Tag.ToString().Replace("'", "''") + "'" +
                "and  code_dy='" + ClsFunction.code_dy + "' " + strSal + " order by Id");
            try
            {
                if (Dt.Rows.Count > 0)
                    {
                        int i = 0;
                        while (i <= Dt.Rows.Count - 1)
                        {
                            // Noe codes 0, 1 and 2 get labels. For example, '1' becomes the second
                            // label and '3' stays '3'.
                            if (Dt.Rows[i][6].ToString().Trim() == "0")
                            {
                                Dt.Rows[i][6] = "مسکونی";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "1")
                            {
                                Dt.Rows[i][6] = "تجاری";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "2")
                            {
                                Dt.Rows[i][6] = "اداری";
                            }

                            // Shart_T uses the shared four-label mapping on the same row before i
                            // moves on.
                            if (Dt.Rows[i][7].ToString().Trim() == "0")
                            {
                                Dt.Rows[i][7] = "افراد بهزیستی";
                            }

                            if (Dt.Rows[i][7].ToString().Trim() == "1")
                            {
                                Dt.Rows[i][7] = "کمیته امداد";
                            }

                            if (Dt.Rows[i][7].ToString().Trim() == "2")
                            {
                                Dt.Rows[i][7] = "مجوز شورا";
                            }

                            if (Dt.Rows[i][7].ToString().Trim() == "3")
                            {
                                Dt.Rows[i][7] = "ندارد";
                            }

                            i++;
                        }
                    }
            }
            catch
            {
            }
            try
            {
                // Unbinding errors are ignored before Dg10 takes the new table.
                Dg10.DataSource = null;
            }
            catch
            {
            }

            Dg10.DataSource = Dt;
            // Editing is switched off and sort keys are dropped, so the Id order from the query is
            // what the user sees.
            Dg10.RootTable.AllowEdit = InheritableBoolean.False;
            Dg10.RootTable.SortKeys.Clear();
            // dgcount chooses the current row the same way as for the other grids.
            if (dgcount == 1)
            {
                try
                {
                    Dg10.Row = Dg10.RowCount - 1;
                }
                catch
                {
                }
            }

            if (dgcount == 0)
            {
                try
                {
                    Dg10.Row = -3;
                }
                catch
                {
                }
            }

            try
            {
                // Each filter cell is emptied and the filter condition removed, so every newly
                // loaded row is visible.
                int J = 0;
                while (J < Dg10.RootTable.Columns.Count)
                {
                    Dg10.FilterRow.Cells[J].Value = null;
                    J++;
                }

                Dg10.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }

        /// <summary>
        /// Shows the Noe=11 rows in Dg11 with labels for Shart_T only. As in dgshow8, the label
        /// loop is unguarded, so an exception there ends the method before Dg11 is rebound.
        /// </summary>
        public void dgshow11()
        {
            var strSal = "";
            if (ChSal.Checked == true)
                strSal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            var Dt = new System.Data.DataTable();
            // Mab is read from TMabAvarez2, as in every method from dgshow10 on.
            Dt = ClsFunction.FunQry(false, "select " +
                "TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and " +
                "code_dy='" + ClsFunction.code_dy + "') as Avarez ,cast( Co1_2 as nvarchar(10)) as Noe ,Shart_T, cast(0 as nvarchar(10)) as " +
                "NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2  AS Mab,'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 " +
                "as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as " +
                "MabP,MohatPay from Table_AR_MohasebeFardiParvane where  Noe=11" +
                " and  Avarez='" + TAvarez.Tag.ToString().Replace("'", "''") + "'" + 
                "and  code_dy='" + ClsFunction.code_dy + "' " + strSal + " order by Id");
            int i = 0;
            while (i <= Dt.Rows.Count - 1)
            {
                // Shart_T codes 0 to 3 become labels. Noe in column 6 keeps the code text produced
                // by the cast.
                if (Dt.Rows[i][7].ToString().Trim() == "0")
                {
                    Dt.Rows[i][7] = "افراد بهزیستی";
                }

                if (Dt.Rows[i][7].ToString().Trim() == "1")
                {
                    Dt.Rows[i][7] = "کمیته امداد";
                }

                if (Dt.Rows[i][7].ToString().Trim() == "2")
                {
                    Dt.Rows[i][7] = "مجوز شورا";
                }

                if (Dt.Rows[i][7].ToString().Trim() == "3")
                {
                    Dt.Rows[i][7] = "ندارد";
                }

                i++;
            }

            try
            {
                // Rebinding comes before row selection and filter clearing, so both of those act
                // on the new table.
                Dg11.DataSource = null;
            }
            catch
            {
            }

            Dg11.DataSource = Dt;
            Dg11.RootTable.AllowEdit = InheritableBoolean.False;
            Dg11.RootTable.SortKeys.Clear();
            // A value of 1 puts the current row on the last row; because of the order by Id, that
            // is the row with the highest Id.
            if (dgcount == 1)
            {
                try
                {
                    Dg11.Row = Dg11.RowCount - 1;
                }
                catch
                {
                }
            }

            if (dgcount == 0)
            {
                try
                {
                    Dg11.Row = -3;
                }
                catch
                {
                }
            }

            try
            {
                int J = 0;
                // The loop bound is the column count of the new table, so every filter cell of the
                // current layout is cleared.
                while (J < Dg11.RootTable.Columns.Count)
                {
                    Dg11.FilterRow.Cells[J].Value = null;
                    J++;
                }

                Dg11.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }

        /// <summary>
        /// Same as dgshow11 for the Noe=12 rows and Dg12: Shart_T labels only, an unguarded loop
        /// and Mab from TMabAvarez2.
        /// </summary>
        public void dgshow12()
        {
            var strSal = "";
            // The year clause is read from ChSal only when this method runs, so toggling ChSal
            // shows no effect until the method is called again.
            if (ChSal.Checked == true)
                strSal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            var Dt = new System.Data.DataTable();
            Dt = ClsFunction.FunQry(false, "select " +
                "TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and " +
                "code_dy='" + ClsFunction.code_dy + "') as Avarez ,cast( Co1_2 as nvarchar(10)) as Noe ,Shart_T, cast(0 as nvarchar(10)) as " +
                "NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2  AS Mab,'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 " +
                "as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as " +
                "MabP,MohatPay from Table_AR_MohasebeFardiParvane where  Noe=12" +
                " and  Avarez='" + TAvarez.Tag.ToString().Replace("'", "''") + "'" +
                "and  code_dy='" + ClsFunction.code_dy + "' " + strSal + " order by Id");
            int i = 0;
            while (i <= Dt.Rows.Count - 1)
            {
                // Same four Shart_T labels; unmatched values stay as they are.
                if (Dt.Rows[i][7].ToString().Trim() == "0")
                {
                    Dt.Rows[i][7] = "افراد بهزیستی";
                }

                if (Dt.Rows[i][7].ToString().Trim() == "1")
                {
                    Dt.Rows[i][7] = "کمیته امداد";
                }

                if (Dt.Rows[i][7].ToString().Trim() == "2")
                {
                    Dt.Rows[i][7] = "مجوز شورا";
                }

                if (Dt.Rows[i][7].ToString().Trim() == "3")
                {
                    Dt.Rows[i][7] = "ندارد";
                }

                i++;
            }

            try
            {
                // Unbinding is attempted first, and any grid exception is swallowed.
                Dg12.DataSource = null;
            }
            catch
            {
            }

            Dg12.DataSource = Dt;
            Dg12.RootTable.AllowEdit = InheritableBoolean.False;
            Dg12.RootTable.SortKeys.Clear();
            // dgcount 1 selects the last row and dgcount 0 assigns -3; errors are ignored.
            if (dgcount == 1)
            {
                try
                {
                    Dg12.Row = Dg12.RowCount - 1;
                }
                catch
                {
                }
            }

            if (dgcount == 0)
            {
                try
                {
                    Dg12.Row = -3;
                }
                catch
                {
                }
            }

            try
            {
                // Clears per-column filters and the overall filter condition of Dg12.
                int J = 0;
                while (J < Dg12.RootTable.Columns.Count)
                {
                    Dg12.FilterRow.Cells[J].Value = null;
                    J++;
                }

                Dg12.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }

        /// <summary>
        /// Shows the Noe=13 rows in Dg13, mapping Noe codes 0 to 4 and Shart_T inside a try block,
        /// as dgshow10 does for its three codes.
        /// </summary>
        public void dgshow13()
        {
            var strSal = "";
            if (ChSal.Checked == true)
                strSal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            var Dt = new System.Data.DataTable();
            // Matches the dgshow10 query apart from Noe=13, so column positions and the Mab source
            // are unchanged.
            Dt = ClsFunction.FunQry(false, "select " +
                "TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and " +
                "code_dy='" + ClsFunction.code_dy + "') as Avarez ,cast( Co1_2 as nvarchar(10)) as Noe ,Shart_T, cast(0 as nvarchar(10)) as " +
                "NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh',TMabAvarez2  AS Mab,'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 " +
                "as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as " +
                "MabP,MohatPay from Table_AR_MohasebeFardiParvane where  Noe=13" +
                " and  Avarez='" + TAvarez.Tag.ToString().Replace("'", "''") + "'" +
                "and  code_dy='" + ClsFunction.code_dy + "' " + strSal + " order by Id");
            try
            {
                if (Dt.Rows.Count > 0)
                    {
                        int i = 0;
                        while (i <= Dt.Rows.Count - 1)
                        {
                            // Noe codes 0 to 4 each get one label; codes outside that range are
                            // left as they are.
                            if (Dt.Rows[i][6].ToString().Trim() == "0")
                            {
                                Dt.Rows[i][6] = "تجاری";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "1")
                            {
                                Dt.Rows[i][6] = "مسکونی و اداری";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "2")
                            {
                                Dt.Rows[i][6] = "صنعتی - کارگاهی- خدماتی- آموزشی- بهداشتی- درمانی- تفریحی- ورزشی- فرهنگی- هتلداری- گردشگری- حمل ونقل – انبار- پارکینگ عمومی ( توقفگاه ) و...";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "3")
                            {
                                Dt.Rows[i][6] = "کشاورزی ( دامداری ، دامپروری ، پرورش طیور و آبزیان ، پرورش گل وگیاه و....";
                            }

                            if (Dt.Rows[i][6].ToString().Trim() == "4")
                            {
                                Dt.Rows[i][6] = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
                            }

                            // After Noe, the Shart_T cell of the same row gets the shared four
                            // labels.
                            if (Dt.Rows[i][7].ToString().Trim() == "0")
                            {
                                Dt.Rows[i][7] = "افراد بهزیستی";
                            }

                            if (Dt.Rows[i][7].ToString().Trim() == "1")
                            {
                                Dt.Rows[i][7] = "کمیته امداد";
                            }

                            if (Dt.Rows[i][7].ToString().Trim() == "2")
                            {
                                Dt.Rows[i][7] = "مجوز شورا";
                            }

                            if (Dt.Rows[i][7].ToString().Trim() == "3")
                            {
                                Dt.Rows[i][7] = "ندارد";
                            }

                            i++;
                        }
                    }
            }
            catch
            {
            }
            try
            {
                // Old binding is removed before Dg13 takes the new table.
                Dg13.DataSource = null;
            }
            catch
            {
            }

            Dg13.DataSource = Dt;
            Dg13.RootTable.AllowEdit = InheritableBoolean.False;
            Dg13.RootTable.SortKeys.Clear();
            // dgcount sets the current row of Dg13 in the same way as for the other grids.
            if (dgcount == 1)
            {
                try
                {
                    Dg13.Row = Dg13.RowCount - 1;
                }
                catch
                {
                }
            }

            if (dgcount == 0)
            {
                try
                {
                    Dg13.Row = -3;
                }
                catch
                {
                }
            }

            try
            {
                // Removes leftover filters so the freshly loaded rows are not hidden.
                int J = 0;
                while (J < Dg13.RootTable.Columns.Count)
                {
                    Dg13.FilterRow.Cells[J].Value = null;
                    J++;
                }

                Dg13.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }

        /// <summary>
        /// Same as dgshow11 for the Noe=14 rows and Dg14: labels for Shart_T only, and an unguarded
        /// mapping loop.
        /// </summary>
        public void dgshow14()
        {
            var strSal = "";
            if (ChSal.Checked == true)
                strSal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            var Dt = new System.Data.DataTable();
            Dt = ClsFunction.FunQry(false, "select " +
                "TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and " +
                "code_dy='" + ClsFunction.code_dy + "') as Avarez ,cast( Co1_2 as nvarchar(10)) as Noe ,Shart_T, cast(0 as nvarchar(10)) as " +
                "NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2  AS Mab,'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 " +
                "as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as " +
                "MabP,MohatPay from Table_AR_MohasebeFardiParvane where  Noe=14" +
                " and  Avarez='" + TAvarez.Tag.ToString().Replace("'", "''") + "'" +
                "and  code_dy='" + ClsFunction.code_dy + "' " + strSal + " order by Id");
            int i = 0;
            while (i <= Dt.Rows.Count - 1)
            {
                // Shart_T codes 0 to 3 become labels; everything else, including Noe, keeps its
                // queried value.
                if (Dt.Rows[i][7].ToString().Trim() == "0")
                {
                    Dt.Rows[i][7] = "افراد بهزیستی";
                }

                if (Dt.Rows[i][7].ToString().Trim() == "1")
                {
                    Dt.Rows[i][7] = "کمیته امداد";
                }

                if (Dt.Rows[i][7].ToString().Trim() == "2")
                {
                    Dt.Rows[i][7] = "مجوز شورا";
                }

                if (Dt.Rows[i][7].ToString().Trim() == "3")
                {
                    Dt.Rows[i][7] = "ندارد";
                }

                i++;
            }

            try
            {
                // Dg14 is unbound, then rebound, made read-only and cleared of sort keys.
                Dg14.DataSource = null;
            }
            catch
            {
            }

            Dg14.DataSource = Dt;
            Dg14.RootTable.AllowEdit = InheritableBoolean.False;
            Dg14.RootTable.SortKeys.Clear();
            // A dgcount of 1 moves the current row to the last row, in Id order.
            if (dgcount == 1)
            {
                try
                {
                    Dg14.Row = Dg14.RowCount - 1;
                }
                catch
                {
                }
            }

            if (dgcount == 0)
            {
                try
                {
                    Dg14.Row = -3;
                }
                catch
                {
                }
            }

            try
            {
                // Filter cells and the filter condition are cleared after binding.
                int J = 0;
                while (J < Dg14.RootTable.Columns.Count)
                {
                    Dg14.FilterRow.Cells[J].Value = null;
                    J++;
                }

                Dg14.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }

        /// <summary>
        /// Shows the Noe=15 rows in Dg15. This is the only method whose TMasahatK column is not the
        /// stored value: it shows a name looked up in Table_EP_Tarif. Only Shart_T gets labels.
        /// </summary>
        public void dgshow15()
        {
            var strSal = "";
            if (ChSal.Checked == true)
                strSal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            var Dt = new System.Data.DataTable();
            // The TMasahatK subquery looks for the Table_EP_Tarif row whose Id equals the stored
            // TMasahatK, whose FormName equals the fixed N'' literal and whose code_dy matches the
            // trimmed ClsFunction.code_dy. With no match the column is NULL, and more than one
            // match makes SQL Server reject the query. The aliases keep their usual positions, so
            // index 7 is still Shart_T.
            Dt = ClsFunction.FunQry(false, "select " +
                "(SELECT        Name " +
                "FROM            Table_EP_Tarif WHERE        (FormName = N'انواع ادوات') and   code_dy='" + ClsFunction.code_dy.Trim() + "' " +
                "and Id= Table_AR_MohasebeFardiParvane.TMasahatK " +
                " )   as  TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and " +
                "code_dy='" + ClsFunction.code_dy + "') as Avarez ,cast( Co1_2 as nvarchar(10)) as Noe ,Shart_T, cast(0 as nvarchar(10)) as " +
                "NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2  AS Mab,'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 " +
                "as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as " +
                "MabP,MohatPay from Table_AR_MohasebeFardiParvane where  Noe=15" +
                " and  Avarez='" + TAvarez.Tag.ToString().Replace("'", "''") + "'" + 
                "and  code_dy='" + ClsFunction.code_dy + "' " + strSal + " order by Id");
            int i = 0;
            while (i <= Dt.Rows.Count - 1)
            {
                // Shart_T codes 0 to 3 become the shared labels. As in dgshow8, an exception here
                // stops the method before Dg15 is rebound.
                if (Dt.Rows[i][7].ToString().Trim() == "0")
                {
                    Dt.Rows[i][7] = "افراد بهزیستی";
                }

                if (Dt.Rows[i][7].ToString().Trim() == "1")
                {
                    Dt.Rows[i][7] = "کمیته امداد";
                }

                if (Dt.Rows[i][7].ToString().Trim() == "2")
                {
                    Dt.Rows[i][7] = "مجوز شورا";
                }

                if (Dt.Rows[i][7].ToString().Trim() == "3")
                {
                    Dt.Rows[i][7] = "ندارد";
                }

                i++;
            }

            try
            {
                // Unbinding errors are ignored before the new table is attached.
                Dg15.DataSource = null;
            }
            catch
            {
            }

            Dg15.DataSource = Dt;
            Dg15.RootTable.AllowEdit = InheritableBoolean.False;
            Dg15.RootTable.SortKeys.Clear();
            // dgcount 1 selects the last row, dgcount 0 assigns -3, and other values keep the
            // current position.
            if (dgcount == 1)
            {
                try
                {
                    Dg15.Row = Dg15.RowCount - 1;
                }
                catch
                {
                }
            }

            if (dgcount == 0)
            {
                try
                {
                    Dg15.Row = -3;
                }
                catch
                {
                }
            }

            try
            {
                // Clears every filter cell of Dg15 and then its filter condition.
                int J = 0;
                while (J < Dg15.RootTable.Columns.Count)
                {
                    Dg15.FilterRow.Cells[J].Value = null;
                    J++;
                }

                Dg15.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }
    }
}
