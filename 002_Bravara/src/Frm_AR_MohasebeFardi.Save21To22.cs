/*
 * Saves the entries of two tabs of the form, numbered 21 and 22, into
 * Table_AR_MohasebeFardiParvane, with each row scoped by ClsFunction.code_dy. Each Save method
 * runs a chain of checks that stops at the first one that fails and shows an error box. It then
 * asks the user to confirm, and either inserts a new row with Noe set to 21 or 22 or updates an
 * existing one, depending on whether that tab's Id box is enabled. Both methods read form controls
 * and fields shared with the rest of the partial class, such as TAvarez, IdPI, dgcount and
 * Sharh_save_delete. They send their SQL through the connection Fensaro.set_data.con, and a
 * successful save ends by calling Reset1.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Web;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi
    {
        /// <summary>
        /// Validates tab 21's fields, then inserts or updates its row. Because the checks are an
        /// else-if chain, only the first failing check is reported. Nothing is written until every
        /// check passes, any required attachment row exists and the user confirms.
        /// </summary>
        public void Save21()
        {
            DataTable dt = new DataTable();
            // Looks up the row with Id 999999999 for the current code_dy. If it exists, the error
            // below, which says codes longer than nine digits cannot be stored, is shown.
            dt = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='" + "999999999" + "' and code_dy='" + ClsFunction.code_dy + "' ");
            // Both parts must hold, so typing an Id into TId21 skips this guard even when that row
            // exists.
            if (dt.Rows.Count > 0 && string.IsNullOrEmpty(TId21.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (string.IsNullOrEmpty(TNameShakhash21.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate21.Text.Trim()))
            {
                // The name, TAvarez and date boxes are all required. The `|` operator evaluates
                // all three trims, which have no side effects, so the result is the same as with
                // `||`.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (!ClsFunction.IsDate(TDate21.Text))
            {
                // Only TDate21 must pass ClsFunction.IsDate. MohatPay21 is stored as typed, with
                // no check.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (TMabAvarez21.Text.Trim() == "")
            {
                // An empty TMabAvarez21 stops the save. This only tests for empty text, not
                // whether the text is a number.
                FarsiMessageBox.MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                // Holds the Id used by the insert or update. It stays empty until one of the two
                // blocks below sets it.
                string mId = "";

                // Only these two TAvarez texts require a matching row in Table_P_zamayem before
                // saving. Any other TAvarez value skips the lookup entirely.
                if (TAvarez.Text.Trim() == "عوارض ارزش افزوده ناشی از الحاق به بافت و تغییر کاربری عرصه در اجرای طرح های توسعه روستایی" | TAvarez.Text.Trim() == "عوارض ارزش افزوده ناشی از اجرای طرح های عمران روستایی")
                {
                    DataTable dt_Benefit = new DataTable();
                    // The match is keyed by code_dy, by FrmName equal to the TAvarez text itself,
                    // and by CodeRadif equal to IdPI.
                    SqlCommand selBenefit = new SqlCommand("select id from Table_P_zamayem where code_dy=@code_dy and FrmName=@FrmName and CodeRadif=@CodeRadif", Fensaro.set_data.con);
                    selBenefit.Parameters.AddWithValue("code_dy", ClsFunction.code_dy.Trim());
                    selBenefit.Parameters.AddWithValue("FrmName", TAvarez.Text.Trim());
                    selBenefit.Parameters.AddWithValue("CodeRadif", IdPI);
                    using (SqlDataAdapter daBenefit = new SqlDataAdapter(selBenefit))
                    {
                        daBenefit.Fill(dt_Benefit);
                    }
                    // If no matching row is found, the method returns before the confirmation box,
                    // so nothing is written and the form is not reset.
                    if (dt_Benefit.Rows.Count == 0)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "نامه ارزش گذاری زمین پیوست نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }

                // The confirmation is asked only after every check has passed, so a Yes always
                // leads to a write attempt.
                DialogResult answer = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (answer != DialogResult.Yes)
                {
                    // Declining moves focus to TNameShakhash20 and returns without writing or
                    // resetting anything.
                    TNameShakhash20.Focus(); return;
                }

                // A non-empty IdPI becomes the update key below. Disabling TId21 here forces the
                // update path, even if the box was enabled before.
                if (IdPI != "") TId21.Enabled = false;
                if (TId21.Enabled)
                {
                    // The new Id comes from ClsFunction.MaxId, given the table name and the typed
                    // Id. The result is kept in mId and written to the Id column.
                    mId =ClsFunction. MaxId("Table_AR_MohasebeFardiParvane", TId21.Text.Trim(), "");
                    // Columns that tab 21 does not use are written as constant 0. Noe is fixed at
                    // 21, which separates these rows from tab 22 rows in the same table; Save22's
                    // update filters on Noe=22.
                    SqlCommand insert = new SqlCommand(" insert into Table_AR_MohasebeFardiParvane (code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2, Avarez,Noe,TMabGT,Shart_T )  values (@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2, @Avarez, @Noe, @TMabGT,@Shart_T)", Fensaro.set_data.con);

                    insert.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                    insert.Parameters.AddWithValue("Id", mId);
                    // Avarez stores the Tag of TAvarez, not its text. A null Tag throws here,
                    // before anything is written.
                    insert.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                    insert.Parameters.AddWithValue("Noe", 21);
                    insert.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar21);
                    insert.Parameters.AddWithValue("IdShaksh", IdShaksh21);
                    insert.Parameters.AddWithValue("IdZamin", 0);
                    insert.Parameters.AddWithValue("TShSabti", 0);
                    insert.Parameters.AddWithValue("TNameShakhash2", TNameShakhash21.Text);
                    // SelectedIndex is -1 when nothing is selected, and -1 is stored as is.
                    insert.Parameters.AddWithValue("Co1_2", Co1_21.SelectedIndex);
                    insert.Parameters.AddWithValue("TDate2", TDate21.Text);
                    insert.Parameters.AddWithValue("MohatPay", MohatPay21.Text);
                    // TMasahatK comes from the Tag of TNSOr, not from its text. TMsahatHamkaf and
                    // TMabGT below come from the texts of TimeOr and MablaghOr. All three are
                    // converted by ClsFunction.Val.
                    insert.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TNSOr.Tag.ToString()));
                    insert.Parameters.AddWithValue("TArzeMabar", 0);
                    insert.Parameters.AddWithValue("CoZavabet", 0);
                    insert.Parameters.AddWithValue("ChSaken2", ChSaken21.Checked);
                    insert.Parameters.AddWithValue("TMsahatHamkaf", ClsFunction.Val(TimeOr.Text));
                    insert.Parameters.AddWithValue("TAvarezHamkaf", 0);
                    insert.Parameters.AddWithValue("TMsahatAval", 0);
                    insert.Parameters.AddWithValue("TAvarezAval", 0);
                    insert.Parameters.AddWithValue("CoPishamadgiAval", 0);
                    insert.Parameters.AddWithValue("TMsahatPAval", 0);
                    insert.Parameters.AddWithValue("TAvarezPAval", 0);
                    insert.Parameters.AddWithValue("TMsahatDovom", 0);
                    insert.Parameters.AddWithValue("TAvarezDovom", 0);
                    insert.Parameters.AddWithValue("CoPishamadgiDovom", 0);
                    insert.Parameters.AddWithValue("TMsahatPDovom", 0);
                    insert.Parameters.AddWithValue("TAvarezPDovom", 0);
                    insert.Parameters.AddWithValue("TSumAvarez", 0);
                    insert.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
                    insert.Parameters.AddWithValue("TAvarezAtash", 0);
                    insert.Parameters.AddWithValue("TAvarezKarshenasi", 0);
                    // The four amounts are converted with ClsFunction.Val. Only TMabAvarez21 was
                    // checked above, and only for emptiness.
                    insert.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez21.Text));
                    insert.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT21.Text));
                    insert.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT21.Text));
                    insert.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol21.Text));
                    insert.Parameters.AddWithValue("TSharh2", TSharh21.Text);
                    insert.Parameters.AddWithValue("TMabGT", ClsFunction.Val(MablaghOr.Text));
                    // Shart_T stores the index as a string, so a combo with nothing selected is
                    // saved as "-1".
                    insert.Parameters.AddWithValue("Shart_T", comboTakhfif21.SelectedIndex.ToString());

                    // This insert has no try block. An exception leaves Save21, and the steps
                    // after it, including Reset1, do not run.
                    insert.ExecuteNonQuery();

                    // After a successful insert, Sharh_Save_Delete runs, Sharh_save_delete is
                    // cleared and dgcount is set to 1. The update path below skips
                    // Sharh_Save_Delete and sets dgcount to 0 instead.
                    Sharh_Save_Delete();
                    Sharh_save_delete = "";
                    dgcount = 1;
                }

                // This separate if is tested after the insert block. It runs whenever TId21 is
                // disabled at this point, which is always the case when IdPI is set.
                if (TId21.Enabled == false)
                {
                    // IdPI takes priority over the typed Id as the key of the row to update.
                    if (IdPI != "")
                        mId = IdPI;
                    else
                        mId = TId21.Text.Trim();
                    // Only the data columns are rewritten; code_dy, Id and Noe keep their stored
                    // values. The row is found by Id and code_dy alone, with no filter on Noe.
                    SqlCommand update = new SqlCommand(" update Table_AR_MohasebeFardiParvane set    CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, " +
                       " TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, " +
                       " TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf," +
                       " TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval," +
                       " TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom," +
                       " CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez," +
                       " TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi," +
                       " TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2, Avarez=@Avarez, " +
                       " TMabGT=@TMabGT,Shart_T=@Shart_T where Id = @WhereId and  code_dy=@WhereCodeDy  ", Fensaro.set_data.con);

                    // WhereId and WhereCodeDy feed only the where clause. The remaining values
                    // mirror the insert, so both paths store the same data for the same form
                    // state.
                    update.Parameters.AddWithValue("WhereId", mId.Trim());
                    update.Parameters.AddWithValue("WhereCodeDy", ClsFunction.code_dy);
                    update.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar21);
                    update.Parameters.AddWithValue("IdShaksh", IdShaksh21);
                    update.Parameters.AddWithValue("IdZamin", 0);
                    update.Parameters.AddWithValue("TShSabti", 0);
                    update.Parameters.AddWithValue("TNameShakhash2", TNameShakhash21.Text);
                    update.Parameters.AddWithValue("Co1_2", Co1_21.SelectedIndex);
                    update.Parameters.AddWithValue("TDate2", TDate21.Text);
                    update.Parameters.AddWithValue("MohatPay", MohatPay21.Text);
                    update.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TNSOr.Tag.ToString()));
                    update.Parameters.AddWithValue("TArzeMabar", 0);
                    update.Parameters.AddWithValue("CoZavabet", 0);
                    update.Parameters.AddWithValue("ChSaken2", ChSaken21.Checked);
                    update.Parameters.AddWithValue("TMsahatHamkaf", ClsFunction.Val(TimeOr.Text));
                    update.Parameters.AddWithValue("TAvarezHamkaf", 0);
                    update.Parameters.AddWithValue("TMsahatAval", 0);
                    update.Parameters.AddWithValue("TAvarezAval", 0);
                    update.Parameters.AddWithValue("CoPishamadgiAval", 0);
                    update.Parameters.AddWithValue("TMsahatPAval", 0);
                    update.Parameters.AddWithValue("TAvarezPAval", 0);
                    update.Parameters.AddWithValue("TMsahatDovom", 0);
                    update.Parameters.AddWithValue("TAvarezDovom", 0);
                    update.Parameters.AddWithValue("CoPishamadgiDovom", 0);
                    update.Parameters.AddWithValue("TMsahatPDovom", 0);
                    update.Parameters.AddWithValue("TAvarezPDovom", 0);
                    update.Parameters.AddWithValue("TSumAvarez", 0);
                    update.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
                    update.Parameters.AddWithValue("TAvarezAtash", 0);
                    update.Parameters.AddWithValue("TAvarezKarshenasi", 0);
                    update.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez21.Text));
                    update.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT21.Text));
                    update.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT21.Text));
                    update.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol21.Text));
                    update.Parameters.AddWithValue("TSharh2", TSharh21.Text);
                    // Unlike Save22's update, this one rewrites Avarez as well.
                    update.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                    update.Parameters.AddWithValue("TMabGT", ClsFunction.Val(MablaghOr.Text));
                    update.Parameters.AddWithValue("Shart_T", comboTakhfif21.SelectedIndex.ToString());
                    // Update errors are caught. The message is shown and the method returns, so
                    // dgcount and the form's contents stay as they were.
                    try
                    {
                        update.ExecuteNonQuery();
                    }
                    catch (Exception ex)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                    dgcount = 0;
                }

                // Reached only after a successful insert or update. A failed check, a declined
                // confirmation or a failed update never gets here.
                Reset1();
            }
        }

        /// <summary>
        /// Follows the same overall flow as Save21, but for tab 22 and without the attachment
        /// lookup. It builds one SqlCommand: the statement text is picked first, and the parameters
        /// shared by both statements are added once. A single try covers the command and the
        /// follow-up steps.
        /// </summary>
        public void Save22()
        {
            DataTable dt = new DataTable();
            // The same guard as in Save21, here using the Id 191919191919191919 and the TId23 box.
            dt = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='" + "191919191919191919" + "' and code_dy='" + ClsFunction.code_dy + "' ");
            if (dt.Rows.Count > 0 && string.IsNullOrEmpty(TId23.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 19 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (Mablagh22.Text.Trim() == "" | Time22.Text.Trim() == "" | string.IsNullOrEmpty(TNameShakhash22.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate22.Text.Trim()))
            {
                // Tab 22 has two more required fields than tab 21, Mablagh22 and Time22. These
                // later supply TArzeMabar and TMsahatHamkaf.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (!ClsFunction.IsDate(MohatPay22.Text))
            {
                // MohatPay22 must also be a valid date here, unlike in tab 21. Each date failure
                // moves focus to the box that failed.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                MohatPay22.Focus();
            }
            else if (!ClsFunction.IsDate(TDate22.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDate22.Focus();
            }
            else if (TMabAvarez22.Text.Trim() == "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                // Confirmation follows directly after validation, because tab 22 has no attachment
                // check.
                DialogResult answer = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (answer != DialogResult.Yes)
                {
                    // Declining returns before any command is built, so nothing is sent to the
                    // database.
                    TNameShakhash19.Focus(); return;

                }

                // The command is created without text. Exactly one of the two blocks below sets
                // CommandText, because nothing between them changes TId22.Enabled.
                SqlCommand comsel = new SqlCommand();
                comsel.Connection = Fensaro.set_data.con;

                if (TId22.Enabled)
                {
                    // Noe, Avarez and code_dy exist only in the insert, and Id is taken differently
                    // by each statement. They are added in its block, not with the shared parameters.
                    comsel.CommandText = " insert into Table_AR_MohasebeFardiParvane (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT ,Shart_T)  values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";
                    comsel.Parameters.AddWithValue("Noe", 22);
                    comsel.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                    comsel.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                    // As in Save21, the Id comes from ClsFunction.MaxId on the typed TId22 text.
                    // Here the value goes straight into the parameter and is not kept.
                    comsel.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId22.Text.Trim(), ""));
                }

                if (TId22.Enabled == false)
                {
                    // The update is limited to rows with Noe=22 and the current code_dy, so a tab
                    // 21 row with the same Id is left alone.
                    comsel.CommandText = "update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT,Shart_T=@Shart_T  where Noe=22 and Id = @Id and  code_dy='" + ClsFunction.code_dy + "'   ";
                    // The typed TId22 text is the key here; IdPI plays no part in tab 22.
                    comsel.Parameters.AddWithValue("Id", TId22.Text.Trim());
                }

                // These parameters are shared by both statements. The order of adding them does
                // not matter, because SqlClient binds parameters to the placeholders by name.
                comsel.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar22);

                comsel.Parameters.AddWithValue("IdShaksh", IdShaksh22);
                comsel.Parameters.AddWithValue("IdZamin", 0);
                comsel.Parameters.AddWithValue("TShSabti", 0);
                comsel.Parameters.AddWithValue("TNameShakhash2", TNameShakhash22.Text);
                // Co1_2 and TMasahatK are fixed at 0 for tab 22, whereas tab 21 takes them from
                // Co1_21 and TNSOr.
                comsel.Parameters.AddWithValue("Co1_2", 0);
                comsel.Parameters.AddWithValue("TDate2", TDate22.Text);
                comsel.Parameters.AddWithValue("MohatPay", MohatPay22.Text);
                comsel.Parameters.AddWithValue("TMasahatK", 0);
                // TArzeMabar holds the converted Mablagh22 text and TMsahatHamkaf the Time22 text;
                // both were required to be non-empty above.
                comsel.Parameters.AddWithValue("TArzeMabar", ClsFunction.Val(Mablagh22.Text.Trim()));
                comsel.Parameters.AddWithValue("CoZavabet", 0);
                comsel.Parameters.AddWithValue("ChSaken2", ChSaken22.Checked);
                comsel.Parameters.AddWithValue("TMsahatHamkaf", ClsFunction.Val(Time22.Text.Trim()));
                comsel.Parameters.AddWithValue("TAvarezHamkaf", 0);
                comsel.Parameters.AddWithValue("TMsahatAval", 0);
                comsel.Parameters.AddWithValue("TAvarezAval", 0);
                comsel.Parameters.AddWithValue("CoPishamadgiAval", 0);
                comsel.Parameters.AddWithValue("TMsahatPAval", 0);
                comsel.Parameters.AddWithValue("TAvarezPAval", 0);
                comsel.Parameters.AddWithValue("TMsahatDovom", 0);
                comsel.Parameters.AddWithValue("TAvarezDovom", 0);
                comsel.Parameters.AddWithValue("CoPishamadgiDovom", 0);
                comsel.Parameters.AddWithValue("TMsahatPDovom", 0);
                comsel.Parameters.AddWithValue("TAvarezPDovom", 0);
                comsel.Parameters.AddWithValue("TSumAvarez", 0);
                comsel.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
                comsel.Parameters.AddWithValue("TAvarezAtash", 0);
                comsel.Parameters.AddWithValue("TAvarezKarshenasi", 0);
                comsel.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez22.Text));
                comsel.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT22.Text));
                comsel.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT22.Text));
                comsel.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol22.Text));
                comsel.Parameters.AddWithValue("TSharh2", TSharh22.Text);
                // TZaribGT and TMabGT are always 0 for tab 22. Only Save22 writes TZaribGT; Save21
                // leaves it out of both its statements.
                comsel.Parameters.AddWithValue("TZaribGT", 0);
                comsel.Parameters.AddWithValue("TMabGT", 0);
                comsel.Parameters.AddWithValue("Shart_T", comboTakhfif22.SelectedIndex.ToString());

                try
                {
                    // Both the insert and the update share the same follow-up: Sharh_Save_Delete
                    // runs, Sharh_save_delete is cleared, dgcount is set to 1 and the form is
                    // reset.
                    comsel.ExecuteNonQuery();

                    Sharh_Save_Delete();
                    Sharh_save_delete = "";
                    dgcount = 1;

                    Reset1();
                }
                catch (Exception ex)
                {
                    // Any exception from the command or the follow-up steps is shown here. The
                    // form keeps its entries, so the user can correct them and save again.
                    FarsiMessageBox.MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
            }
        }
    }
}
