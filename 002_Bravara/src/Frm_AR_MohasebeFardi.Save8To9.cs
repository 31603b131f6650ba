/*
 * Checks one tab of the form and writes it as one row of Table_AR_MohasebeFardiParvane; Save8 and
 * Save9 do this for Noe values 8 and 9. Each method runs its checks in a fixed order, and any
 * failed check shows a message box and returns. It then asks a Yes/No question and builds one
 * parameterized SqlCommand on the shared Fensaro.set_data.con connection. Whether the tab's Id
 * textbox is enabled decides between insert and update. After a successful write both methods call
 * Sharh_Save_Delete and Reset1 and reset dgcount and Sharh_save_delete, so saving changes state
 * shared with the rest of the form.
 */
using Fensaro;
using System;
using System.Data;
using System.Windows.Forms;
using FarsiMessageBox;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        #region Save Methods
        /// <summary>
        /// Saves the kind-8 tab. Nothing is written until every check passes and the user answers
        /// Yes, and a failed check leaves the typed values in place. Each call builds a new
        /// SqlCommand, so no parameters carry over from an earlier save.
        /// </summary>
        public void Save8()
        {
            // The new DataTable is replaced at once by the FunQry result, and only its row count
            // is read.
            var dt = new DataTable();
            // Looks for a row with the fixed Id 999999999 in the current code_dy. Saving is
            // refused only when such a row exists and TId8 is blank, so a typed Id skips this
            // check.
            dt = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='999999999' and code_dy='" + ClsFunction.code_dy + "' ");
            // The non-short-circuit & evaluates both sides, and neither side has a side effect, so
            // the result is the same as with &&.
            if ((dt.Rows.Count > 0) & string.IsNullOrEmpty(TId8.Text.Trim()))
            {
                MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                return;
            }
            // The required fields are this tab's name box, the shared TAvarez box and TDate8.
            // MohatPay8 is not in this list, so a blank value there is caught by the IsDate test
            // below. The single | evaluates all three tests.
            if (string.IsNullOrEmpty(TNameShakhash8.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate8.Text.Trim()))
            {
                MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                return;
            }

            // MohatPay8 is checked before TDate8, and only this failure moves focus to the box
            // that failed.
            if (!ClsFunction.IsDate(MohatPay8.Text))
            {
                MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                MohatPay8.Focus();
                return;
            }

            if (!ClsFunction.IsDate(TDate8.Text))
            {
                MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                return;
            }



            // Only a blank amount is refused here. Any nonblank text passes and is later run
            // through ClsFunction.Val.
            if (TMabAvarez8.Text.Trim() == "")
            {
                MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                return;
            }

            // Any answer other than Yes cancels the save and sends focus back to the name box.
            var FDialog = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
            if (FDialog != System.Windows.Forms.DialogResult.Yes)
            {
                TNameShakhash8.Focus();
                return;
            }

            double mablagh = ClsFunction.Val(TMabAvarez8.Text);
            // The command uses the form-wide connection and does not open or close it, so the
            // connection must already be open before ExecuteNonQuery runs.
            System.Data.SqlClient.SqlCommand cmd = new System.Data.SqlClient.SqlCommand();
            cmd.Connection = Fensaro.set_data.con;

            // An enabled TId8 selects the insert, which alone writes Noe, Avarez, code_dy and Id.
            // The update never changes those columns. The two if blocks test opposite conditions,
            // so exactly one CommandText is set.
            if (TId8.Enabled)
            {
                cmd.CommandText = " insert into Table_AR_MohasebeFardiParvane (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT,Shart_T)  values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";

                cmd.Parameters.AddWithValue("Noe", 8);
                // TAvarez.Tag must hold a value here, because ToString is called on it outside the
                // try block.
                cmd.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                // The new Id comes from ClsFunction.MaxId, given the table name and the current
                // TId8 text, not from the textbox directly.
                cmd.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId8.Text.Trim(), ""));
            }

            if (!TId8.Enabled)
            {
                // The update matches on Noe=8, the Id shown in TId8 and the current code_dy, so a
                // kind-9 row with the same Id is never touched. The affected-row count is not
                // checked, so an update that matches nothing still runs the reset steps.
                cmd.CommandText = "update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT,Shart_T=@Shart_T   where Noe=8 and Id = @WhereId and  code_dy=@code_dy   ";
                cmd.Parameters.AddWithValue("WhereId", TId8.Text.Trim());
                cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
            }


            // The parameters from here on are bound in both modes. SQL parameters are matched by
            // name, so adding them after CommandText is set works. CodeKhanevar8 and IdShaksh8 are
            // form members, not control text.
            cmd.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar8);
            cmd.Parameters.AddWithValue("IdShaksh", IdShaksh8);

            // The stored IdZamin comes from TShSabti8.Tag while its visible text goes to TShSabti.
            // The Tag must be non-null for the same reason as TAvarez.Tag.
            cmd.Parameters.AddWithValue("IdZamin", TShSabti8.Tag.ToString());
            cmd.Parameters.AddWithValue("TShSabti", TShSabti8.Text);
            cmd.Parameters.AddWithValue("TNameShakhash2", TNameShakhash8.Text);
            // SelectedIndex is stored as it is, so a combo with no selection saves -1.
            cmd.Parameters.AddWithValue("Co1_2", Co1_8.SelectedIndex);
            cmd.Parameters.AddWithValue("TDate2", TDate8.Text);
            cmd.Parameters.AddWithValue("MohatPay", MohatPay8.Text);
            // In this tab TMasahatK is filled from TMabK, while Save9 fills it from TMasahatHerfa.
            cmd.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TMabK.Text));
            // Columns this method has no control for are written as 0, so an update also resets
            // any earlier values in them to 0.
            cmd.Parameters.AddWithValue("TArzeMabar", 0);
            cmd.Parameters.AddWithValue("CoZavabet", Co2_8.SelectedIndex);
            cmd.Parameters.AddWithValue("ChSaken2", ChSaken8.Checked);
            cmd.Parameters.AddWithValue("TMsahatHamkaf", 0);
            cmd.Parameters.AddWithValue("TAvarezHamkaf", 0);
            cmd.Parameters.AddWithValue("TMsahatAval", 0);
            cmd.Parameters.AddWithValue("TAvarezAval", 0);
            cmd.Parameters.AddWithValue("CoPishamadgiAval", 0);
            cmd.Parameters.AddWithValue("TMsahatPAval", 0);
            cmd.Parameters.AddWithValue("TAvarezPAval", 0);
            cmd.Parameters.AddWithValue("TMsahatDovom", 0);
            cmd.Parameters.AddWithValue("TAvarezDovom", 0);
            cmd.Parameters.AddWithValue("CoPishamadgiDovom", 0);
            cmd.Parameters.AddWithValue("TMsahatPDovom", 0);
            cmd.Parameters.AddWithValue("TAvarezPDovom", 0);
            // Numeric columns go through ClsFunction.Val, so they are bound as numbers and not as
            // the raw textbox strings.
            cmd.Parameters.AddWithValue("TSumAvarez", ClsFunction.Val(TSumAvarez8.Text));
            cmd.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
            cmd.Parameters.AddWithValue("TAvarezAtash", 0);
            cmd.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(TAvarezKarshenasi8.Text));
            cmd.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez8.Text));
            cmd.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT8.Text));
            cmd.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT8.Text));
            cmd.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol8.Text));
            cmd.Parameters.AddWithValue("TSharh2", TSharh8.Text);
            cmd.Parameters.AddWithValue("TZaribGT", 0);
            cmd.Parameters.AddWithValue("TMabGT", 0);
            // Shart_T gets the index as a string. For example, the second item gives "1" and no
            // selection gives "-1".
            cmd.Parameters.AddWithValue("Shart_T", comboTakhfif8.SelectedIndex.ToString());
            // Only the execute and the steps after it are inside the try. If ExecuteNonQuery
            // throws, the rest is skipped, the form keeps its input and the exception text is
            // shown.
            try
            {
                cmd.ExecuteNonQuery();
                // Sharh_Save_Delete runs before Sharh_save_delete is emptied, and Reset1 runs
                // last, after dgcount is set back to 1.
                Sharh_Save_Delete();
                Sharh_save_delete = "";
                dgcount = 1;
                Reset1();
            }
            catch (Exception ex)
            {
                MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// Saves the kind-9 tab with the same sequence as Save8: checks, confirmation, then insert
        /// or update. It reads the 9-suffixed controls. It differs in writing Noe 9, in filling
        /// TMasahatK from TMasahatHerfa, and in writing CoZavabet as 0 instead of a combo index.
        /// </summary>
        public void Save9()
        {
            var dt = new DataTable();
            // This is the same fixed-Id lookup as in Save8. Here the refusal depends on TId9 being
            // blank.
            dt = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='999999999' and code_dy='" + ClsFunction.code_dy + "' ");
            if ((dt.Rows.Count > 0) & string.IsNullOrEmpty(TId9.Text.Trim()))
            {
                MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                return;
            }
            // Both methods require the same TAvarez box, and its Tag also feeds the Avarez column
            // on insert.
            if (string.IsNullOrEmpty(TNameShakhash9.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate9.Text.Trim()))
            {
                MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                return;
            }

            // As in Save8, only a bad MohatPay9 moves focus.
            if (!ClsFunction.IsDate(MohatPay9.Text))
            {
                MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                MohatPay9.Focus();
                return;
            }

            if (!ClsFunction.IsDate(TDate9.Text))
            {
                MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                return;
            }



            if (TMabAvarez9.Text.Trim() == "")
            {
                MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                return;
            }

            var FDialog = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
            // Declining keeps every typed value and focuses TNameShakhash9.
            if (FDialog != System.Windows.Forms.DialogResult.Yes)
            {
                TNameShakhash9.Focus();
                return;
            }

            double mablagh = ClsFunction.Val(TMabAvarez9.Text);
            System.Data.SqlClient.SqlCommand cmd = new System.Data.SqlClient.SqlCommand();
            cmd.Connection = Fensaro.set_data.con;

            // An enabled TId9 selects the insert, with Noe fixed at 9.
            if (TId9.Enabled)
            {
                cmd.CommandText = " insert into Table_AR_MohasebeFardiParvane (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT,Shart_T )  values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";
                cmd.Parameters.AddWithValue("Noe", 9);
                cmd.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                // MaxId gets the same table name as in Save8, so both kinds take their Ids from
                // one table.
                cmd.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId9.Text.Trim(), ""));
            }

            if (!TId9.Enabled)
            {
                // The Noe=9 condition keeps this update away from rows saved by Save8 that share
                // an Id and code_dy.
                cmd.CommandText = "update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT,Shart_T=@Shart_T   where Noe=9 and Id = @WhereId and  code_dy=@code_dy   ";
                cmd.Parameters.AddWithValue("WhereId", TId9.Text.Trim());
                cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
            }


            cmd.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar9);
            cmd.Parameters.AddWithValue("IdShaksh", IdShaksh9);

            // TShSabti9.Tag is read outside the try, so it must be set before saving.
            cmd.Parameters.AddWithValue("IdZamin", TShSabti9.Tag.ToString());
            cmd.Parameters.AddWithValue("TShSabti", TShSabti9.Text);
            cmd.Parameters.AddWithValue("TNameShakhash2", TNameShakhash9.Text);
            cmd.Parameters.AddWithValue("Co1_2", Co1_9.SelectedIndex);
            cmd.Parameters.AddWithValue("TDate2", TDate9.Text);
            cmd.Parameters.AddWithValue("MohatPay", MohatPay9.Text);
            // This tab takes TMasahatK from TMasahatHerfa rather than TMabK.
            cmd.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TMasahatHerfa.Text));
            cmd.Parameters.AddWithValue("TArzeMabar", 0);
            // CoZavabet is always 0 for this kind, so an update overwrites any earlier value with
            // 0.
            cmd.Parameters.AddWithValue("CoZavabet", 0);
            cmd.Parameters.AddWithValue("ChSaken2", ChSaken9.Checked);
            cmd.Parameters.AddWithValue("TMsahatHamkaf", 0);
            cmd.Parameters.AddWithValue("TAvarezHamkaf", 0);
            cmd.Parameters.AddWithValue("TMsahatAval", 0);
            cmd.Parameters.AddWithValue("TAvarezAval", 0);
            cmd.Parameters.AddWithValue("CoPishamadgiAval", 0);
            cmd.Parameters.AddWithValue("TMsahatPAval", 0);
            cmd.Parameters.AddWithValue("TAvarezPAval", 0);
            cmd.Parameters.AddWithValue("TMsahatDovom", 0);
            cmd.Parameters.AddWithValue("TAvarezDovom", 0);
            cmd.Parameters.AddWithValue("CoPishamadgiDovom", 0);
            cmd.Parameters.AddWithValue("TMsahatPDovom", 0);
            cmd.Parameters.AddWithValue("TAvarezPDovom", 0);
            cmd.Parameters.AddWithValue("TSumAvarez", ClsFunction.Val(TSumAvarez9.Text));
            cmd.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
            cmd.Parameters.AddWithValue("TAvarezAtash", 0);
            cmd.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(TAvarezKarshenasi9.Text));
            cmd.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez9.Text));
            cmd.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT9.Text));
            cmd.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT9.Text));
            cmd.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol9.Text));
            cmd.Parameters.AddWithValue("TSharh2", TSharh9.Text);
            cmd.Parameters.AddWithValue("TZaribGT", 0);
            cmd.Parameters.AddWithValue("TMabGT", 0);
            // Shart_T is stored as the string form of comboTakhfif9's index, which gives "-1" when
            // nothing is selected.
            cmd.Parameters.AddWithValue("Shart_T", comboTakhfif9.SelectedIndex.ToString());
            try
            {
                // On success the same post-save steps as in Save8 run in the same order, and on
                // failure the form keeps its input and shows the exception text.
                cmd.ExecuteNonQuery();
                Sharh_Save_Delete();
                Sharh_save_delete = "";
                dgcount = 1;
                Reset1();
            }
            catch (Exception ex)
            {
                MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
            }
        }
        #endregion
    }
}
