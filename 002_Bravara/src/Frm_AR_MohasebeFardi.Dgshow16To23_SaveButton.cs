/*
 * Fills eight read-only Janus GridEX grids, Dg16 through Dg23, each with the rows of
 * Table_AR_MohasebeFardiParvane whose Noe equals the grid's number. The rows are filtered by the
 * selected Avarez id held in TAvarez.Tag and by ClsFunction.code_dy, and limited to one year when
 * ChSal is checked. Every dgshow method runs the same sequence: build the optional year clause,
 * run the query through ClsFunction.FunQry, and overwrite numeric code columns in the returned
 * DataTable with text labels, picked by column position. It then rebinds the grid, sets its
 * current row from the shared dgcount field and clears any leftover filter. What a grid shows
 * depends on form state read at call time (ChSal, TAvarez.Tag, dgcount,
 * Fensaro.set_data.date_roze), while the save handler moves focus before calling Save and
 * re-enables TDeh afterwards.
 */
using System;
using System.Data;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : System.Windows.Forms.Form
    {
        #region "Grid Show"

        /// <summary>
        /// Shows Noe=16 records in Dg16. Both the Noe column (index 6) and Shart_T (index 7) are
        /// relabelled, each with codes 0 to 3; any other stored value is shown as it came from the
        /// database.
        /// </summary>
        public void dgshow16()
        {
            // Stays empty unless ChSal is checked, in which case the query returns records of
            // every year for the selected Avarez.
            String strsal = "";

            if (ChSal.Checked == true) //  نمایش همه سال حال حاضر
            {
                // Takes the year from the first four characters of date_roze and compares TDate2
                // as text: if date_roze begins with year Y, TDate2 must lie between "Y/01/01" and
                // "Y/12/30" inclusive. The text comparison orders dates correctly only when they
                // are stored zero-padded as yyyy/mm/dd. Substring throws if date_roze has fewer
                // than four characters.
                strsal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            }



            DataTable Dt1 = new DataTable();

            // The order of the select list fixes the positions the relabel loop uses: 0 TMasahatK,
            // 1 Id, 2 CodeKhanevar, 3 IdShaksh, 4 NameShaksh, 5 Avarez, 6 Noe, 7 Shart_T. Co1_2 is
            // cast to nvarchar so its DataTable column holds strings and can take text labels in
            // place of codes. The correlated subquery replaces the Avarez id with its Name from
            // Table_AR_M_Avarez for the same code_dy. Adding or moving a column before index 7
            // shifts every index below.
            String tag = "select TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + SqlText(ClsFunction.code_dy) + "') as Avarez" +
                " ,cast( Co1_2 as nvarchar(10)) as Noe " +
                ",Shart_T, cast(0 as nvarchar(10)) as  NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2  AS Mab," +
                "'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as MabP,MohatPay" +
                " from Table_AR_MohasebeFardiParvane where " +
                " Noe=16 and  Avarez='" + SqlText(TAvarez.Tag.ToString()) + "'" +
                "and  code_dy='" + SqlText(ClsFunction.code_dy) + "' " + strsal +
                " order by Id";

            // Rows come back in Id order, and the grid keeps that order because its sort keys are
            // cleared after binding.
            Dt1 = ClsFunction.FunQry(false, tag);

            try
            {
                // Any exception inside this block ends relabelling for the remaining rows without
                // notice, for instance if a code column's type rejects a text label. The table is
                // still bound afterwards, with whatever rows were already converted.
                if (Dt1.Rows.Count > 0)
                {
                    for (int i = 0; i <= Dt1.Rows.Count - 1; i++)
                    {
                        // The ifs are independent rather than chained. This works because no label
                        // equals a code digit: once "0" has become a label, the later checks for
                        // "1" to "3" can no longer match. Trim lets a code stored with padding
                        // spaces still match.
                        if (Dt1.Rows[i][6].ToString().Trim() == "0")
                            Dt1.Rows[i][6] = "وانت، نیسان، تریلی با تراکتور";
                        if (Dt1.Rows[i][6].ToString().Trim() == "1")
                            Dt1.Rows[i][6] = "خاور، کمپرسی تک";
                        if (Dt1.Rows[i][6].ToString().Trim() == "2")
                            Dt1.Rows[i][6] = "کمپرسی ده چرخ و بالاتر";
                        if (Dt1.Rows[i][6].ToString().Trim() == "3")
                            Dt1.Rows[i][6] = "تن";




                        // Column 7 is Shart_T. Every grid in this file maps it with this same
                        // four-code label set, though dgshow20 finds it at a different index.
                        if (Dt1.Rows[i][7].ToString().Trim() == "0")
                            Dt1.Rows[i][7] = "افراد بهزیستی";
                        if (Dt1.Rows[i][7].ToString().Trim() == "1")
                            Dt1.Rows[i][7] = "کمیته امداد";
                        if (Dt1.Rows[i][7].ToString().Trim() == "2")
                            Dt1.Rows[i][7] = "مجوز شورا";
                        if (Dt1.Rows[i][7].ToString().Trim() == "3")
                            Dt1.Rows[i][7] = "ندارد";
                    }
                }
            }
            catch
            {
            }



            try
            {
                // Clearing DataSource first makes the grid drop the previous table before the new
                // one is attached. A failure here is ignored, so the new binding below still
                // happens.
                Dg16.DataSource = null;
            }
            catch
            {
            }
            // The grid is bound to the relabelled table itself, so the text written into the code
            // columns is what the user sees.
            Dg16.DataSource = Dt1;
            // Makes every cell read-only, including the code columns that now hold text labels
            // instead of codes.
            Dg16.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            // Removes any sort the user applied, so rows appear in the query's Id order.
            Dg16.RootTable.SortKeys.Clear();
            // dgcount is form-level state read by every dgshow method. A value of 1 moves to the
            // last row, which under Id ordering is the record with the highest Id. On an empty
            // grid RowCount-1 is -1, and any exception from that assignment is swallowed.
            if (dgcount == 1)
            {
                try
                {
                    Dg16.Row = (Dg16.RowCount - 1);
                }
                catch
                {
                }
            }
            // A dgcount of 0 moves the grid to position -3 rather than to a data row. Any other
            // dgcount value leaves whatever position the new binding produced.
            if (dgcount == 0)
            {
                try
                {
                    Dg16.Row = -3;
                }
                catch
                {
                }
            }
            try
            {
                // Clears each filter-row cell and then the table's filter condition, so a filter
                // typed against the previous data cannot hide freshly loaded rows. If the grid has
                // no filter row, the exception is swallowed; since this is the last step, nothing
                // else is skipped.
                for (int I = 0; I < Dg16.RootTable.Columns.Count; I++)
                    Dg16.FilterRow.Cells[I].Value = null;
                Dg16.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }



        /// <summary>
        /// Same flow as dgshow16, for Noe=17 into Dg17 with the same select list and indices. The
        /// Noe column maps only codes 0 to 2 here, so a stored "3" stays a digit.
        /// </summary>
        public void dgshow17()
        {
            String strsal = "";

            if (ChSal.Checked == true) //  نمایش همه سال حال حاضر
            {
                strsal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            }



            DataTable Dt1 = new DataTable();

            String tag = "select TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + SqlText(ClsFunction.code_dy) + "') as Avarez" +
                " ,cast( Co1_2 as nvarchar(10)) as Noe " +
                ",Shart_T, cast(0 as nvarchar(10)) as  NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2  AS Mab," +
                "'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as MabP,MohatPay" +
                " from Table_AR_MohasebeFardiParvane where " +
                " Noe=17 and  Avarez='" + SqlText(TAvarez.Tag.ToString()) + "'" +
                "and  code_dy='" + SqlText(ClsFunction.code_dy) + "' " + strsal +
                " order by Id";

            Dt1 = ClsFunction.FunQry(false, tag);

            try
            {
                if (Dt1.Rows.Count > 0)
                {
                    for (int i = 0; i <= Dt1.Rows.Count - 1; i++)
                    {
                        // Three Noe labels only, unlike dgshow16's four; Shart_T below keeps its
                        // usual four.
                        if (Dt1.Rows[i][6].ToString().Trim() == "0")
                            Dt1.Rows[i][6] = "وانت، نیسان، تریلی با تراکتور";
                        if (Dt1.Rows[i][6].ToString().Trim() == "1")
                            Dt1.Rows[i][6] = "خاور، کمپرسی تک";
                        if (Dt1.Rows[i][6].ToString().Trim() == "2")
                            Dt1.Rows[i][6] = "کمپرسی ده چرخ و بالاتر";


                        if (Dt1.Rows[i][7].ToString().Trim() == "0")
                            Dt1.Rows[i][7] = "افراد بهزیستی";
                        if (Dt1.Rows[i][7].ToString().Trim() == "1")
                            Dt1.Rows[i][7] = "کمیته امداد";
                        if (Dt1.Rows[i][7].ToString().Trim() == "2")
                            Dt1.Rows[i][7] = "مجوز شورا";
                        if (Dt1.Rows[i][7].ToString().Trim() == "3")
                            Dt1.Rows[i][7] = "ندارد";
                    }
                }
            }
            catch
            {
            }



            try
            {
                Dg17.DataSource = null;
            }
            catch
            {
            }
            Dg17.DataSource = Dt1;
            Dg17.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            Dg17.RootTable.SortKeys.Clear();
            if (dgcount == 1)
            {
                try
                {
                    Dg17.Row = (Dg17.RowCount - 1);
                }
                catch
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    Dg17.Row = -3;
                }
                catch
                {
                }
            }
            try
            {
                for (int I = 0; I < Dg17.RootTable.Columns.Count; I++)
                    Dg17.FilterRow.Cells[I].Value = null;
                Dg17.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }
        /// <summary>
        /// Noe=18 into Dg18. The Noe column has a two-code label set, 0 and 1, and any other value
        /// is left as the code.
        /// </summary>
        public void dgshow18()
        {

            String strsal = "";

            if (ChSal.Checked == true) //  نمایش همه سال حال حاضر
            {
                strsal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            }



            DataTable Dt1 = new DataTable();

            String tag = "select TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + SqlText(ClsFunction.code_dy) + "') as Avarez" +
                " ,cast( Co1_2 as nvarchar(10)) as Noe " +
                ",Shart_T, cast(0 as nvarchar(10)) as  NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2  AS Mab," +
                "'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as MabP,MohatPay" +
                " from Table_AR_MohasebeFardiParvane where " +
                " Noe=18 and  Avarez='" + SqlText(TAvarez.Tag.ToString()) + "'" +
                "and  code_dy='" + SqlText(ClsFunction.code_dy) + "' " + strsal +
                " order by Id";

            Dt1 = ClsFunction.FunQry(false, tag);


            try
            {
                if (Dt1.Rows.Count > 0)
                {
                    for (int i = 0; i <= Dt1.Rows.Count - 1; i++)
                    {
                        // Only codes 0 and 1 are mapped for Noe in this grid.
                        if (Dt1.Rows[i][6].ToString().Trim() == "0")
                            Dt1.Rows[i][6] = "کاربری مسکونی";
                        if (Dt1.Rows[i][6].ToString().Trim() == "1")
                            Dt1.Rows[i][6] = "کاربری تجاری صنعتی";

                        if (Dt1.Rows[i][7].ToString().Trim() == "0")
                            Dt1.Rows[i][7] = "افراد بهزیستی";
                        if (Dt1.Rows[i][7].ToString().Trim() == "1")
                            Dt1.Rows[i][7] = "کمیته امداد";
                        if (Dt1.Rows[i][7].ToString().Trim() == "2")
                            Dt1.Rows[i][7] = "مجوز شورا";
                        if (Dt1.Rows[i][7].ToString().Trim() == "3")
                            Dt1.Rows[i][7] = "ندارد";
                    }
                }
            }
            catch
            {
            }



            try
            {
                Dg18.DataSource = null;
            }
            catch
            {
            }
            Dg18.DataSource = Dt1;
            Dg18.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            Dg18.RootTable.SortKeys.Clear();
            if (dgcount == 1)
            {
                try
                {
                    Dg18.Row = (Dg18.RowCount - 1);
                }
                catch
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    Dg18.Row = -3;
                }
                catch
                {
                }
            }
            try
            {
                for (int I = 0; I < Dg18.RootTable.Columns.Count; I++)
                    Dg18.FilterRow.Cells[I].Value = null;
                Dg18.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }
        /// <summary>
        /// Noe=19 into Dg19. The Noe column maps five codes, 0 through 4, with the usual Shart_T
        /// set afterwards.
        /// </summary>
        public void dgshow19()
        {

            String strsal = "";

            if (ChSal.Checked == true) //  نمایش همه سال حال حاضر
            {
                strsal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            }



            DataTable Dt1 = new DataTable();

            String tag = "select TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + SqlText(ClsFunction.code_dy) + "') as Avarez" +
                " ,cast( Co1_2 as nvarchar(10)) as Noe " +
                ",Shart_T, cast(0 as nvarchar(10)) as  NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2  AS Mab," +
                "'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as MabP,MohatPay" +
                " from Table_AR_MohasebeFardiParvane where " +
                " Noe=19 and  Avarez='" + SqlText(TAvarez.Tag.ToString()) + "'" +
                "and  code_dy='" + SqlText(ClsFunction.code_dy) + "' " + strsal +
                " order by Id";

            Dt1 = ClsFunction.FunQry(false, tag);

            try
            {
                if (Dt1.Rows.Count > 0)
                {
                    for (int i = 0; i <= Dt1.Rows.Count - 1; i++)
                    {
                        // First of five independent Noe checks. As elsewhere, the labels never
                        // equal a digit, so no row is relabelled twice.
                        if (Dt1.Rows[i][6].ToString().Trim() == "0")
                            Dt1.Rows[i][6] = "ترمیم ناشی از حفاری آسفالت";
                        if (Dt1.Rows[i][6].ToString().Trim() == "1")
                            Dt1.Rows[i][6] = "ترمیم مسیر بتنی";

                        if (Dt1.Rows[i][6].ToString().Trim() == "2")
                            Dt1.Rows[i][6] = "ترمیم موزاییک و سنگ فرش";

                        if (Dt1.Rows[i][6].ToString().Trim() == "3")
                            Dt1.Rows[i][6] = "ترمیم خاکی";

                        if (Dt1.Rows[i][6].ToString().Trim() == "4")
                            Dt1.Rows[i][6] = "ترمیم ناشی از حفاری با هر عنوان مرتبط با ادرات";

                        if (Dt1.Rows[i][7].ToString().Trim() == "0")
                            Dt1.Rows[i][7] = "افراد بهزیستی";
                        if (Dt1.Rows[i][7].ToString().Trim() == "1")
                            Dt1.Rows[i][7] = "کمیته امداد";
                        if (Dt1.Rows[i][7].ToString().Trim() == "2")
                            Dt1.Rows[i][7] = "مجوز شورا";
                        if (Dt1.Rows[i][7].ToString().Trim() == "3")
                            Dt1.Rows[i][7] = "ندارد";
                    }
                }
            }
            catch
            {
            }


            try
            {
                Dg19.DataSource = null;
            }
            catch
            {
            }
            Dg19.DataSource = Dt1;
            Dg19.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            Dg19.RootTable.SortKeys.Clear();
            if (dgcount == 1)
            {
                try
                {
                    Dg19.Row = (Dg19.RowCount - 1);
                }
                catch
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    Dg19.Row = -3;
                }
                catch
                {
                }
            }
            try
            {
                for (int I = 0; I < Dg19.RootTable.Columns.Count; I++)
                    Dg19.FilterRow.Cells[I].Value = null;
                Dg19.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }

        /// <summary>
        /// Noe=20 into Dg20. Unlike the other methods, this query has no TMasahatK and moves
        /// Shart_T to the end, so every position differs: Noe is at index 5, Zavabet at 15 and
        /// Shart_T at 18.
        /// </summary>
        public void dgshow20()
        {


            String strsal = "";

            if (ChSal.Checked == true) //  نمایش همه سال حال حاضر
            {
                strsal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            }

            DataTable Dt1 = new DataTable();

            // Positions counted from 0: Id, CodeKhanevar, IdShaksh, NameShaksh, Avarez, Noe (5),
            // NoeSayer, ToleHesar, DateAvarez, Sharh, Mab, LastNameTag, DarsadTakhpiph, Takhpiph,
            // MabKol, Zavabet (15), MabP, MohatPay, Shart_T (18).
            String tag = "select Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + SqlText(ClsFunction.code_dy) + "') as Avarez" +
                " ,cast( Co1_2 as nvarchar(10)) as Noe " +
                ", cast(0 as nvarchar(10)) as  NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh',  TMabAvarez2  AS Mab," +
                "'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as MabP,MohatPay" +
                ",Shart_T from Table_AR_MohasebeFardiParvane where " +
                " Noe=20 and  Avarez='" + SqlText(TAvarez.Tag.ToString()) + "'" +
                "and  code_dy='" + SqlText(ClsFunction.code_dy) + "' " + strsal +
                " order by Id";

            Dt1 = ClsFunction.FunQry(false, tag);

            try
            {
                if (Dt1.Rows.Count > 0)
                {
                    for (int i = 0; i <= Dt1.Rows.Count - 1; i++)
                    {
                        // Noe has eight codes here, 0 through 7. Matching is exact text after
                        // Trim, so a value such as "07" would be left unchanged.
                        if (Dt1.Rows[i][5].ToString().Trim() == "0")
                            Dt1.Rows[i][5] = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
                        if (Dt1.Rows[i][5].ToString().Trim() == "1")
                            Dt1.Rows[i][5] = "مجتمع مسکونی (چند واحدی)";

                        if (Dt1.Rows[i][5].ToString().Trim() == "2")
                            Dt1.Rows[i][5] = "تجاری، مجتمع تجاری متمرکز";

                        if (Dt1.Rows[i][5].ToString().Trim() == "3")
                            Dt1.Rows[i][5] = "اداری";

                        if (Dt1.Rows[i][5].ToString().Trim() == "4")
                            Dt1.Rows[i][5] = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";

                        if (Dt1.Rows[i][5].ToString().Trim() == "5")
                            Dt1.Rows[i][5] = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";

                        if (Dt1.Rows[i][5].ToString().Trim() == "6")
                            Dt1.Rows[i][5] = "کاربری صنعتی، صنعتی-تأسیساتی";

                        if (Dt1.Rows[i][5].ToString().Trim() == "7")
                            Dt1.Rows[i][5] = "اصطبل، محل نگهداری دام، انبار، سایبان";

                        // Zavabet, which comes from CoZavabet cast to nvarchar, gets two codes in
                        // this grid; dgshow23 labels the same field with three.
                        if (Dt1.Rows[i][15].ToString().Trim() == "0")
                            Dt1.Rows[i][15] = "مطابق ضوابط";
                        if (Dt1.Rows[i][15].ToString().Trim() == "1")
                            Dt1.Rows[i][15] = "خارج از ضوابط";

                        // Shart_T uses the shared four-code labels, read from index 18 in this
                        // layout.
                        if (Dt1.Rows[i][18].ToString().Trim() == "0")
                            Dt1.Rows[i][18] = "افراد بهزیستی";
                        if (Dt1.Rows[i][18].ToString().Trim() == "1")
                            Dt1.Rows[i][18] = "کمیته امداد";
                        if (Dt1.Rows[i][18].ToString().Trim() == "2")
                            Dt1.Rows[i][18] = "مجوز شورا";
                        if (Dt1.Rows[i][18].ToString().Trim() == "3")
                            Dt1.Rows[i][18] = "ندارد";
                    }
                }
            }
            catch
            {
            }


            try
            {
                Dg20.DataSource = null;
            }
            catch
            {
            }
            Dg20.DataSource = Dt1;
            Dg20.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            Dg20.RootTable.SortKeys.Clear();
            if (dgcount == 1)
            {
                try
                {
                    Dg20.Row = (Dg20.RowCount - 1);
                }
                catch
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    Dg20.Row = -3;
                }
                catch
                {
                }
            }
            try
            {
                for (int I = 0; I < Dg20.RootTable.Columns.Count; I++)
                    Dg20.FilterRow.Cells[I].Value = null;
                Dg20.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }

        /// <summary>
        /// Noe=21 into Dg21, using the same select list as dgshow16. Only Shart_T at index 7 is
        /// relabelled, so the Noe column shows the raw cast code.
        /// </summary>
        public void dgshow21()
        {
            String strsal = "";

            if (ChSal.Checked == true) //  نمایش همه سال حال حاضر
            {
                strsal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            }


            DataTable Dt1 = new DataTable();

            String tag = "select TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + SqlText(ClsFunction.code_dy) + "') as Avarez" +
                " ,cast( Co1_2 as nvarchar(10)) as Noe " +
                ",Shart_T, cast(0 as nvarchar(10)) as  NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2  AS Mab," +
                "'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as MabP,MohatPay" +
                " from Table_AR_MohasebeFardiParvane where " +
                " Noe=21 and  Avarez='" + SqlText(TAvarez.Tag.ToString()) + "'" +
                "and  code_dy='" + SqlText(ClsFunction.code_dy) + "' " + strsal +
                " order by Id";

            Dt1 = ClsFunction.FunQry(false, tag);

            // No try surrounds this loop, so an exception while relabelling propagates out of
            // dgshow21 and Dg21 keeps its previous data. With zero rows the body never runs and an
            // empty table is bound.
            for (int i = 0; i <= Dt1.Rows.Count - 1; i++)
            {
                if (Dt1.Rows[i][7].ToString().Trim() == "0")
                    Dt1.Rows[i][7] = "افراد بهزیستی";
                if (Dt1.Rows[i][7].ToString().Trim() == "1")
                    Dt1.Rows[i][7] = "کمیته امداد";
                if (Dt1.Rows[i][7].ToString().Trim() == "2")
                    Dt1.Rows[i][7] = "مجوز شورا";
                if (Dt1.Rows[i][7].ToString().Trim() == "3")
                    Dt1.Rows[i][7] = "ندارد";
            }


            try
            {
                Dg21.DataSource = null;
            }
            catch
            {
            }
            Dg21.DataSource = Dt1;
            Dg21.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            Dg21.RootTable.SortKeys.Clear();
            if (dgcount == 1)
            {
                try
                {
                    Dg21.Row = (Dg21.RowCount - 1);
                }
                catch
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    Dg21.Row = -3;
                }
                catch
                {
                }
            }
            try
            {
                for (int I = 0; I < Dg21.RootTable.Columns.Count; I++)
                    Dg21.FilterRow.Cells[I].Value = null;
                Dg21.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }

        /// <summary>
        /// Noe=22 into Dg22, with the same treatment as dgshow21: raw Noe codes and a labelled
        /// Shart_T.
        /// </summary>
        public void dgshow22()
        {

            String strsal = "";

            if (ChSal.Checked == true) //  نمایش همه سال حال حاضر
            {
                strsal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            }


            DataTable Dt1 = new DataTable();

            String tag = "select TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + SqlText(ClsFunction.code_dy) + "') as Avarez" +
                " ,cast( Co1_2 as nvarchar(10)) as Noe " +
                ",Shart_T, cast(0 as nvarchar(10)) as  NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2  AS Mab," +
                "'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as MabP,MohatPay" +
                " from Table_AR_MohasebeFardiParvane where " +
                " Noe=22 and  Avarez='" + SqlText(TAvarez.Tag.ToString()) + "'" +
                "and  code_dy='" + SqlText(ClsFunction.code_dy) + "' " + strsal +
                " order by Id";

            Dt1 = ClsFunction.FunQry(false, tag);


            // Unprotected like dgshow21's loop, so an error here leaves Dg22 unchanged and
            // surfaces to the caller.
            for (int i = 0; i <= Dt1.Rows.Count - 1; i++)
            {
                if (Dt1.Rows[i][7].ToString().Trim() == "0")
                    Dt1.Rows[i][7] = "افراد بهزیستی";
                if (Dt1.Rows[i][7].ToString().Trim() == "1")
                    Dt1.Rows[i][7] = "کمیته امداد";
                if (Dt1.Rows[i][7].ToString().Trim() == "2")
                    Dt1.Rows[i][7] = "مجوز شورا";
                if (Dt1.Rows[i][7].ToString().Trim() == "3")
                    Dt1.Rows[i][7] = "ندارد";
            }
            try
            {
                Dg22.DataSource = null;
            }
            catch
            {
            }
            Dg22.DataSource = Dt1;
            Dg22.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            Dg22.RootTable.SortKeys.Clear();
            if (dgcount == 1)
            {
                try
                {
                    Dg22.Row = (Dg22.RowCount - 1);
                }
                catch
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    Dg22.Row = -3;
                }
                catch
                {
                }
            }
            try
            {
                for (int I = 0; I < Dg22.RootTable.Columns.Count; I++)
                    Dg22.FilterRow.Cells[I].Value = null;
                Dg22.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }

        /// <summary>
        /// Noe=23 into Dg23, with its own column layout. It labels Shart_T, derives a new text
        /// column from TAvarezHamkaf, and labels Zavabet with three codes.
        /// </summary>
        public void dgshow23()
        {

            String strsal = "";

            if (ChSal.Checked == true) //  نمایش همه سال حال حاضر
            {
                strsal = "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            }


            DataTable Dt1 = new DataTable();

            // Positions here: 6 Noe, 7 Shart_T, 8 TAvarezHamkaf, 9 Zavabet, 10 TMsahatHamkaf, 11
            // noederakht. noederakht is selected as an empty string literal, which gives a string
            // column the loop can fill.
            String tag = "select TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + SqlText(ClsFunction.code_dy) + "') as Avarez" +
                " ,cast( Co1_2 as nvarchar(10)) as Noe " +
                 ",Shart_T,TAvarezHamkaf ,cast( CoZavabet as nvarchar(10)) as Zavabet,TMsahatHamkaf,'' as noederakht" +
                 ", cast(0 as nvarchar(10)) as  NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2  AS Mab," +
                "'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 as 'MabKol',TMabkol2 as MabP,MohatPay" +
                " from Table_AR_MohasebeFardiParvane where " +
                " Noe=23 and  Avarez='" + SqlText(TAvarez.Tag.ToString()) + "'" +
                "and  code_dy='" + SqlText(ClsFunction.code_dy) + "' " + strsal +
                " order by Id";

            Dt1 = ClsFunction.FunQry(false, tag);

            for (int i = 0; i <= Dt1.Rows.Count - 1; i++)
            {
                if (Dt1.Rows[i][7].ToString().Trim() == "0")
                    Dt1.Rows[i][7] = "افراد بهزیستی";
                if (Dt1.Rows[i][7].ToString().Trim() == "1")
                    Dt1.Rows[i][7] = "کمیته امداد";
                if (Dt1.Rows[i][7].ToString().Trim() == "2")
                    Dt1.Rows[i][7] = "مجوز شورا";
                if (Dt1.Rows[i][7].ToString().Trim() == "3")
                    Dt1.Rows[i][7] = "ندارد";
                // Reads TAvarezHamkaf at index 8 but writes the label into noederakht by name, so
                // the original code stays visible beside its label. Values other than 0 or 1 leave
                // noederakht empty.
                if (Dt1.Rows[i][8].ToString().Trim() == "0")
                    Dt1.Rows[i]["noederakht"] = "مثمر";
                if (Dt1.Rows[i][8].ToString().Trim() == "1")
                    Dt1.Rows[i]["noederakht"] = "غیرمثمر";
                // Zavabet uses three codes here, 0 to 2, compared with dgshow20's two; any other
                // value is shown as stored.
                if (Dt1.Rows[i][9].ToString().Trim() == "0")
                    Dt1.Rows[i][9] = "یک تا سه سال";
                if (Dt1.Rows[i][9].ToString().Trim() == "1")
                    Dt1.Rows[i][9] = "چهار تا هفت سال";
                if (Dt1.Rows[i][9].ToString().Trim() == "2")
                    Dt1.Rows[i][9] = "هشت سال و بیشتر";
            }
            try
            {
                Dg23.DataSource = null;
            }
            catch
            {
            }
            Dg23.DataSource = Dt1;
            Dg23.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            Dg23.RootTable.SortKeys.Clear();
            if (dgcount == 1)
            {
                try
                {
                    Dg23.Row = (Dg23.RowCount - 1);
                }
                catch
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    Dg23.Row = -3;
                }
                catch
                {
                }
            }
            try
            {
                for (int I = 0; I < Dg23.RootTable.Columns.Count; I++)
                    Dg23.FilterRow.Cells[I].Value = null;
                Dg23.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }
        #endregion

        #region "click Event"

        /// <summary>
        /// Handles the Save button. The order of the steps matters: focus moves first, then Save
        /// runs, then TDeh is enabled.
        /// </summary>
        private void SaveButton_Click(System.Object sender, System.EventArgs e)
        {
            // Moving ActiveControl to the navigator and then selecting the button takes focus off
            // whichever input control was being edited. Its focus-loss events, such as Validating,
            // therefore run before Save reads the form.
            this.ActiveControl = this.BindingNavigator1;
            this.SaveButton.Select();
            Save();
            // Runs only if Save returns normally; if Save throws, TDeh keeps its previous Enabled
            // state.
            this.TDeh.Enabled = true;
        }

        #endregion
    }
}
