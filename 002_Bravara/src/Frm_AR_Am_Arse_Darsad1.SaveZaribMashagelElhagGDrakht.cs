/*
 * Saves one coefficient row from the form into one of three tables: Table_ER_ZarayebListMashagel,
 * Table_ER_ZarayebListElhagBeRosta or Table_ER_ZarayebListGathderakht. All three methods take the
 * same path. First a yearly limit is checked for new rows, then the inputs are checked in a fixed
 * order, then the user may be asked to confirm. After that the row is inserted or updated, and
 * finally the input controls are reset. They share form state: NewButton.Enabled chooses insert or
 * update, CodeList is the coefficient key (IdZ), and flagC equal to "0" turns on messages, the
 * confirmation and the reset. Other flagC values make every check fail silently. After each write
 * dgcount is set to 1, and Sharh_save_deleteDaftarche is cleared after each insert.
 */
using System;
using System.Data;
using System.Windows.Forms;
using FarsiMessageBox;


namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : Form
    {
        /// <summary>
        /// Writes the row held in TZarib13, TDateAs13, TDateTa13 and TSharh13 under the selected
        /// CodeList. It returns at the first failed check, and then nothing is written.
        /// </summary>
        public void SaveZaribMashgalF()
        {
            // The yearly limit applies only to new rows and only when code_dy begins with "04".
            // Edits skip it entirely.
            if (this.NewButton.Enabled && ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable Chek = new DataTable();
                Chek = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                // Only the text "False" in the first row's ZaribFlag turns the one-row-per-year
                // limit on. Any other value lets new rows through.
                if (Chek.Rows[0][0].ToString() == "False")
                {
                    // The year comes from the first four characters of date_roze. For example,
                    // "1402/07/15" gives the bounds "1402/01/01" and "1402/12/30". An existing row
                    // blocks the insert only if its start and end both fall inside these bounds,
                    // compared as text, for the same IdZ and code_dy.
                    Chek = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ZarayebListMashagel  where   IdZ='" + this.CodeList + "' and code_dy='" + ClsFunction.code_dy
                    + "' and  TDateAsA>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateTaA<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
                    if (Chek.Rows.Count > 0)
                    {
                        // The error is shown only when flagC is "0". With any other flagC the
                        // method still returns, so the save is skipped without a message.
                        if (flagC == "0")
                            MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;

                    }
                }

            }




            // CodeList 0 means no coefficient is selected. The checks below run in order, and each
            // failure focuses its own input box before returning.
            if (CodeList == 0)
            {
                MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            else if (ClsFunction.Val(TZarib13.Text.Trim()) == 0)
            {
                // A coefficient that ClsFunction.Val reads as 0 is rejected, so an empty box fails
                // here too.
                MsgBox.ShowMessage(0, "لطفا ضریب را وارد نمایید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TZarib13.Focus();
                return;
            }
            else if (!ClsFunction.IsDate(TDateAs13.Text))
            {
                MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateAs13.Focus();
                return;
            }
            else if ((!ClsFunction.IsDate(TDateTa13.Text)) & TDateTa13.Text.Trim() != "")
            {
                // The end date may be left empty, which allows an open-ended range. If it is not
                // empty, it must pass IsDate.
                MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateTa13.Focus();
                return;
            }
            else if (string.Compare(TDateAs13.Text, TDateTa13.Text) == 1 & TDateTa13.Text.Trim() != "")
            {
                // The dates are ordered by comparing their raw text. This works only when both use
                // the same zero-padded layout: "1402/11/01" against "1402/03/01" is rejected as a
                // start later than the end. The check is skipped when the end date is empty.
                MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateAs13.Focus();
                return;
            }
            DataTable DT = new DataTable();
            if (this.flagC == "0")
            {

                // The confirmation is asked only in flagC "0" mode. Any answer other than Yes
                // aborts with nothing written.
                if (FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != System.Windows.Forms.DialogResult.Yes)
                {
                    TDateAs13.Focus();
                    return;
                }

            }

            // NewButton is not changed between this test and the one below. So exactly one of
            // insert or update runs.
            if (this.NewButton.Enabled)
            {

                // MaxIdBedomDeh is called with an extra filter on IdZ, so the new Id is numbered
                // within this coefficient, not across the whole table. Text fields have single
                // quotes doubled before embedding, and the coefficient is written unquoted from
                // Val.
                ClsFunction.FunQry(false, " insert into   Table_ER_ZarayebListMashagel(  IdZ, Id,  TDateAsA, TDateTaA, TZarib, TSharhA,code_dy)values(N'" 
                    + CodeList + "','" + ClsFunction.MaxIdBedomDeh(" Table_ER_ZarayebListMashagel", "", "  and IdZ='" + CodeList + "'") + "', N'" + this.TDateAs13.Text.Replace("'", "''") + "', N'"
                    + this.TDateTa13.Text.Replace("'", "''") + "', " + ClsFunction.Val(TZarib13.Text) + " , N'" + TSharh13.Text.Replace("'", "''") + "' ,'" + ClsFunction.code_dy + "') ");
                    // Cleared after an insert; this method passes it to nothing else before
                    // clearing.
                    Sharh_save_deleteDaftarche = "";
                dgcount = 1;


            }

            if (!this.NewButton.Enabled)
            {

                // The update matches Id, IdZ and code_dy together, so a row with the same Id under
                // another coefficient or code_dy is left alone. The start date is trimmed here,
                // but it is not trimmed in the insert.
                ClsFunction.FunQry(false, "update   Table_ER_ZarayebListMashagel set  TDateAsA='" + TDateAs13.Text.Trim().Replace("'", "''") + "' , TDateTaA=N'" +
                TDateTa13.Text.Replace("'", "''") + "',TZarib= " + ClsFunction.Val(TZarib13.Text) + ", TSharhA =N'" + TSharh13.Text.Trim().Replace("'", "''") + "' where Id = '" +
                 TId13.Text.Trim().Replace("'", "''") + "' and  IdZ='" + CodeList + "'  and code_dy='" + ClsFunction.code_dy + "' ");
                dgcount = 1;


            }
            if (this.flagC == "0")
            {
                // Only the interactive flagC "0" mode clears the inputs. Other modes leave the
                // entered values in place.
                ResetMashgalF();
            }
        }
        /// <summary>
        /// Same flow as SaveZaribMashgalF, but it targets Table_ER_ZarayebListElhagBeRosta using
        /// the controls ending in 14. It also adds two required metre bounds.
        /// </summary>
        public void SaveZaribElhag()
        {
            if (this.NewButton.Enabled && ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable Chek = new DataTable();
                Chek = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                if (Chek.Rows[0][0].ToString() == "False")
                {
                    Chek = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ZarayebListElhagBeRosta  where    IdZ='" + this.CodeList + "' and code_dy='" + ClsFunction.code_dy
                    + "' and  TDateAsA>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateTaA<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
                    if (Chek.Rows.Count > 0)
                    {
                        if (flagC == "0")
                            MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;

                    }
                }

            }

            if (CodeList == 0)
            {
                MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            else if (ClsFunction.Val(Tzarib14.Text.Trim()) == 0)
            {
                MsgBox.ShowMessage(0, "لطفا ضریب را وارد نمایید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                Tzarib14.Focus();
                return;
            }
            else if (ClsFunction.Val(TMetraShAs14.Text.Trim()) == 0)
            {
                // Each metre bound only has to read as non-zero through Val. The two are not
                // compared with each other.
                MsgBox.ShowMessage(0, "لطفا (متراژ از)  را وارد نمایید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TMetraShAs14.Focus();
                return;
            }
            else if (ClsFunction.Val(TMetraShTa14.Text.Trim()) == 0)
            {
                MsgBox.ShowMessage(0, "لطفا (متراژ تا) را وارد نمایید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TMetraShTa14.Focus();
                return;
            }
            else if (!ClsFunction.IsDate(TDateAs14.Text))
            {
                MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateAs14.Focus();
                return;
            }
            else if ((!ClsFunction.IsDate(TDateTa14.Text)) & TDateTa14.Text.Trim() != "")
            {
                MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateTa14.Focus();
                return;
            }
            else if (string.Compare(TDateAs14.Text, TDateTa14.Text) == 1 & TDateTa14.Text.Trim() != "")
            {
                MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateAs14.Focus();
                return;
            }
            DataTable DT = new DataTable();
            if (this.flagC == "0")
            {

                if (FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != System.Windows.Forms.DialogResult.Yes)
                {
                    TDateAs14.Focus();
                    return;
                }

            }

            if (this.NewButton.Enabled)
            {

                // The metre bounds are written unquoted as Val results, placed between the dates
                // and the coefficient in the column list.
                ClsFunction.FunQry(false, " insert into   Table_ER_ZarayebListElhagBeRosta(  IdZ, Id,  TDateAsA, TDateTaA,TMetrashAs,TMetrashTa, TZarib, TSharhA,code_dy)values(N'" + CodeList +
                "','" + ClsFunction.MaxIdBedomDeh("Table_ER_ZarayebListElhagBeRosta", "", "  and IdZ='" + CodeList + "'") + "', N'" + this.TDateAs14.Text.Replace("'", "''") + "', N'" + this.TDateTa14.Text.Replace("'", "''") +
                "'," + ClsFunction.Val(TMetraShAs14.Text) + "," + ClsFunction.Val(TMetraShTa14.Text) + ", " + ClsFunction.Val(Tzarib14.Text) + " , N'" + TSharh14.Text.Replace("'", "''") + "','" + ClsFunction.code_dy + "') ");
                Sharh_save_deleteDaftarche = "";
                dgcount = 1;


            }

            if (!this.NewButton.Enabled)
            {

                // The update rewrites both metre bounds along with the dates, coefficient and
                // description. It matches the row by TId14, IdZ and code_dy.
                ClsFunction.FunQry(false, "update   Table_ER_ZarayebListElhagBeRosta set  TDateAsA='" + TDateAs14.Text.Trim().Replace("'", "''") + "' , TDateTaA=N'" +
                TDateTa14.Text.Replace("'", "''") + "',TZarib= " + ClsFunction.Val(Tzarib14.Text) + ",TMetrashAs= " + ClsFunction.Val(TMetraShAs14.Text) + ",TMetrashTa= " + ClsFunction.Val(TMetraShTa14.Text) +
                ", TSharhA =N'" + TSharh14.Text.Trim().Replace("'", "''") + "' where Id = '" + TId14.Text.Trim().Replace("'", "''") + "' and  IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                dgcount = 1;


            }
            if (this.flagC == "0")
            {
                ResetElhag();
            }
        }
        /// <summary>
        /// Same flow, but for Table_ER_ZarayebListGathderakht, with a lower and upper bound, a
        /// per-unit amount and a second amount. Only inserts are logged through Amalkard.
        /// </summary>
        public void SaveZaribGDra()
        {

            if (this.NewButton.Enabled && ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable Chek = new DataTable();
                Chek = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                if (Chek.Rows[0][0].ToString() == "False")
                {
                    Chek = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ZarayebListGathderakht  where   IdZ='" + this.CodeList + "' and code_dy='" + ClsFunction.code_dy
                    + "'  and  TDateAsA>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateTaA<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
                    if (Chek.Rows.Count > 0)
                    {
                        if (flagC == "0")
                            MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;

                    }
                }

            }

            if (CodeList == 0)
            {
                MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            else if (TMOhitBAs.Text.Trim() == "")
            {
                // The lower bound only has to be non-empty, so 0 is accepted. The upper bound must
                // read as non-zero.
                MsgBox.ShowMessage(0, "لطفا (محیط بن از) را وارد نمایید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TMOhitBAs.Focus();
                return;
            }
            else if (ClsFunction.Val(TMOhitBTa.Text.Trim()) == 0)
            {
                MsgBox.ShowMessage(0, "لطفا (محیط بن تا) را وارد نمایید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TMOhitBTa.Focus();
                return;
            }
            else if (ClsFunction.Val(TMOhitBAs.Text.Trim()) > ClsFunction.Val(TMOhitBTa.Text.Trim()))
            {
                // The bounds are compared as numbers. For example, 30 and 20 is rejected, while 0
                // and 20 passes.
                MsgBox.ShowMessage(0, "(محیط بن از) از (محیط بن تا) بزرگتر می باشد", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TMOhitBAs.Focus();
                return;
            }
            else if (ClsFunction.Val(TMabAsle.Text.Trim()) == 0)
            {
                // TMabAsle must be non-zero. TMabJarime has no check and is written as whatever
                // Val returns.
                MsgBox.ShowMessage(0, "لطفا مبلغ هر اصله را وارد نمایید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TMabAsle.Focus();
                return;
            }
            else if (!ClsFunction.IsDate(TDateAsA1.Text))
            {
                MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateAsA1.Focus();
                return;
            }
            else if ((!ClsFunction.IsDate(TDateTaA1.Text)) & TDateTaA1.Text.Trim() != "")
            {
                MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateTaA1.Focus();
                return;
            }
            else if (string.Compare(TDateAsA1.Text, TDateTaA1.Text) == 1 & TDateTaA1.Text.Trim() != "")
            {
                MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف" , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateAsA1.Focus();
                return;
            }
            DataTable DT = new DataTable();
            if (this.flagC == "0")
            {

                if (FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != System.Windows.Forms.DialogResult.Yes)
                {
                    // Declining the confirmation focuses the end date, while the other two methods
                    // focus the start date.
                    TDateTaA1.Focus();
                    return;
                }

            }

            if (this.NewButton.Enabled)
            {

                // Unlike the date columns, the bounds and both amounts are written unquoted as Val
                // results.
                ClsFunction.FunQry(false, " insert into  Table_ER_ZarayebListGathderakht(   IdZ, Id, TDateAsA, TDateTaA, TMOhitBAs, TMOhitBTa, TMabAsle, TMabJarime, TSharhGderakht,code_dy )values(N'"
                    + CodeList + "','" + ClsFunction.MaxIdBedomDeh("Table_ER_ZarayebListGathderakht", "", "  and IdZ='" + CodeList + "'") + "', N'" + this.TDateAsA1.Text.Replace("'", "''") + "', N'" + this.TDateTaA1.Text.Replace("'", "''") + "', "
                + ClsFunction.Val(TMOhitBAs.Text) + ", " + ClsFunction.Val(TMOhitBTa.Text) + ", " + ClsFunction.Val(this.TMabAsle.Text) + ", " + ClsFunction.Val(this.TMabJarime.Text) + " , N'" + TSharhGderakht.Text.Replace("'", "''") + "','" + ClsFunction.code_dy + "' )");
                string idKarbar = ClsFunction.IdKarbar;
                // The log date is converted to Shamsi from Classfrm.dRemoteDate.
                string tarikh = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
                // The time parts are joined without zero padding, so 09:05:07 becomes "9:5:7".
                string saat = Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second;
                ClsFunction.Amalkard(idKarbar, tarikh, saat, "ثبت", "دهیاری", this.Text.Trim(), this.Sharh_save_deleteDaftarche, "");
                Sharh_save_deleteDaftarche = "";
                dgcount = 1;


            }

            if (!this.NewButton.Enabled)
            {

                // The update matches TIdGDr, IdZ and code_dy, and no Amalkard entry is made for
                // it.
                ClsFunction.FunQry(false, "update  Table_ER_ZarayebListGathderakht set TDateAsA='" + TDateAsA1.Text.Trim().Replace("'", "''") + "' , TDateTaA=N'" + this.TDateTaA1.Text.Replace("'", "''") + "',TMOhitBAs= " + ClsFunction.Val(TMOhitBAs.Text) + ",TMOhitBTa= " + ClsFunction.Val(TMOhitBTa.Text) +
                ", TMabAsle =" + ClsFunction.Val(TMabAsle.Text) + ", TMabJarime =" + ClsFunction.Val(TMabJarime.Text) + ", TSharhGderakht =N'" + TSharhGderakht.Text.Trim().Replace("'", "''") + "' where Id = '" + TIdGDr.Text.Trim().Replace("'", "''")
                + "' and  IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "'  ");

                dgcount = 1;

            }
            if (this.flagC == "0")
            {
                // Clears the inputs only in flagC "0" mode.
                ResetGDr();
            }
        }

    }
}
