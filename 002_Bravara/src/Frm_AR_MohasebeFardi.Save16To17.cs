/*
 * Saves one record of type 16 or 17, marked in the Noe column, into Table_AR_MohasebeFardiParvane
 * from the form controls whose names end in that number. Each method runs a chain of checks that
 * stops at the first failing one with an error box, asks the user to confirm, then builds one
 * SqlCommand. That command inserts a new row when the Id box is enabled and updates the existing
 * row when it is disabled, writing 0 to the columns the type does not use. Both methods share the
 * connection Fensaro.set_data.con, ClsFunction.code_dy (which scopes every query), the TAvarez
 * control, Sharh_Save_Delete, Sharh_save_delete, dgcount and Reset1. Save17 also rewrites the
 * detail rows in Table_AR_MohasebeFardiParvaneD from dataGridView4 after the header row is saved,
 * and only then calls Reset1.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;
using DevComponents.DotNetBar.Controls;
using fensaro;
using Janus.Data;
using Janus.Windows.GridEX;
using System.Data.Sql;
using System.Data.SqlClient;
using DevComponents.DotNetBar;
using Janus.Windows.UI;
namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Saves the type 16 record from the controls whose names end in 16, with no detail rows.
        /// It returns nothing: the result shows up as a message box, or as a form reset after a
        /// successful write.
        /// </summary>
        public void Save16()
        {
            DataTable DT1 = new DataTable();
            // Looks for a row with this fixed Id in the current code_dy. The save is refused only
            // when such a row exists and TId16 is empty. When TId16 holds text, as it does when an
            // existing record is edited, the save goes on.
            DT1 = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='161616161616161616' and code_dy='" + ClsFunction.code_dy + "' ");
            if (DT1.Rows.Count > 0 && string.IsNullOrEmpty(TId16.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 16 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (string.IsNullOrEmpty(TNameShakhash16.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate16.Text.Trim()))
            {
                // Reached when any of TNameShakhash16, TAvarez or TDate16 is blank. The condition
                // uses | rather than ||, so all three Trim calls run even when the first one is
                // already empty.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (!ClsFunction.IsDate(MohatPay16.Text))
            {
                // MohatPay16 is checked before TDate16, so when both are invalid only this message
                // shows and focus goes to MohatPay16. The TDate16 branch below shows the same text
                // but does not move focus.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                MohatPay16.Focus();
            }
            else if (!ClsFunction.IsDate(TDate16.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (TMabAvarez16.Text.Trim() == "")
            {
                // Only empty or whitespace text is blocked here. Text such as "0" passes and is
                // stored through ClsFunction.Val.
                FarsiMessageBox.MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                // The question is asked only after every check has passed. Any answer other than
                // Yes returns with focus on TNameShakhash16, and nothing is written.
                DialogResult answer = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (answer != System.Windows.Forms.DialogResult.Yes)
                {
                    TNameShakhash16.Focus();
                    return;
                }
                double Avarez = ClsFunction.Val(TMabAvarez16.Text);
                // One command carries either the insert or the update text. The parameters added
                // after the two branches serve both texts, because the names they share match.
                SqlCommand cmd = new SqlCommand();
                cmd.Connection = Fensaro.set_data.con;
                // TId16.Enabled selects the mode. Enabled means a new record is inserted; disabled
                // means the row named by TId16's text is updated. The two if tests are opposites,
                // so exactly one of them runs.
                if (TId16.Enabled)
                {
                    // Only the insert sets Noe, Avarez, code_dy and Id. An update therefore keeps
                    // the row's existing Noe, Avarez and code_dy.
                    cmd.CommandText = @" insert into Table_AR_MohasebeFardiParvane (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT ,Shart_T)  values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";
                    cmd.Parameters.AddWithValue("Noe", 16);
                    // The Avarez column stores TAvarez.Tag as text, not TAvarez.Text. The text is
                    // only checked above for being non-empty.
                    cmd.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                    cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                    // The new Id is the value ClsFunction.MaxId returns for this table and TId16's
                    // text. Here it is used once, inline.
                    cmd.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId16.Text.Trim(), ""));
                }
                if (TId16.Enabled == false)
                {
                    // The where clause matches on Noe 16, the Id and the current code_dy. An
                    // update that matches no row still completes without an exception, so the code
                    // after ExecuteNonQuery runs as it does for a real save.
                    cmd.CommandText = @"update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT,Shart_T=@Shart_T   where Noe=16 and Id = @Id and  code_dy='" + ClsFunction.code_dy + "'   ";
                    // The Id comes straight from TId16's trimmed text, which is the key the record
                    // was loaded with.
                    cmd.Parameters.AddWithValue("Id", TId16.Text.Trim());
               
               }
                // CodeKhanevar16 and IdShaksh16 are values held by the form. They are not read
                // from a control here.
                cmd.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar16);
                cmd.Parameters.AddWithValue("IdShaksh", IdShaksh16);
                // From here on, the columns that type 16 does not use get 0. An insert and an
                // update both write every column, so an update also overwrites these columns with
                // 0.
                cmd.Parameters.AddWithValue("IdZamin", 0);
                cmd.Parameters.AddWithValue("TShSabti", 0);
                cmd.Parameters.AddWithValue("TNameShakhash2", TNameShakhash16.Text);
                // Co1_2 stores Co1_16's selected index as a number, so the order of Co1_16's items
                // decides what is saved. Reordering those items changes the meaning of rows
                // already stored.
                cmd.Parameters.AddWithValue("Co1_2", Co1_16.SelectedIndex);
                cmd.Parameters.AddWithValue("TDate2", TDate16.Text);
                cmd.Parameters.AddWithValue("MohatPay", MohatPay16.Text);
                // TMasahatK takes the numeric value of TTon's text through ClsFunction.Val.
                cmd.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TTon.Text));
                cmd.Parameters.AddWithValue("TArzeMabar", 0);
                cmd.Parameters.AddWithValue("CoZavabet", 0);
                cmd.Parameters.AddWithValue("ChSaken2", ChSaken16.Checked);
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
                cmd.Parameters.AddWithValue("TSumAvarez", 0);
                cmd.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
                cmd.Parameters.AddWithValue("TAvarezAtash", 0);
                cmd.Parameters.AddWithValue("TAvarezKarshenasi", 0);
                // These four amounts are parsed with ClsFunction.Val. Only TMabAvarez16 was
                // checked for being non-empty before this point.
                cmd.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez16.Text));
                cmd.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT16.Text));
                cmd.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT16.Text));
                cmd.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol16.Text));
                cmd.Parameters.AddWithValue("TSharh2", TSharh16.Text);
                cmd.Parameters.AddWithValue("TZaribGT", 0);
                cmd.Parameters.AddWithValue("TMabGT", 0);
                // Shart_T stores the selected index as text: the third item is saved as "2". Co1_2
                // above is passed as a number instead.
                cmd.Parameters.AddWithValue("Shart_T", comboTakhfif16.SelectedIndex.ToString());
                try
                {
                    // ExecuteNonQuery needs Fensaro.set_data.con to be open already, because
                    // nothing here opens it. A failed save shows its error message,
                    // and Sharh_Save_Delete, the dgcount reset and Reset1 are all skipped, so the
                    // form keeps its data.
                    cmd.ExecuteNonQuery();
                    // Sharh_Save_Delete runs only after ExecuteNonQuery returns. Sharh_save_delete
                    // is then set to empty, so the next save starts without it.
                    Sharh_Save_Delete();
                    Sharh_save_delete = "";

                    // dgcount goes back to 1, and Reset1 clears the form, only on this success
                    // path.
                    dgcount = 1;
                    Reset1();
                }
                catch (Exception ex)
                {
                    // Only the exception's message is shown. The command is not retried, and the
                    // form keeps what the user entered.
                    FarsiMessageBox.MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
            
        }
        }


        /// <summary>
        /// Follows the same checks and header write as Save16, with Noe 17 and the controls whose
        /// names end in 17. It then replaces the detail rows for the same Id with the rows of
        /// dataGridView4.
        /// </summary>
        public void Save17()
        {
            DataTable DT1 = new DataTable();
            // This is the same fixed-Id lookup as in Save16, using its own value. It blocks the
            // save only when TId17 is empty.
            DT1 = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='171717171717171717' and code_dy='" + ClsFunction.code_dy + "' ");
            if (DT1.Rows.Count > 0 && string.IsNullOrEmpty(TId17.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 17 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (string.IsNullOrEmpty(TNameShakhash17.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate17.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (!ClsFunction.IsDate(MohatPay17.Text))
            {
                // The checks run in the same order as in Save16: MohatPay17 first, with focus
                // moved to it, then TDate17 without a focus change.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                MohatPay17.Focus();
            }
            else if (!ClsFunction.IsDate(TDate17.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            


            else if (TMabAvarez17.Text.Trim() == "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                // Anything other than Yes returns before the header and detail commands are built,
                // and focus goes to TNameShakhash17.
                DialogResult answer = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (answer != System.Windows.Forms.DialogResult.Yes)
                {
                    TNameShakhash17.Focus();
                    return;
                }
                double Avarez = ClsFunction.Val(TMabAvarez17.Text);

                SqlCommand cmd = new SqlCommand();
                cmd.Connection = Fensaro.set_data.con;
                // id is shared by the header and its detail rows. On insert it comes from MaxId.
                // On update it is the text of TId17, so that the delete and the detail inserts
                // use the same key the update's where clause matches.
                string id = "";
                if (TId17.Enabled)
                {
                    // MaxId is called once and its result kept in id, so the header insert and
                    // every detail row use the same value.
                    id = ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId17.Text.Trim(), "");
                    cmd.CommandText = @" insert into Table_AR_MohasebeFardiParvane (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT,Shart_T )  values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";
                    // Noe is written only on insert. The update finds the row by Noe=17 in its
                    // where clause and leaves the stored value as it is.
                    cmd.Parameters.AddWithValue("Noe", 17);
                    cmd.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                    cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                    cmd.Parameters.AddWithValue("Id", id);

                }
                // Exactly one of the two ifs runs, so id is always set before the delete and the
                // detail inserts read it.
                if (TId17.Enabled == false)
                {
                    id = TId17.Text.Trim();
                    cmd.CommandText = @"update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT ,Shart_T=@Shart_T  where Noe=17 and Id = @Id and  code_dy='" + ClsFunction.code_dy + "'   ";
                    cmd.Parameters.AddWithValue("Id", id);
                }
                // Co1_2 and TMasahatK are 0 for this type.
                cmd.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar17);
                // IdShaksh17 and CodeKhanevar17 are form values, read just as CodeKhanevar16 and
                // IdShaksh16 are in Save16.
                cmd.Parameters.AddWithValue("IdShaksh", IdShaksh17);
                cmd.Parameters.AddWithValue("IdZamin", 0);
                cmd.Parameters.AddWithValue("TShSabti", 0);
                cmd.Parameters.AddWithValue("TNameShakhash2", TNameShakhash17.Text);
                cmd.Parameters.AddWithValue("Co1_2", 0);
                cmd.Parameters.AddWithValue("TDate2", TDate17.Text);
                cmd.Parameters.AddWithValue("MohatPay", MohatPay17.Text);
                cmd.Parameters.AddWithValue("TMasahatK", 0);
                cmd.Parameters.AddWithValue("TArzeMabar", 0);
                cmd.Parameters.AddWithValue("CoZavabet", 0);
                // ChSaken2 takes ChSaken17's checked state, stored as a bit through the bool
                // parameter.
                cmd.Parameters.AddWithValue("ChSaken2", ChSaken17.Checked);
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
                cmd.Parameters.AddWithValue("TSumAvarez", 0);
                cmd.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
                cmd.Parameters.AddWithValue("TAvarezAtash", 0);
                cmd.Parameters.AddWithValue("TAvarezKarshenasi", 0);
                // The totals come from the form's text boxes. They are not recomputed from the
                // grid rows written below.
                cmd.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez17.Text));
                cmd.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT17.Text));
                cmd.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT17.Text));
                cmd.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol17.Text));
                cmd.Parameters.AddWithValue("TSharh2", TSharh17.Text);
                cmd.Parameters.AddWithValue("TZaribGT", 0);
                cmd.Parameters.AddWithValue("TMabGT", 0);
                // The index is stored as text, as in Save16, so item order in comboTakhfif17
                // matters in the same way.
                cmd.Parameters.AddWithValue("Shart_T", comboTakhfif17.SelectedIndex.ToString());

                // Unlike Save16, this try block does not call Reset1, because the detail loop
                // still needs the grid and the id.
                try
                {
                    cmd.ExecuteNonQuery();
                    
                    Sharh_Save_Delete();
                    Sharh_save_delete = "";
                   
                    // dgcount is reset here even if a detail row fails later. Reset1, by contrast,
                    // runs only after every row has been written.
                    dgcount = 1;
                }
                catch (Exception ex)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    // This return skips the delete and the detail inserts, so the existing detail
                    // rows stay unchanged when the header fails.
                    return;
                }

                // Runs only after the header save succeeds, because a failure in the catch
                // above shows its message and returns. It deletes every detail row for this Id and
                // code_dy, so the grid below becomes the complete set of details. A row already
                // saved but missing from the grid is lost.
                ClsFunction.FunQry(false, " delete  from  Table_AR_MohasebeFardiParvaneD  where    Id = '" + id + "' and  code_dy='" + ClsFunction.code_dy + "'  ");
                // Each grid row is inserted on its own with no transaction. A failed row shows its
                // error and returns before Reset1, so the form keeps its data and can be saved
                // again.
                for (int i = 0; i <= dataGridView4.Rows.Count - 1; i++)
                {
                    // Mohiyon becomes the BedoneMojavez value: "1" when cell 3 is true and "0"
                    // otherwise. Convert.ToBoolean on a null cell gives false, so a null cell
                    // gives "0".
                    string Mohiyon = "0";
                    if (Convert.ToBoolean(dataGridView4.Rows[i].Cells[3].Value)) Mohiyon = "1";

                    // A new command is built for each row on the shared connection, so the
                    // parameters do not carry over from one row to the next.
                    SqlCommand cmdDetail = new SqlCommand(" insert into  Table_AR_MohasebeFardiParvaneD ( code_dy, Id, R, Mohitbon, Tedad, BedoneMojavez, MabAvarez, MabJarime)  values ( @code_dy, @Id, @R, @Mohitbon, @Tedad, @BedoneMojavez, @MabAvarez, @MabJarime) ", Fensaro.set_data.con);
                    cmdDetail.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                    cmdDetail.Parameters.AddWithValue("Id", id);
                    // R numbers rows from 1 in grid order. The first row (i = 0) is stored as "1",
                    // the third as "3".
                    cmdDetail.Parameters.AddWithValue("R", (i + 1).ToString());
                    // Cells 1, 2, 4 and 5 are read through Convert.ToString, so a null cell is
                    // read as empty text.
                    cmdDetail.Parameters.AddWithValue("Mohitbon", Convert.ToString(dataGridView4.Rows[i].Cells[1].Value).Trim());
                    // Tedad, MabAvarez and MabJarime are parsed with ClsFunction.Val after
                    // trimming the cell text.
                    cmdDetail.Parameters.AddWithValue("Tedad", ClsFunction.Val(Convert.ToString(dataGridView4.Rows[i].Cells[2].Value).Trim()));
                    cmdDetail.Parameters.AddWithValue("BedoneMojavez", Mohiyon);
                    cmdDetail.Parameters.AddWithValue("MabAvarez", ClsFunction.Val(Convert.ToString(dataGridView4.Rows[i].Cells[4].Value).Trim()));
                    cmdDetail.Parameters.AddWithValue("MabJarime", ClsFunction.Val(Convert.ToString(dataGridView4.Rows[i].Cells[5].Value).Trim()));
                    try
                    {
                        cmdDetail.ExecuteNonQuery();
                    }
                    catch (Exception ex)
                    {
                        // Rows inserted before the failing one stay in the table, because the
                        // delete has already run and nothing is rolled back. The next save deletes
                        // by the same id before writing again.
                        FarsiMessageBox.MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }
              
                // Reset1 runs after the detail rows are written, because it clears the form state
                // they are read from. As in Save16, it is skipped when a save fails.
                Reset1();
            }
        }
    }
}
