/*
 * Three save routines write rows to Table_ER_ZarayebListTablo, Table_ER_ZarayebListMashin and
 * Table_ER_ZarayebListJVN. Each row is keyed by the form's CodeList (column IdZ) and
 * ClsFunction.code_dy. Each routine runs the same sequence: an optional one-per-year duplicate
 * guard, field checks that stop at the first failure, a confirmation prompt, then an insert or an
 * update chosen by NewButton.Enabled. When flagC is "0" the routines show messages, ask for
 * confirmation and reset the fields afterwards; any other value skips all dialogs. QuoteSql
 * doubles single quotes in the text values spliced into the SQL strings.
 */
#pragma warning disable 1591

namespace Bravara
{
    using System;
    using System.Data;
    using System.Windows.Forms;

    public partial class Frm_AR_Am_Arse_Darsad1 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Doubles every single quote so a text value can sit inside a quoted SQL literal, e.g.
        /// O'Brien becomes O''Brien; null is returned as null rather than an empty string.
        /// </summary>
        private static string QuoteSql(string value)
        {
            return value == null ? null : value.Replace("'", "''");
        }

        /// <summary>
        /// Validates the Tablo fields, asks for confirmation when flagC is "0", then inserts or
        /// updates one Table_ER_ZarayebListTablo row for the current CodeList and code_dy, logging
        /// inserts only.
        /// </summary>
        public void SaveZaribTablo()
        {

            // The duplicate guard runs only when code_dy starts with "04"; for any other prefix
            // the method goes straight to the field checks.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable dtd = new DataTable();
                // Expects Table_Setting to return at least one row, because the first row's first
                // column is read without a row-count check.
                dtd = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                // The guard applies only when ZaribFlag reads as the text "False"; any other value
                // lets several rows exist in one year.
                if (dtd.Rows[0][0].ToString() == "False")
                {
                    DataTable dt1 = new DataTable();
                    // The year comes from the first four characters of date_roze, so a date_roze
                    // of 1402/05/10 searches from 1402/01/01 to 1402/12/30. The Id of the row
                    // being edited is excluded, and matching also uses the CoNt selection.
                    dt1 = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ZarayebListTablo  where Id <> '" + QuoteSql(TIdTab.Text.Trim()) + "' and  code_dy='" + ClsFunction.code_dy + "' and IdZ='" + this.CodeList + "'  and CoNt='" + this.CoNt.SelectedIndex + "'  and  TDateAsT>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateTaT<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
                    if (dt1.Rows.Count > 0)
                    {
                        // A matching row always stops the save, but the error is shown only when
                        // flagC is "0"; otherwise the method returns silently.
                        if (flagC == "0")
                        {
                            FarsiMessageBox.MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        }
                        return;
                    }
                }
            }
            // The checks run in order and stop at the first failure: a CodeList is required, then
            // a nonzero value, then a valid from-date, then an optional valid to-date that is not
            // earlier.
            if (CodeList == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            else if (ClsFunction.Val(TZaribt.Text.Trim()) == 0)
            {
                // Reached when ClsFunction.Val reads TZaribt as zero, which includes an empty box
                // as well as an explicit 0.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDarsadTa.Focus();
                return;
            }
            else if (!ClsFunction.IsDate(TDateAsT.Text))
            {
                // The from-date is mandatory; any text ClsFunction.IsDate rejects stops the save
                // here.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateAsTa.Focus();
                return;
            }

            else if ((!ClsFunction.IsDate(TDateTaT.Text)) & TDateTaT.Text.Trim() != "")
            {
                // Reached only for a non-empty to-date that is not a valid date, so leaving the
                // to-date blank is accepted.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateTaA.Focus();
                return;
            }
            else if (string.Compare(TDateAsT.Text, TDateTaT.Text) == 1 & TDateTaT.Text.Trim() != "")
            {
                // The dates are compared as plain strings, so the order holds only when both use
                // the same zero-padded layout; 1402/02/01 sorts after 1402/01/31, but 1402/2/1
                // would not compare correctly with 1402/10/01.
                FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateAsT.Focus();
                return;
            }


            // Only interactive calls (flagC "0") ask for confirmation; any answer other than Yes
            // returns focus to CoKA and saves nothing.
            if (this.flagC == "0")
            {
                DialogResult dr;
                dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (!(dr == DialogResult.Yes))
                {
                    CoKA.Focus();
                    return;
                }
            }


            // NewButton.Enabled selects the mode: enabled means a new row is inserted, disabled
            // means the row named by TIdTab is updated.
            if (this.NewButton.Enabled)
            {
                // The new Id comes from ClsFunction.MaxIdBedomDeh, limited to rows with the same
                // IdZ. CoNt is stored as its SelectedIndex and TZaribt as the number from
                // ClsFunction.Val, not the raw text.
                ClsFunction.FunQry(false, " insert into  Table_ER_ZarayebListTablo(  IdZ, Id, CoNt, TZaribt, TDateAsT, TDateTaT, TSharhT,code_dy )values(N'" + CodeList + "','" + ClsFunction.MaxIdBedomDeh("Table_ER_ZarayebListTablo", "", "  and IdZ='" + this.CodeList + "'") + "','" + this.CoNt.SelectedIndex + "' , N'" + ClsFunction.Val(this.TZaribt.Text) + "', N'" + QuoteSql(this.TDateAsT.Text) + "', N'" + QuoteSql(this.TDateTaT.Text) + "', N'" + QuoteSql(this.TSharhT.Text) + "', N'" + ClsFunction.code_dy + "')  ");

                string IdKarbar = ClsFunction.IdKarbar;
                // The log date and time come from Classfrm.dRemoteDate, not the local clock; the
                // date is passed through ClsFunction.MiladiToShamsi.
                string DateSave = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
                // Parts are not zero-padded, so 9 hours, 5 minutes and 7 seconds give 9:5:7.
                string TimeSave = Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second;
                // Only inserts are logged through ClsFunction.Amalkard. Sharh_save_deleteDaftarche
                // is passed in and then cleared, so each description is logged once.
                ClsFunction.Amalkard(IdKarbar, DateSave, TimeSave, "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
                Sharh_save_deleteDaftarche = "";
                dgcount = 1;
            }
            // Tests the opposite value of the same flag, so after the insert branch this branch is
            // skipped.
            if (!this.NewButton.Enabled)
            {
                // The update matches on Id, IdZ and code_dy together, so a TIdTab value from
                // another CodeList or code_dy changes no row.
                ClsFunction.FunQry(false, "update  Table_ER_ZarayebListTablo set CoNt='" + this.CoNt.SelectedIndex + "' , TZaribt=N'" + ClsFunction.Val(this.TZaribt.Text) + "',TDateAsT= N'" + QuoteSql(this.TDateAsT.Text) + "',TDateTaT= N'" + QuoteSql(this.TDateTaT.Text) + "', TSharhT =N'" + QuoteSql(this.TSharhT.Text) + "' where Id = '" + QuoteSql(this.TIdTab.Text.Trim()) +"' and  IdZ='" + this.CodeList + "' and code_dy='" + ClsFunction.code_dy + "' ");
                dgcount = 1;
            }
            // Fields are cleared only in interactive mode, so a caller with another flagC keeps
            // the entered values after the save.
            if (flagC == "0")
            {
                ResetTablo();
            }

        }


        /// <summary>
        /// Same sequence as SaveZaribTablo for Table_ER_ZarayebListMashin. Here the duplicate guard
        /// and the row are also keyed by the IdM text, and an IdM check is added to the validation
        /// chain.
        /// </summary>
        public void SaveZaribKm()
        {

            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable dtd = new DataTable();
                dtd = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                if (dtd.Rows[0][0].ToString() == "False")
                {
                    DataTable dt1 = new DataTable();
                    // Unlike the Tablo guard, this one matches IdM rather than a combo index, so
                    // each IdM value may have its own row in the same year.
                    dt1 = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ZarayebListMashin  where Id <> '" + QuoteSql(TIdM.Text.Trim()) + "' and  code_dy='" + ClsFunction.code_dy + "' and  IdZ='" + this.CodeList + "' and IdM='" + QuoteSql(this.IdM.Text) + "'  and  TDateAsM>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateTaM<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
                    if (dt1.Rows.Count > 0)
                    {
                        if (flagC == "0")
                        {
                            FarsiMessageBox.MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        }
                        return;
                    }
                }
            }
            if (CodeList == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            else if (ClsFunction.Val(TmabSa.Text.Trim()) == 0)
            {
                // Rejects a TmabSa amount that ClsFunction.Val reads as zero, including an empty
                // box.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDarsadTa.Focus();
                return;
            }
            else if (ClsFunction.Val(IdM.Text.Trim()) == 0)
            {
                // IdM must parse to a nonzero value through ClsFunction.Val before the row is
                // accepted.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نوع ماشین آلات را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                IdM.Focus();
                return;
            }
            else if (!ClsFunction.IsDate(TDateAsM.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                // The machinery form uses its own date boxes, TDateAsM and TDateTaM, with the same
                // mandatory-from and optional-to rules as the Tablo fields.
                TDateAsM.Focus();
                return;
            }
            else if ((!ClsFunction.IsDate(TDateTaM.Text)) & TDateTaM.Text.Trim() != "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateTaA.Focus();
                return;
            }
            else if (string.Compare(TDateAsM.Text, TDateTaM.Text) == 1 & TDateTaM.Text.Trim() != "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                // Raised only when the to-date is filled in and sorts before the from-date as a
                // string.
                TDateAsM.Focus();
                return;
            }
            // The prompt and its Yes check work as in SaveZaribTablo; declining leaves the
            // database untouched.
            if (this.flagC == "0")
            {
                DialogResult dr;
                dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (!(dr == DialogResult.Yes))
                {
                    CoKA.Focus();
                    return;
                }
            }

            if (this.NewButton.Enabled)
            {
                // IdM is stored as quoted text as typed, while TmabSa is stored as the number from
                // ClsFunction.Val.
                ClsFunction.FunQry(false, " insert into  Table_ER_ZarayebListMashin(  IdZ, Id, IdM, TmabSa, TDateAsM, TDateTaM, TSharhM ,code_dy   )values(N'" + CodeList + "','" + ClsFunction.MaxIdBedomDeh("Table_ER_ZarayebListMashin", "", "  and IdZ='" + this.CodeList + "'") + "','" + QuoteSql(IdM.Text) + "' , N'" + ClsFunction.Val(this.TmabSa.Text) + "', N'" + QuoteSql(this.TDateAsM.Text) + "', N'" + QuoteSql(this.TDateTaM.Text) + "', N'" + QuoteSql(this.TSharhM.Text) + "', '" + ClsFunction.code_dy + "')  ");

                string IdKarbar = ClsFunction.IdKarbar;
                string DateSave = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
                string TimeSave = Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second;
                // The log entry carries the form's title text, so entries from the three routines
                // differ only by the description passed in.
                ClsFunction.Amalkard(IdKarbar, DateSave, TimeSave, "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
                Sharh_save_deleteDaftarche = "";
                dgcount = 1;
            }
            if (!this.NewButton.Enabled)
            {

                // The update sets IdM as well, so editing can move a row to another IdM. It is
                // keyed by TIdM together with IdZ and code_dy.
                ClsFunction.FunQry(false, "update  Table_ER_ZarayebListMashin set IdM='" + QuoteSql(IdM.Text) + "' , TmabSa=N'" + ClsFunction.Val(this.TmabSa.Text) + "',TDateAsM= N'" + QuoteSql(this.TDateAsM.Text) + "',TDateTaM= N'" + QuoteSql(this.TDateTaM.Text) + "', TSharhM    =N'" + QuoteSql(this.TSharhM.Text) + "' where Id = '" + QuoteSql(this.TIdM.Text.Trim()) + "' and  IdZ='" + this.CodeList + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                dgcount = 1;
            }
            if (flagC == "0")
            {
                // ResetKM clears the machinery fields only, leaving the Tablo and JVN fields as
                // they were.
                ResetKM();
            }

        }





        /// <summary>
        /// Same sequence for Table_ER_ZarayebListJVN, keyed by the CoVn selection. Unlike the other
        /// two routines, it wraps the database writes in a try block.
        /// </summary>
        public void SaveZaribJT()
        {

            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable dtd = new DataTable();
                dtd = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                if (dtd.Rows[0][0].ToString() == "False")
                {
                    DataTable dt1 = new DataTable();
                    // Excludes the record being edited by its Id, so saving an existing fine
                    // record is not counted as a duplicate of itself.
                    dt1 = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ZarayebListJVN  where Id <> '" + QuoteSql(TIdVn.Text.Trim()) + "' and  code_dy='" + ClsFunction.code_dy + "' and  IdZ='" + this.CodeList + "' and CoVn='" + this.CoVn.SelectedIndex + "'  and  TDateAsVn>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateTaVn<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
                    // Any matching Id in the year blocks the save, whether or not the existing row
                    // has a to-date within the year range.
                    if (dt1.Rows.Count > 0)
                    {
                        if (flagC == "0")
                        {
                            FarsiMessageBox.MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        }
                        return;
                    }
                }
            }


            if (CodeList == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            else if (ClsFunction.Val(TmabJVn.Text.Trim()) == 0)
            {
                // The required value here is the TmabJVn amount; a value ClsFunction.Val reads as
                // zero stops the save with focus on TmabJVn.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا مبلغ جریمه را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TmabJVn.Focus();
                return;
            }
            else if (!ClsFunction.IsDate(TDateAsVn.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                // Validation failures return before the try block, so they are never routed
                // through its catch.
                TDateAsVn.Focus();
                return;
            }
            else if ((!ClsFunction.IsDate(TDateTaVn.Text)) & TDateTaVn.Text.Trim() != "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateTaA.Focus();
                return;
            }
            else if (string.Compare(TDateAsVn.Text, TDateTaVn.Text) == 1 & TDateTaVn.Text.Trim() != "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                // An empty to-date skips this check because of the second operand.
                TDateAsVn.Focus();
                return;
            }


            // The confirmation runs before the try block; declining it returns without touching
            // the database.
            if (this.flagC == "0")
            {
                DialogResult dr;
                dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (!(dr == DialogResult.Yes))
                {
                    CoKA.Focus();
                    return;
                }
            }

            // Any exception from the insert, the log call or the update is shown to the user in
            // interactive mode and passed on otherwise, and the fields are not reset.
            try
            {
                if (this.NewButton.Enabled)
                {
                    // If the insert succeeds but the Amalkard call throws, the row stays written
                    // and dgcount is not set.
                    ClsFunction.FunQry(false, " insert into  Table_ER_ZarayebListJVN(  IdZ, Id, CoVn, TmabJVn, TDateAsVn, TDateTaVn, TSharhVn,code_dy )values(N'" + CodeList + "','" + ClsFunction.MaxIdBedomDeh("Table_ER_ZarayebListJVN", "", "  and IdZ='" + this.CodeList + "'") + "','" + this.CoVn.SelectedIndex + "' , N'" + ClsFunction.Val(this.TmabJVn.Text) + "', N'" + QuoteSql(this.TDateAsVn.Text) + "', N'" + QuoteSql(this.TDateTaVn.Text) + "', N'" + QuoteSql(this.TSharhVn.Text) + "', '" + ClsFunction.code_dy + "')  ");

                    string IdKarbar = ClsFunction.IdKarbar;
                    string DateSave = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
                    string TimeSave = Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second;
                    ClsFunction.Amalkard(IdKarbar, DateSave, TimeSave, "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
                    Sharh_save_deleteDaftarche = "";
                    dgcount = 1;

                }
                if (!this.NewButton.Enabled)
                {
                    // CoVn is saved as its SelectedIndex, matching how the duplicate guard
                    // compares it.
                    ClsFunction.FunQry(false, "update  Table_ER_ZarayebListJVN set CoVn='" + this.CoVn.SelectedIndex + "' , TmabJVn=N'" + ClsFunction.Val(this.TmabJVn.Text) + "',TDateAsVn= N'" + QuoteSql(this.TDateAsVn.Text) + "',TDateTaVn= N'" + QuoteSql(this.TDateTaVn.Text) + "', TSharhVn =N'" + QuoteSql(this.TSharhVn.Text) + "' where Id = '" + QuoteSql(this.TIdVn.Text.Trim()) + "' and  IdZ='" + this.CodeList + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                    dgcount = 1;
                }
                if (flagC == "0")
                {
                    // ResetJT runs inside the try, so a failure before it leaves the entered JVN
                    // values in place.
                    ResetJT();
                }
            }
            catch (Exception ex)
            {
                // Non-interactive callers get the original exception with its stack trace intact,
                // via a bare throw.
                if (flagC != "0")
                {
                    throw;
                }
                // Interactive callers see only the exception message; the method then returns
                // normally, so callers cannot tell the save failed.
                FarsiMessageBox.MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }



    }
}

#pragma warning restore 1591
