/*
 * Saves a percentage coefficient into Table_ER_ZarayebOr, and a per-tree amount into
 * Table_ER_ZarayebListGathderakht keyed by the tree type and age selections. Both save methods
 * check a yearly limit, validate inputs, may ask for confirmation, then insert or update and
 * reset. The yearly limit here runs for edits as well as new rows, and it ignores the row being
 * edited. Validation uses an else-if chain: a failure shows one message and falls through to the
 * end, and the write happens only in the final else. Sharh_Save_DeleteArzesh appends name and
 * description text to Sharh_save_deleteArzesh.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Fensaro;
using fensaro;
using DevComponents.DotNetBar.Controls;

namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : Form
    {
        /// <summary>
        /// Writes DarsadZ, Tarikh_Az, Tarikh_Ta and SharhZA under NoeZarib equal to CodeList. On an
        /// edit it matches the row by TIdZarib.
        /// </summary>
        public void SaveZaribOR()
        {
            // The yearly limit runs whenever code_dy begins with "04", whether NewButton is
            // enabled or not.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable DT = new DataTable();
                DT = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                if (DT.Rows[0][0].ToString() == "False")
                {

                    // The Id <> TIdZarib term keeps the row being edited from blocking its own
                    // update. The year bounds come from the first four characters of date_roze,
                    // for example "1402/01/01" to "1402/12/30", matched against Tarikh_Az and
                    // Tarikh_Ta.
                    DT = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ZarayebOr  " +
                                "where Id <> '" + TIdZarib.Text.Trim().Replace("'", "''") + "' " +
                                " and  code_dy='" + ClsFunction.code_dy + "' " +
                                " and  NoeZarib='" + CodeList + "'" +
                                "  and  Tarikh_Az>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'" +
                                "  and  Tarikh_Ta<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
                    if (DT.Rows.Count > 0)
                    {
                        // The message appears only in flagC "0" mode. With any other flagC the
                        // method returns silently.
                        if (flagC == "0") FarsiMessageBox.MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                }
            }
            // Only one message of this chain is shown, and none of these checks move focus. The
            // save below runs only when every test passes.
            if (CodeList == 0) FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            else if (ClsFunction.Val(DarsadZ.Text.Trim()) == 0)
            {
                // A percentage that Val reads as 0 is rejected, but the stored value is the raw
                // text, not the Val result.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا درصد را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }
            else if (!ClsFunction.IsDate(Tarikh_Az.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }
            else if (!ClsFunction.IsDate(Tarikh_Ta.Text) & Tarikh_Ta.Text.Trim() != "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }
            else if (string.Compare(Tarikh_Az.Text, Tarikh_Ta.Text) == 1 & Tarikh_Ta.Text.Trim() != "")
            {
                // The start is compared with the end as raw text, which orders correctly only when
                // both dates share the same zero-padded layout. The check is skipped when the end
                // date is empty.
                FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                if (flagC == "0")
                {
                // The confirmation is asked only in flagC "0" mode. Declining moves focus to
                // DarsadZ and writes nothing.
                DialogResult DR = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (DR != DialogResult.Yes)
                {
                    DarsadZ.Focus();
                    return;
                }
                }

                if (NewButton.Enabled)
                {
                    // The Id is numbered within the same NoeZarib through MaxIdBedomDeh. SharhZA
                    // goes through toPersianSQL instead of quote doubling, and DarsadZ is stored
                    // as quoted text.
                    ClsFunction.FunQry(false, " insert into Table_ER_ZarayebOr(" +
                       "  Id,NoeZarib,code_dy,  DarsadZ, Tarikh_Az, Tarikh_Ta, SharhZA )" +
                       "values" +
                       "('" + ClsFunction.MaxIdBedomDeh("Table_ER_ZarayebOr", "", "  and NoeZarib='" + CodeList + "'") + "',N'" + CodeList + "','" + ClsFunction.code_dy + "',  '" + DarsadZ.Text.Replace("'", "''") + "','" + Tarikh_Az.Text.Replace("'", "''") + "','" + Tarikh_Ta.Text.Replace("'", "''") + "',N'" + ClsFunction.toPersianSQL(SharhZA.Text.Trim()) + "')  ");

                    string Il_Id = ClsFunction.IdKarbar;
                    // The Shamsi date and the unpadded H:M:S time are taken from
                    // Classfrm.dRemoteDate for the log entry.
                    string IL_Tarikh_Sabt = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
                    string IL_Saat_Sabt = Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second;
                    // Only inserts are logged. Sharh_save_deleteDaftarche is passed as the log
                    // text and then cleared.
                    ClsFunction.Amalkard(Il_Id, IL_Tarikh_Sabt, IL_Saat_Sabt, "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
                    Sharh_save_deleteDaftarche = "";
                    dgcount = 1;
                }
       
                if (!NewButton.Enabled)
                {
                    // The update matches Id, NoeZarib and code_dy, and rewrites the description,
                    // both dates and the percentage.
                    ClsFunction.FunQry(false, "update Table_ER_ZarayebOr set " +
                  "SharhZA=N'" + ClsFunction.toPersianSQL(SharhZA.Text.Trim()) + "'" +
                  ",Tarikh_Az='" + Tarikh_Az.Text.Trim().Replace("'", "''") + "'" +
                  ",Tarikh_Ta='" + Tarikh_Ta.Text.Trim().Replace("'", "''") + "'" +
                  ",DarsadZ='" + DarsadZ.Text.Trim().Replace("'", "''") + "'" +
                  " where Id = '" + TIdZarib.Text.Trim().Replace("'", "''") + "' and  NoeZarib='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "' ");
                    dgcount = 1;
                }
                // Clears the inputs only in flagC "0" mode.
                if (flagC == "0") ResetZaraibOR();
            }
        }
        /// <summary>
        /// Stores the NoeD and OmreD selected indexes in the TMOhitBAs and TMOhitBTa columns, the
        /// same columns SaveZaribGDra fills with typed bounds.
        /// </summary>
        public void SaveGdOR()
        {
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable DT = new DataTable();
                DT = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                if (DT.Rows[0][0].ToString() == "False")
                {

                    // A row blocks the save only if it has the same IdZ, the same type index and
                    // the same age index within the year, and its Id differs from TIdGOR. For
                    // example, an existing type 2 and age 1 row blocks another 2/1 row but not a
                    // 2/0 row.
                    DT = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ZarayebListGathderakht  " +
                                "where Id <> '" + TIdGOR.Text.Trim().Replace("'", "''") + "' " +
                                " and IdZ='" + CodeList + "'" +
                                " and TMOhitBAs= " + NoeD.SelectedIndex + " and TMOhitBTa= " + OmreD.SelectedIndex +
                                " and code_dy='" + ClsFunction.code_dy + "' " +
                                "  and  TDateAsA>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'" +
                                "  and  TDateTaA<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
                    if (DT.Rows.Count > 0)
                    {
                        if (flagC == "0") FarsiMessageBox.MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                }
            }

            if (CodeList == 0) FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            else if (NoeD.SelectedIndex < 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نوع درخت را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                NoeD.Focus();
            }
            else if (OmreD.SelectedIndex < 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا عمر درخت را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                OmreD.Focus();
            }
            else if (ClsFunction.Val(MablaghD.Text.Trim()) == 0)
            {
                // MablaghD must read as non-zero through Val. Unlike SaveZaribOR, each failure
                // here also focuses its control.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا مبلغ هر اصله را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                MablaghD.Focus();
            }
            else if (!ClsFunction.IsDate(DateAzD.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                DateAzD.Focus();
            }
            else if (!ClsFunction.IsDate(DateTaD.Text) & DateTaD.Text.Trim() != "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                DateTaD.Focus();
            }
            else if (string.Compare(DateAzD.Text, DateTaD.Text) == 1 & DateTaD.Text.Trim() != "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                DateAzD.Focus();
            }
            else
            {
                DataTable DT = new DataTable();
                if (flagC == "0")
                {
                    // The confirmation is asked only in flagC "0" mode. Declining moves focus to
                    // NoeD and writes nothing.
                    DialogResult DRD = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                    if (DRD != DialogResult.Yes)
                    {
                        NoeD.Focus();
                        return;
                    }
                }
                if (NewButton.Enabled)
                {
                    // TMabJarime is always written as 0 here. MablaghD is stored through
                    // Val(...).ToString(), and the Id is numbered within the same IdZ.
                    ClsFunction.FunQry(false, " insert into  Table_ER_ZarayebListGathderakht(  " +
                        " IdZ, Id, TDateAsA, TDateTaA, TMOhitBAs, TMOhitBTa, TMabAsle, TMabJarime, TSharhGderakht,code_dy )" +
                        "values" +
                        "(N'" + CodeList + "','" + ClsFunction.MaxIdBedomDeh("Table_ER_ZarayebListGathderakht", "", "  and IdZ='" + CodeList + "'") + "', N'" + DateAzD.Text.Replace("'", "''") + "', N'" + DateTaD.Text.Replace("'", "''") + "', " + NoeD.SelectedIndex + ", " + OmreD.SelectedIndex +
                        ", " + ClsFunction.Val(MablaghD.Text).ToString() + ", 0 , N'" + SharhD.Text.Replace("'", "''") + "','" + ClsFunction.code_dy + "' )");

                    string Il_Id = ClsFunction.IdKarbar;
                    string IL_Tarikh_Sabt = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
                    string IL_Saat_Sabt = Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second;
                    // Logs the insert with the user id, Shamsi date, unpadded time and
                    // Sharh_save_deleteDaftarche, which is cleared right after.
                    ClsFunction.Amalkard(Il_Id, IL_Tarikh_Sabt, IL_Saat_Sabt, "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
                    Sharh_save_deleteDaftarche = "";
                    dgcount = 1;
                }
                if (!NewButton.Enabled)
                {
                    // The update rewrites both indexes, the amount and the fixed 0 for TMabJarime.
                    // It matches the row by TIdGOR, IdZ and code_dy.
                    ClsFunction.FunQry(false, "update  Table_ER_ZarayebListGathderakht set " +
                   "TDateAsA='" + DateAzD.Text.Trim().Replace("'", "''") + "' " +
                   ", TDateTaA=N'" + DateTaD.Text.Replace("'", "''") + "'" +
                   ",TMOhitBAs= " + NoeD.SelectedIndex + ",TMOhitBTa= " + OmreD.SelectedIndex +
                   ", TMabAsle =" + ClsFunction.Val(MablaghD.Text).ToString() +
                   ", TMabJarime =0, TSharhGderakht =N'" + SharhD.Text.Trim().Replace("'", "''") + "'" +
                   " where Id = '" + TIdGOR.Text.Trim().Replace("'", "''") + "' and  IdZ='" + CodeList+ "'  and code_dy='" + ClsFunction.code_dy + "'  ");
                    dgcount = 1;
                }
                // Clears the inputs only in flagC "0" mode.
                if (flagC == "0") ResetGDrOR();
            }
        }
        /// <summary>
        /// Each non-empty trimmed TName or TSharh is appended as its fixed label, a colon, the text
        /// and a comma. The field is never cleared here, so repeated calls add to the existing
        /// text.
        /// </summary>
        public void Sharh_Save_DeleteArzesh()
        {
            if (TName.Text.Trim() != "") Sharh_save_deleteArzesh += "نام:" + TName.Text.Trim() + ",";
            if (TSharh.Text.Trim() != "") Sharh_save_deleteArzesh += "شرح:" + TSharh.Text.Trim() + ",";
        }
    }
}
