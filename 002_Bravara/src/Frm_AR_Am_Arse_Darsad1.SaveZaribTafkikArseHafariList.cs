/*
 * Saves TafkikArse and Hafari rate rows and the top-level rate list from the form's input
 * controls. Each save method runs a chain of checks, asks for confirmation, then inserts or
 * updates through ClsFunction.FunQry. Form state picks the mode: NewButton.Enabled (TId.Enabled
 * for the list) chooses insert over update, and flagC set to "0" turns on the messages, the prompt
 * and the reset after saving. CodeList ties each detail row to the selected list entry through
 * IdZ, and code_dy scopes the detail rows. Inserts are logged through ClsFunction.Amalkard and set
 * dgcount to 1 for the next grid refresh.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Security.Permissions;

namespace Bravara
{
	public partial class Frm_AR_Am_Arse_Darsad1 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Validates and stores one row of Table_ER_ZarayebListTafkikarse for the list entry in
        /// CodeList. It returns without saving when the yearly limit applies or the user declines
        /// the prompt. Otherwise the first failing check reports and focuses its field, or, if
        /// every check passes, the row is written.
        /// </summary>
        public void SaveZaribTafkikArse()
        {
            // Only code_dy values whose first two characters are 04 get the one-row-per-year rule,
            // and only while Table_Setting.ZaribFlag reads False.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable TblAunt = new DataTable();
                TblAunt = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                // Rows[0] needs the settings query to return at least one row; an empty result
                // throws here rather than skipping the rule.
                if (TblAunt.Rows[0][0].ToString() == "False")
                {
                    // Looks for another row with the same code_dy, IdZ and Noe inside the current
                    // year. The Id <> TIdTafkikArse condition keeps the row being edited from
                    // counting against itself. The year is the first four characters of date_roze,
                    // so a date starting YYYY gives the range YYYY/01/01 to YYYY/12/30 on TDateAsA
                    // and TDateTaA.
                    TblAunt = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ZarayebListTafkikarse  where Id <> '" + TIdTafkikArse.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' and   IdZ='" + CodeList + "'  and Noe='" + cno1.SelectedIndex + "'  and  TDateAsA>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateTaA<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
                    if (TblAunt.Rows.Count > 0)
                    {
                        // The refusal message appears only in interactive mode (flagC "0"), but
                        // the save is abandoned in either mode.
                        if (flagC == "0")
                        {
                            FarsiMessageBox.MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        }
                        return;
                    }
                }
            }
            // In the validation chain, the first failing check shows its message and, where it
            // names a field, focuses it; nothing is written. ClsFunction.Val returning 0 counts as
            // missing, so an entered 0 is rejected the same as a blank.
            if (CodeList == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
                if (ClsFunction.Val(TMetrazAs.Text.Trim()) == 0)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا (متراژ از) را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    TMetrazAs.Focus();
                }
                else
                    if (ClsFunction.Val(TMetrazTa.Text.Trim()) == 0)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا (متراژ تا) را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        TMetrazTa.Focus();
                    }
                    else
                        if (ClsFunction.Val(TMetrazAs.Text.Trim()) > ClsFunction.Val(TMetrazTa.Text.Trim()))
                        {
                            FarsiMessageBox.MsgBox.ShowMessage(0, "(متراژ از) از (متراژ تا) بزرگتر می باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                            TMetrazAs.Focus();
                        }
                        else
                            if (ClsFunction.Val(TDarsadTafkikarse.Text.Trim()) == 0)
                            {
                                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                                TDarsadTafkikarse.Focus();
                            }
                            else
                                if (!ClsFunction.IsDate(TDateAsA2.Text))
                                {
                                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                                    TDateAsA2.Focus();
                                }
                                else
                                    if (!ClsFunction.IsDate(TDateTaA2.Text) & TDateTaA2.Text.Trim() != "")
                                    {
                                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                                        TDateTaA2.Focus();
                                    }
                                    else
                                        if (string.Compare(TDateAsA2.Text, TDateTaA2.Text) == 1 & TDateTaA2.Text.Trim() != "")
                                        {
                                            FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                                            TDateAsA2.Focus();
                                        }
                                        else
                                        {
                                            DataTable TblAunt = new DataTable();
                                            // The prompt runs only in interactive mode. Declining
                                            // moves focus to CoKA and leaves with nothing saved.
                                            if (flagC == "0")
                                            {
                                                System.Windows.Forms.DialogResult results = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                                                if (results != System.Windows.Forms.DialogResult.Yes)
                                                {
                                                    CoKA.Focus();
                                                    return;
                                                }
                                            }
                                            // With NewButton enabled a new row is inserted. Its Id
                                            // comes from ClsFunction.MaxIdBedomDeh with an extra
                                            // IdZ filter, and Noe is the cno1 index. Numeric
                                            // fields go in unquoted through Val, and text fields
                                            // have single quotes doubled so they stay inside their
                                            // N'' literals.
                                            if (NewButton.Enabled)
                                            {
                                                ClsFunction.FunQry(false, " insert into  Table_ER_ZarayebListTafkikarse(  IdZ, Id, Noe, TDateAsA, TDateTaA, TMetrazAs, TMetrazTa, TDarsadTafkikarse, TSharhTafkikarse ,code_dy)values(N'" + CodeList + "','" + ClsFunction.MaxIdBedomDeh("Table_ER_ZarayebListTafkikarse", "", "  and IdZ='" + CodeList + "'") + "', " + cno1.SelectedIndex + ", N'" + TDateAsA2.Text.Replace("'", "''") + "', N'" + TDateTaA2.Text.Replace("'", "''") + "', " + ClsFunction.Val(TMetrazAs.Text).ToString() + ", " + ClsFunction.Val(TMetrazTa.Text).ToString() + ", " + ClsFunction.Val(TDarsadTafkikarse.Text).ToString() + " , N'" + TSharhTafkikarse.Text.Replace("'", "''") + "' ,'" + ClsFunction.code_dy + "')");
                                                // Logs the insert with the user id, the server date
                                                // converted by MiladiToShamsi and a time joined
                                                // without zero padding (9 h 5 min 7 s becomes
                                                // 9:5:7). Sharh_save_deleteDaftarche is then cleared
                                                // so its text is not logged again.
                                                ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
                                                Sharh_save_deleteDaftarche = "";
                                                // dgcount 1 tells the grid-refresh methods to select
                                                // the last row after rebinding.
                                                dgcount = 1;
                                            }
                                            // In update mode the row is matched on TIdTafkikArse
                                            // together with IdZ and code_dy, so rows of another
                                            // list entry or code_dy are untouched. No log entry is
                                            // written for updates.
                                            if (!NewButton.Enabled)
                                            {
                                                ClsFunction.FunQry(false, "update  Table_ER_ZarayebListTafkikarse set  Noe=" + cno1.SelectedIndex + " ,TDateAsA='" + TDateAsA2.Text.Trim().Replace("'", "''") + "' , TDateTaA=N'" + TDateTaA2.Text.Replace("'", "''") + "',TMetrazAs= " + ClsFunction.Val(TMetrazAs.Text).ToString() + ",TMetrazTa= " + ClsFunction.Val(TMetrazTa.Text).ToString() + ", TDarsadTafkikarse =" + ClsFunction.Val(TDarsadTafkikarse.Text).ToString() + ", TSharhTafkikarse =N'" + TSharhTafkikarse.Text.Trim().Replace("'", "''") + "' where Id = '" + TIdTafkikArse.Text.Trim().Replace("'", "''") + "' and  IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "'   ");
                                                dgcount = 1;
                                            }
                                            // The form is reset only in interactive mode; other
                                            // callers keep the entered values.
                                            if (flagC == "0")
                                            {
                                                ResetTafArse();
                                            }
                                        }
        }

        /// <summary>
        /// Follows the same flow as SaveZaribTafkikArse for Table_ER_ZarayebListhafari: the yearly
        /// limit for 04 codes, checks on CodeList, TMabMetr and the date pair, the prompt, then
        /// insert or update chosen by NewButton.Enabled. The yearly lookup filters Noe by the
        /// conoe2 index and excludes the row in TIdHafari.
        /// </summary>
        public void SaveZaribHafari()
        {
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable TblAunt = new DataTable();
                TblAunt = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                if (TblAunt.Rows[0][0].ToString() == "False")
                {

                    // Noe is compared unquoted here, as the number from conoe2.SelectedIndex,
                    // while IdZ and code_dy are compared as quoted text.
                    TblAunt = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ZarayebListhafari  where Id <> '" + TIdHafari.Text.Trim().Replace("'", "''") + "' and   Noe=" + conoe2.SelectedIndex + " and  IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "' and  TDateAsA>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateTaA<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");

                    if (TblAunt.Rows.Count > 0)
                    {
                        if (flagC == "0")
                        {
                            FarsiMessageBox.MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        }
                        return;
                    }
                }
            }
            if (CodeList == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
                if (ClsFunction.Val(TMabMetr.Text.Trim()) == 0)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا مبلغ را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    TMabMetr.Focus();
                }
                else
                    if (!ClsFunction.IsDate(TDateAsA3.Text))
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        TDateAsA3.Focus();
                    }
                    else
                        if (!ClsFunction.IsDate(TDateTaA3.Text) & TDateTaA3.Text.Trim() != "")
                        {
                            FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                            TDateTaA3.Focus();
                        }
                        else
                            if (string.Compare(TDateAsA3.Text, TDateTaA3.Text) == 1 & TDateTaA3.Text.Trim() != "")
                            {
                                FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                                TDateAsA3.Focus();
                            }
                            else
                            {
                                DataTable TblAunt = new DataTable();
                                if (flagC == "0")
                                {
                                    System.Windows.Forms.DialogResult results = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                                    if (results != System.Windows.Forms.DialogResult.Yes)
                                    {
                                        // Declining focuses conoe2 and returns with nothing saved.
                                        conoe2.Focus();
                                        return;
                                    }
                                }
                                if (NewButton.Enabled)
                                {
                                    // The new Id comes from MaxIdBedomDeh with the IdZ filter, and
                                    // TMabMetr is written as the number Val returns.
                                    ClsFunction.FunQry(false, " insert into   Table_ER_ZarayebListhafari(  IdZ, Id, Noe, TDateAsA, TDateTaA, TMabMetr, TSharhhafari,code_dy)values(N'" + CodeList + "','" + ClsFunction.MaxIdBedomDeh(" Table_ER_ZarayebListhafari", "", "  and IdZ='" + CodeList + "'") + "', " + conoe2.SelectedIndex + ", N'" + TDateAsA3.Text.Replace("'", "''") + "', N'" + TDateTaA3.Text.Replace("'", "''") + "', " + ClsFunction.Val(TMabMetr.Text).ToString() + " , N'" + TSharhhafari.Text.Replace("'", "''") + "' ,'" + ClsFunction.code_dy + "') ");
                                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
                                    Sharh_save_deleteDaftarche = "";
                                    dgcount = 1;
                                }
                                if (!NewButton.Enabled)
                                {
                                    // The update matches TIdHafari with IdZ and code_dy. dgcount
                                    // is set, but no log entry is written.
                                    ClsFunction.FunQry(false, "update   Table_ER_ZarayebListhafari set  Noe=" + conoe2.SelectedIndex + " ,TDateAsA='" + TDateAsA3.Text.Trim().Replace("'", "''") + "' , TDateTaA=N'" + TDateTaA3.Text.Replace("'", "''") + "',TMabMetr= " + ClsFunction.Val(TMabMetr.Text).ToString() + ", TSharhhafari =N'" + TSharhhafari.Text.Trim().Replace("'", "''") + "' where Id = '" + TIdHafari.Text.Trim().Replace("'", "''") + "' and  IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                                    dgcount = 1;
                                }
                                if (flagC == "0")
                                {
                                    ResetHafari();
                                }

                            }
        }

        /// <summary>
        /// Adds or edits an entry of Table_ER_ZarayebList, the list whose Id the detail tables hold
        /// in IdZ. An enabled TId marks a new entry and a disabled TId means the shown entry is
        /// edited. Unlike the detail saves, this method always prompts and always resets, with no
        /// flagC test.
        /// </summary>
        public void SaveList()
        {
            DataTable TblAunt = new DataTable();

            // A row with Id 999999999 means the nine-digit Id range is used up, so a new entry
            // (blank TId) is refused. Editing an existing entry is still allowed.
            TblAunt = ClsFunction.FunQry(false, "select Id from Table_ER_ZarayebList where  Id ='999999999'  ");
            if (TblAunt.Rows.Count > 0 & string.IsNullOrEmpty(TId.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (string.IsNullOrEmpty(Co1.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (string.IsNullOrEmpty(TName.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نام را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TName.Focus();
            }
            else
            {
                DataTable TblAunt1 = new DataTable();

                // Names must be unique after toPersianSQL, so any row with the same name and a
                // different Id blocks the save. On a new entry TId is blank, so every existing row
                // is compared.
                TblAunt1 = ClsFunction.FunQry(false, "select Id from Table_ER_ZarayebList where  Name = N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "' and Id <>'" + TId.Text.Trim().Replace("'", "''") + "' ");
                if (TblAunt1.Rows.Count > 0)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "نام فوق قبلا ثبت شده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    TName.Focus();
                }
                else
                {
                    // The insert branch and the update branch below are separate tests, each with
                    // its own prompt; declining either returns before any write.
                    if (TId.Enabled)
                    {
                        System.Windows.Forms.DialogResult results = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        if (results != System.Windows.Forms.DialogResult.Yes)
                        {
                            TName.Focus();
                            return;
                        }


                        // The Id comes from MaxIdBedomDeh given TId's text, and Noe stores the Co1
                        // index. Name and Sharh pass through toPersianSQL, as in the duplicate
                        // check, so stored names compare equal to later lookups.
                        ClsFunction.FunQry(false, " insert into Table_ER_ZarayebList( Id, Noe, Name, Sharh)values('" + ClsFunction.MaxIdBedomDeh("Table_ER_ZarayebList", TId.Text.Trim(), "") + "',N'" + Co1.SelectedIndex + "',N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "')  ");
                        {
                            // Sharh_Save_DeleteArzesh runs before Amalkard, which logs
                            // Sharh_save_deleteArzesh; that field is cleared right after logging.
                            Sharh_Save_DeleteArzesh();
                        }
                        ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_deleteArzesh, "");
                        Sharh_save_deleteArzesh = "";
                        dgcount = 1;
                        Resetarzesh();
                    }

                    // This test runs after the insert branch and its Resetarzesh call, so the
                    // update branch runs only when TId is disabled at that point.
                    if (!TId.Enabled)
                    {
                        System.Windows.Forms.DialogResult results = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        if (results != System.Windows.Forms.DialogResult.Yes)
                        {
                            TName.Focus();
                            return;
                        }
                        // The update is keyed on TId alone, with no code_dy condition, and is
                        // followed by the same dgcount and reset steps as the insert without
                        // logging.
                        ClsFunction.FunQry(false, "update Table_ER_ZarayebList set Noe=N'" + Co1.SelectedIndex + "',Name=N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "',Sharh=N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "' where Id = '" + TId.Text.Trim().Replace("'", "''") + "' ");
                        dgcount = 1;
                        Resetarzesh();
                    }
                }
            }
        }
    }
}
