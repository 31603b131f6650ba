/*
 * Validates and saves one row of a coefficient list from this form into one of three tables,
 * Table_ER_ZarayebLisParvaneAlmosana, Table_ER_ZarayebListTagirkarbari or
 * Table_ER_ZarayebListFaaliyat, each handled by its own save method of the same shape. Each method
 * first runs a once-per-year duplicate check (only for code_dy values starting with "04" while
 * ZaribFlag is off), then a chain of field checks, then an optional confirmation. It inserts a new
 * row or updates the selected one depending on NewButton.Enabled. The methods share the form state
 * CodeList, flagC, dgcount and Sharh_save_deleteDaftarche, and when flagC is "0" each ends by
 * calling its matching reset method.
 */
#region Using Directives
using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;

using System.Drawing.Imaging;
using System.Security.Cryptography;
#endregion
namespace Bravara
{
	public partial class Frm_AR_Am_Arse_Darsad1 : System.Windows.Forms.Form
	{
        /// <summary>
        /// Doubles each apostrophe so the text can sit inside a single-quoted SQL literal, and
        /// turns null into an empty string; for example O'Neil becomes O''Neil.
        /// </summary>
        private static string SqlSafe(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }
        /// <summary>
        /// Saves a row of Table_ER_ZarayebLisParvaneAlmosana from the TDateAsPA, TDateTaPA,
        /// TZibanaAs, TZibanaTa, TMabPz and TSharhPA fields under the coefficient CodeList. It
        /// returns without saving at the first failed check.
        /// </summary>
        public void SaveZaribPA()
        {
            // The yearly duplicate rule applies only when code_dy starts with "04"; Substring(0,
            // 2) throws if code_dy is shorter than two characters.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {

                DataTable dtsalF = new DataTable();
                // Only the first row of Table_Setting is read, so that table must hold at least
                // one row or the indexing on the next line throws.
                dtsalF = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                // A bit column converts to the text "False", so the yearly limit is enforced only
                // while the flag is off.
                if (dtsalF.Rows[0][0].ToString() == "False")
                {
                    // The window runs from the year of date_roze: for date_roze "1402/05/10" it
                    // matches rows starting on or after "1402/01/01" and ending on or before
                    // "1402/12/30", compared as text. The current Id is excluded so that editing a
                    // row does not count the row itself.
                    DataTable dt0 = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ZarayebLisParvaneAlmosana  where Id <> '" + SqlSafe(TIdZP.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "' and  IdZ='" + CodeList + "'  and  TDateAsPA>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateTaPA<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
                    if (dt0.Rows.Count > 0)
                    {
                        // Any flagC other than "0" runs the save silently: no error text, no
                        // confirmation and no reset afterwards.
                        if (flagC == "0")
                            FarsiMessageBox.MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        // The method returns even when no message was shown, so a silent caller
                        // gets no sign that nothing was saved.
                        return;
                    }
                }
            }
            // The checks run as one else-if chain, so only the first failing field is reported.
            // Numeric fields are read through ClsFunction.Val and rejected when the result is
            // zero.
            if (CodeList == 0)
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            else if (ClsFunction.Val(TZibanaAs.Text.Trim()) == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا زیربنا(از) را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TZibanaAs.Focus();
            }
            else if (ClsFunction.Val(TZibanaTa.Text.Trim()) == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا زیربنا(تا) را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TZibanaTa.Focus();
            }

            else if (ClsFunction.Val(TMabPz.Text.Trim()) == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا مبلغ وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TMabPz.Focus();
            }
            else if (!ClsFunction.IsDate(TDateAsPA.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateAsPA.Focus();
            }
            else if (!ClsFunction.IsDate(TDateTaPA.Text) & TDateTaPA.Text.Trim() != "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateTaA.Focus();
            }
            else if (string.Compare(TDateAsPA.Text, TDateTaPA.Text) == 1 & TDateTaPA.Text.Trim() != "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateAsPA.Focus();
            }
            else
            {
                if (flagC == "0")
                {
                    // The default button is Yes; any other answer moves focus to CoKA and leaves
                    // the data untouched.
                    System.Windows.Forms.DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (dr != System.Windows.Forms.DialogResult.Yes)
                    {
                        CoKA.Focus(); return;
                    }
                }
                // New row: its Id comes from MaxIdBedomDeh, scoped to rows with the same IdZ, so
                // numbering is per coefficient list.
                if (NewButton.Enabled == true)
                {
                    ClsFunction.FunQry(false, " insert into  Table_ER_ZarayebLisParvaneAlmosana(   IdZ, Id, TDateAsPA, TDateTaPA, TZibanaAs, TZibanaTa, TMabPz, TSharhPA,code_dy)values(N'" + CodeList + "','" + ClsFunction.MaxIdBedomDeh("Table_ER_ZarayebLisParvaneAlmosana", "", "  and IdZ='" + CodeList + "'") + "','" + SqlSafe(TDateAsPA.Text) + "','" + SqlSafe(TDateTaPA.Text) + "','" + ClsFunction.Val(TZibanaAs.Text) + "','" + ClsFunction.Val(TZibanaTa.Text) + "','" + ClsFunction.Val(TMabPz.Text) + "',N'" + SqlSafe(TSharhPA.Text) + "','" + ClsFunction.code_dy + "')  ");
                    // The action log entry gets a date from MiladiToShamsi and a time built
                    // without zero padding, so 9:05:07 is written as "9:5:7".
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", Text.Trim(), Sharh_save_deleteDaftarche, "");
                    // The log description is cleared right after it is written, so the next save
                    // cannot reuse it.
                    Sharh_save_deleteDaftarche = "";
                    // dgcount is set to 1 after both the insert and the update.
                    dgcount = 1;
                }
                // Edit mode: the row picked by TIdZP is rewritten in place and keeps its Id and
                // IdZ.
                if (NewButton.Enabled == false)
                {
                    // The WHERE clause also matches IdZ and code_dy, so a TIdZP value that belongs
                    // to another list or code_dy updates nothing.
                    string query11 = "update  Table_ER_ZarayebLisParvaneAlmosana set TDateAsPA='" + SqlSafe(TDateAsPA.Text) + "',TDateTaPA='" + SqlSafe(TDateTaPA.Text) + "',TZibanaAs='" + ClsFunction.Val(TZibanaAs.Text) + "',TZibanaTa='" + ClsFunction.Val(TZibanaTa.Text) + "',TMabPz='" + ClsFunction.Val(TMabPz.Text) + "',TSharhPA=N'" + SqlSafe(TSharhPA.Text) + "' where Id = '" + SqlSafe(TIdZP.Text.Trim()) + "' and  IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "' ";
                    ClsFunction.FunQry(false, query11);
                    dgcount = 1;
                }
                // The reset runs only in interactive mode, so silent callers keep the field values
                // after saving.
                if (flagC == "0") ResetPalmosana();
            }
        }
        /// <summary>
        /// Saves a row of Table_ER_ZarayebListTagirkarbari from the two combo boxes CoKF and CoKD,
        /// the percentage TDarsadTa, the date range and TSharhTa. It follows the same check,
        /// confirm and insert-or-update order as SaveZaribPA.
        /// </summary>
        public void SaveZaribTA()
        {
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {

                DataTable dtsalF = new DataTable();
                dtsalF = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                if (dtsalF.Rows[0][0].ToString() == "False")
                {
                    // The yearly duplicate is looked for per pair of CoKF and CoKD selections, so
                    // one list can hold a row for each pair in the same year. SelectedIndex is -1
                    // when nothing is selected, and that value is compared as "-1".
                    DataTable dt0 = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ZarayebListTagirkarbari  where Id <> '" + SqlSafe(TIdTk.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "' and IdZ='" + CodeList + "'  and CoKF='" + CoKF.SelectedIndex.ToString() + "' and CoKD='" + CoKD.SelectedIndex.ToString() + "'  and  TDateAsTa>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateTaTa<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
                    if (dt0.Rows.Count > 0)
                    {
                        if (flagC == "0")
                            FarsiMessageBox.MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }
            }
            if (CodeList == 0)
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            else if (ClsFunction.Val(TDarsadTa.Text.Trim()) == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا درصد را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDarsadTa.Focus();
            }
            else if (!ClsFunction.IsDate(TDateAsTa.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateAsTa.Focus();
            }
            else if (!ClsFunction.IsDate(TDateTaTa.Text) & TDateTaTa.Text.Trim() != "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateTaA.Focus();
            }
            else if (string.Compare(TDateAsTa.Text, TDateTaTa.Text) == 1 & TDateTaTa.Text.Trim() != "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateAsTa.Focus();
            }
            else
            {
                if (flagC == "0")
                {
                    System.Windows.Forms.DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (dr != System.Windows.Forms.DialogResult.Yes)
                    {
                        CoKA.Focus(); return;
                    }
                }
                if (NewButton.Enabled == true)
                {
                    // The combo box choices are stored as their list positions, not their
                    // displayed text, so reordering the combo items changes what saved rows mean.
                    ClsFunction.FunQry(false, " insert into  Table_ER_ZarayebListTagirkarbari(  IdZ, Id, CoKF, CoKD, TDarsadTa, TDateAsTa, TDateTaTa, TSharhTa,code_dy)values(N'" + CodeList + "','" + ClsFunction.MaxIdBedomDeh("Table_ER_ZarayebListTagirkarbari", "", "  and IdZ='" + CodeList + "'") + "','" + CoKF.SelectedIndex.ToString() + "' , '" + CoKD.SelectedIndex.ToString() + "',N'" + ClsFunction.Val(TDarsadTa.Text) + "',N'" + SqlSafe(TDateAsTa.Text) + "',N'" + SqlSafe(TDateTaTa.Text) + "',N'" + SqlSafe(TSharhTa.Text) + "','" + ClsFunction.code_dy + "')  ");
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", Text.Trim(), Sharh_save_deleteDaftarche, "");
                    Sharh_save_deleteDaftarche = "";
                    dgcount = 1;
                }
                if (NewButton.Enabled == false)
                {
                    // Unlike the list update in SaveZaribPA, this update also rewrites CoKF and
                    // CoKD, so an edit can move a row to another pair.
                    string query11 = "update  Table_ER_ZarayebListTagirkarbari set CoKF='" + CoKF.SelectedIndex.ToString() + "' , CoKD='" + CoKD.SelectedIndex.ToString() + "',TDarsadTa=N'" + ClsFunction.Val(TDarsadTa.Text) + "',TDateAsTa=N'" + SqlSafe(TDateAsTa.Text) + "',TDateTaTa=N'" + SqlSafe(TDateTaTa.Text) + "',TSharhTa=N'" + SqlSafe(TSharhTa.Text) + "' where Id = '" + SqlSafe(TIdTk.Text.Trim()) + "' and  IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "' ";
                    ClsFunction.FunQry(false, query11);
                    dgcount = 1;
                }
                // The reset runs only in interactive mode, as in SaveZaribPA.
                if (flagC == "0") ResetTA();
            }
        }
        /// <summary>
        /// Saves a row of Table_ER_ZarayebListFaaliyat from the CoVs selection, the amount TMabSVs,
        /// the date range and TSharhVs, following the same steps as the other two save methods.
        /// </summary>
        public void SaveZaribFH()
        {
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {

                DataTable dtsalF = new DataTable();
                dtsalF = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                if (dtsalF.Rows[0][0].ToString() == "False")
                {
                    // Here the yearly duplicate is looked for per CoVs selection within the
                    // coefficient list.
                    DataTable dt0 = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ZarayebListFaaliyat  where Id <> '" + SqlSafe(TIdVs.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "' and CoVs='" + CoVs.SelectedIndex.ToString() + "' and  IdZ='" + CodeList + "'  and  TDateAsVs>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateTaVs<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
                    if (dt0.Rows.Count > 0)
                    {
                        if (flagC == "0")
                            FarsiMessageBox.MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }
            }
            if (CodeList == 0)
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            else if (ClsFunction.Val(TMabSVs.Text.Trim()) == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا مبلغ را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDarsadTa.Focus();
            }
            else if (!ClsFunction.IsDate(TDateAsVs.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateAsTa.Focus();
            }
            else if (!ClsFunction.IsDate(TDateTaVs.Text) & TDateTaVs.Text.Trim() != "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateTaA.Focus();
            }
            else if (string.Compare(TDateAsVs.Text, TDateTaVs.Text) == 1 & TDateTaVs.Text.Trim() != "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateAsVs.Focus();
            }
            else
            {

                if (flagC == "0")
                {
                    System.Windows.Forms.DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (dr != System.Windows.Forms.DialogResult.Yes)
                    {
                        CoKA.Focus(); return;
                    }
                }
                if (NewButton.Enabled == true)
                {
                    // The CoVs list position is stored as text, and every other text value goes in
                    // as a Unicode N'' literal.
                    ClsFunction.FunQry(false, " insert into  Table_ER_ZarayebListFaaliyat(  IdZ, Id, CoVs, TMabSVs, TDateAsVs, TDateTaVs, TSharhVs,code_dy)values(N'" + CodeList + "','" + ClsFunction.MaxIdBedomDeh("Table_ER_ZarayebListFaaliyat", "", "  and IdZ='" + CodeList + "'") + "','" + CoVs.SelectedIndex.ToString() + "' , N'" + ClsFunction.Val(TMabSVs.Text) + "', N'" + SqlSafe(TDateAsVs.Text) + "', N'" + SqlSafe(TDateTaVs.Text) + "', N'" + SqlSafe(TSharhVs.Text) + "', '" + ClsFunction.code_dy + "')  ");
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", Text.Trim(), Sharh_save_deleteDaftarche, "");
                    Sharh_save_deleteDaftarche = "";
                    dgcount = 1;
                }
                if (NewButton.Enabled == false)
                {
                    // The update can change CoVs as well, and it selects the row by TIdVs together
                    // with IdZ and code_dy.
                    string query11 = "update  Table_ER_ZarayebListFaaliyat set CoVs='" + CoVs.SelectedIndex.ToString() + "' , TMabSVs=N'" + ClsFunction.Val(TMabSVs.Text) + "',TDateAsVs= N'" + SqlSafe(TDateAsVs.Text) + "',TDateTaVs= N'" + SqlSafe(TDateTaVs.Text) + "', TSharhVs=N'" + SqlSafe(TSharhVs.Text) + "' where Id = '" + SqlSafe(TIdVs.Text.Trim()) + "' and  IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "' ";
                    ClsFunction.FunQry(false, query11);
                    dgcount = 1;
                }
                // The reset runs only in interactive mode, as in the other two save methods.
                if (flagC == "0") ResetFH();
            }
        }
    }
}
