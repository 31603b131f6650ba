/*
 * Validates and stores one row of Table_AR_MohasebeFardiParvane from the form's sixth or seventh
 * tab, writing Noe as 6 or 7 so both tabs share one table. Save6 and Save7 run the same steps in
 * order: a guard query, a chain of input checks that each show a message and stop, a Yes/No
 * confirmation, and then one parameterized SqlCommand on the shared Fensaro.set_data.con
 * connection. Whether TId6 or TId7 is enabled decides between an insert and an update. Columns of
 * the shared layout that a tab does not use are written as 0. After a successful statement, both
 * methods clear the form through Reset1.
 */
namespace Bravara
{
    using System;
    using System.Data;
    using System.Windows.Forms;
    using DevComponents.DotNetBar.Controls;
    using Janus.Windows.GridEX;
    using Janus.Windows.GridEX.EditControls;
    using System.Data.SqlClient;

    public partial class Frm_AR_MohasebeFardi : Form
    {
        #region "Methods"

        /// <summary>
        /// Reads the tab-6 controls, the shared TAvarez box and the fields CodeKhanevar6 and
        /// IdShaksh6. The checks run in a fixed order and only the first failing one is reported,
        /// so a user with several problems sees them one save attempt at a time.
        /// </summary>
        public void Save6()
        {
            DataTable dt = new DataTable();

            // Looks for a row whose Id is 999999999 under the current code_dy. Only the row count
            // of the result is used.
            dt = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='999999999' and code_dy='" + ClsFunction.code_dy + "' ");

            // The guard applies only while TId6 is blank. When TId6 holds an Id, the save goes on
            // even if that row exists.
            if (dt.Rows.Count > 0 && string.IsNullOrEmpty(TId6.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(int.Parse("0"), "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (string.IsNullOrEmpty(TNameShakhash6.Text.Trim()) || string.IsNullOrEmpty(TAvarez.Text.Trim()) || string.IsNullOrEmpty(TDate6.Text.Trim()))
            {
                // TNameShakhash6, TAvarez and TDate6 are required, and whitespace-only text counts
                // as empty because of Trim. MohatPay6 is not in this list and is checked only by
                // IsDate below.
                FarsiMessageBox.MsgBox.ShowMessage(int.Parse("0"), "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (!ClsFunction.IsDate(MohatPay6.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(int.Parse("0"), "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                // Focus moves to MohatPay6 for this date, while a failing TDate6 below leaves
                // focus where it was.
                MohatPay6.Focus();
            }
            else if (!ClsFunction.IsDate(TDate6.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(int.Parse("0"), "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (TMabAvarez6.Text.Trim() == "")
            {
                // TMabAvarez6 is only tested for being blank, so any non-blank text passes here
                // and is parsed later by ClsFunction.Val.
                FarsiMessageBox.MsgBox.ShowMessage(int.Parse("0"), "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                // With YesNo and Button1 as the default, Yes is the preselected answer.
                DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(int.Parse("0"), "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (result != DialogResult.Yes)
                {
                    // Declining writes nothing, keeps every entered value and returns the cursor
                    // to the name box.
                    TNameShakhash6.Focus();
                }
                else
                {
                    double avarez;

                    avarez = ClsFunction.Val(TMabAvarez6.Text);

                    SqlCommand Sc = new SqlCommand();
                    // Sc uses the application's shared connection. Its state is not touched here,
                    // so ExecuteNonQuery below relies on that connection being usable when Save6
                    // runs.
                    Sc.Connection = Fensaro.set_data.con;

                    // Enabled leads to an insert, and disabled leads to an update of the row whose
                    // Id is shown in TId6. The two ifs test opposite values of one bool, so
                    // exactly one command text is set.
                    if (TId6.Enabled == true)
                    {
                        Sc.CommandText = " insert into Table_AR_MohasebeFardiParvane (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT,Shart_T )  values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";
                        // Only the insert writes Noe, Avarez, code_dy and Id. The update leaves
                        // them as stored and uses Noe and code_dy only to find the row.
                        Sc.Parameters.AddWithValue("Noe",  6);
                        // TAvarez.Tag must be set before saving, because its ToString is what gets
                        // stored. The visible TAvarez.Text is only checked for emptiness.
                        Sc.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                        Sc.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                        // The new Id comes from ClsFunction.MaxId, which is given the table name
                        // and the trimmed TId6 text.
                        Sc.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId6.Text.Trim(), ""));
                    }

                    if (TId6.Enabled == false)
                    {
                        // The match includes Noe=6, so a row stored by Save7 with the same Id and
                        // code_dy is not touched from this tab.
                        Sc.CommandText = "update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT,Shart_T=@Shart_T   where Noe=6 and Id = @WhereId and  code_dy=@code_dy   ";
                        // WhereId is the trimmed text of TId6, and SQL Server compares it with the
                        // Id column.
                        Sc.Parameters.AddWithValue("WhereId", TId6.Text.Trim());
                        Sc.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                    }

                    // Both command texts reference every parameter from here on, so they are added
                    // once after the branch.
                    Sc.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar6);
                    Sc.Parameters.AddWithValue("IdShaksh", IdShaksh6);
                    // IdZamin takes TShSabti6.Tag while TShSabti takes the same box's text, so
                    // that Tag must also be set before saving.
                    Sc.Parameters.AddWithValue("IdZamin", TShSabti6.Tag.ToString());
                    Sc.Parameters.AddWithValue("TShSabti", TShSabti6.Text);
                    Sc.Parameters.AddWithValue("TNameShakhash2", TNameShakhash6.Text);
                    // SelectedIndex is stored as a number, -1 when nothing is selected.
                    Sc.Parameters.AddWithValue("Co1_2", Co1_6.SelectedIndex);
                    Sc.Parameters.AddWithValue("TDate2", TDate6.Text);
                    Sc.Parameters.AddWithValue("MohatPay", MohatPay6.Text);
                    // Tab 6 fills some columns of the shared layout from its own boxes. TArzG goes
                    // to TMasahatK, TTolG to TArzeMabar, TMsG to TMsahatHamkaf and TArzD to
                    // TMsahatAval.
                    Sc.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TArzG.Text));
                    Sc.Parameters.AddWithValue("TArzeMabar", ClsFunction.Val(TTolG.Text));
                    // Columns with no tab-6 input are written as a literal 0, so an update also
                    // overwrites any earlier value held in them.
                    Sc.Parameters.AddWithValue("CoZavabet", 0);
                    // Checked is sent as a bool, which SqlClient maps to the SQL bit type.
                    Sc.Parameters.AddWithValue("ChSaken2", ChSaken6.Checked);
                    Sc.Parameters.AddWithValue("TMsahatHamkaf", ClsFunction.Val(TMsG.Text));
                    Sc.Parameters.AddWithValue("TAvarezHamkaf", 0);
                    Sc.Parameters.AddWithValue("TMsahatAval", ClsFunction.Val(TArzD.Text));
                    Sc.Parameters.AddWithValue("TAvarezAval", 0);
                    Sc.Parameters.AddWithValue("CoPishamadgiAval", 0);
                    Sc.Parameters.AddWithValue("TMsahatPAval", 0);
                    Sc.Parameters.AddWithValue("TAvarezPAval", 0);
                    Sc.Parameters.AddWithValue("TMsahatDovom", 0);
                    Sc.Parameters.AddWithValue("TAvarezDovom", 0);
                    Sc.Parameters.AddWithValue("CoPishamadgiDovom", 0);
                    Sc.Parameters.AddWithValue("TMsahatPDovom", 0);
                    Sc.Parameters.AddWithValue("TAvarezPDovom", 0);
                    // TSumAvarez6, TAvarezKarshenasi6, TMabAvarez6, TDT6, TMT6 and TMabkol6 all
                    // pass through ClsFunction.Val, so these columns receive numbers rather than
                    // the boxes' raw text.
                    Sc.Parameters.AddWithValue("TSumAvarez", ClsFunction.Val(TSumAvarez6.Text));
                    Sc.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
                    Sc.Parameters.AddWithValue("TAvarezAtash", 0);
                    Sc.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(TAvarezKarshenasi6.Text));
                    Sc.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez6.Text));
                    Sc.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT6.Text));
                    Sc.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT6.Text));
                    Sc.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol6.Text));
                    Sc.Parameters.AddWithValue("TSharh2", TSharh6.Text);
                    Sc.Parameters.AddWithValue("TZaribGT", 0);
                    Sc.Parameters.AddWithValue("TMabGT", 0);
                    // Shart_T gets the index as text, so choosing the third item stores "2".
                    Sc.Parameters.AddWithValue("Shart_T", comboTakhfif6.SelectedIndex.ToString());

                    // The form is reset only after the statement succeeds. Any exception is
                    // shown to the user, and a failed save leaves the form as it was.
                    try
                    {
                        // If ExecuteNonQuery throws, control jumps straight to the catch, and none
                        // of the cleanup lines below run.
                        Sc.ExecuteNonQuery();
                        // Sharh_Save_Delete runs while Sharh_save_delete still holds its value,
                        // and the field is emptied only afterwards. If this call or Reset1 throws,
                        // the row is already written, the form is not reset and the catch shows
                        // the message.
                        Sharh_Save_Delete();
                        Sharh_save_delete = "";
                        // dgcount returns to 1 as part of the same reset.
                        dgcount = 1;
                        Reset1();
                    }
                    catch (Exception ex)
                    {
                        // The exception's own message is shown, for example the error text
                        // returned by SQL Server.
                        FarsiMessageBox.MsgBox.ShowMessage(int.Parse("0"), ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    }
                }
            }
        }


        /// <summary>
        /// Follows the same steps as Save6, working on the tab-7 controls plus CodeKhanevar7 and
        /// IdShaksh7 and writing Noe as 7. The two methods differ mainly in which columns take
        /// values from the form.
        /// </summary>
        public void Save7()
        {
            DataTable dt = new DataTable();

            // This is the same guard query as in Save6, and only its row count matters.
            dt = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='999999999' and code_dy='" + ClsFunction.code_dy + "' ");

            // The guard blocks only when TId7 is blank. A filled TId7 lets the save continue.
            if (dt.Rows.Count > 0 && string.IsNullOrEmpty(TId7.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(int.Parse("0"), "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (string.IsNullOrEmpty(TNameShakhash7.Text.Trim()) || string.IsNullOrEmpty(TAvarez.Text.Trim()) || string.IsNullOrEmpty(TDate7.Text.Trim()))
            {
                // TNameShakhash7, TAvarez and TDate7 are required after trimming, and MohatPay7 is
                // checked only by the IsDate test below.
                FarsiMessageBox.MsgBox.ShowMessage(int.Parse("0"), "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (!ClsFunction.IsDate(MohatPay7.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(int.Parse("0"), "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                // Only the MohatPay7 date failure moves focus. A failing TDate7 leaves focus where
                // it was.
                MohatPay7.Focus();
            }
            else if (!ClsFunction.IsDate(TDate7.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(int.Parse("0"), "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (TMabAvarez7.Text.Trim() == "")
            {
                // Any non-blank TMabAvarez7 text passes this check, and its number is taken later
                // through ClsFunction.Val.
                FarsiMessageBox.MsgBox.ShowMessage(int.Parse("0"), "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                // Yes is the preselected answer. Choosing No saves nothing and returns focus to
                // TNameShakhash7.
                DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(int.Parse("0"), "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (result != DialogResult.Yes)
                {
                    TNameShakhash7.Focus();
                }
                else
                {
                    double avarez;

                    avarez = ClsFunction.Val(TMabAvarez7.Text);

                    SqlCommand Sc = new SqlCommand();
                    Sc.Connection = Fensaro.set_data.con;

                    // Enabled means a new row is inserted. Disabled means the row with TId7's Id,
                    // Noe 7 and the current code_dy is updated.
                    if (TId7.Enabled == true)
                    {
                        Sc.CommandText = " insert into Table_AR_MohasebeFardiParvane (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT,Shart_T )  values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";
                        Sc.Parameters.AddWithValue("Noe", 7);
                        // TAvarez.Tag must be set, as in Save6, because its text becomes the
                        // stored Avarez value.
                        Sc.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                        Sc.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                        // ClsFunction.MaxId is given the table name and the trimmed TId7 text, and
                        // its result becomes the new row's Id.
                        Sc.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId7.Text.Trim(), ""));
                    }

                    if (TId7.Enabled == false)
                    {
                        // Noe, Avarez and Id are left unchanged by the update. Only the row
                        // matching Noe=7, the Id and code_dy is affected.
                        Sc.CommandText = "update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT,Shart_T=@Shart_T   where Noe=7 and Id = @WhereId and  code_dy=@code_dy   ";
                        Sc.Parameters.AddWithValue("WhereId", TId7.Text.Trim());
                        Sc.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                    }


                    // These parameters serve both command texts, so they are added after whichever
                    // branch ran.
                    Sc.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar7);
                    Sc.Parameters.AddWithValue("IdShaksh", IdShaksh7);
                    // IdZamin is taken from TShSabti7.Tag and TShSabti from its text, so both must
                    // be filled before saving.
                    Sc.Parameters.AddWithValue("IdZamin", TShSabti7.Tag.ToString());
                    Sc.Parameters.AddWithValue("TShSabti", TShSabti7.Text);
                    Sc.Parameters.AddWithValue("TNameShakhash2", TNameShakhash7.Text);
                    Sc.Parameters.AddWithValue("Co1_2", Co1_7.SelectedIndex);
                    Sc.Parameters.AddWithValue("TDate2", TDate7.Text);
                    Sc.Parameters.AddWithValue("MohatPay", MohatPay7.Text);
                    // Tab 7 fills only TMasahatK, from TMsV, among the size columns. TArzeMabar,
                    // TMsahatHamkaf and TMsahatAval, which Save6 fills, are written as 0 here.
                    Sc.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TMsV.Text));
                    Sc.Parameters.AddWithValue("TArzeMabar", 0);
                    Sc.Parameters.AddWithValue("CoZavabet", 0);
                    // Stored as a bool, so SqlClient writes it as a bit.
                    Sc.Parameters.AddWithValue("ChSaken2", ChSaken7.Checked);
                    Sc.Parameters.AddWithValue("TMsahatHamkaf", 0);
                    Sc.Parameters.AddWithValue("TAvarezHamkaf", 0);
                    Sc.Parameters.AddWithValue("TMsahatAval", 0);
                    Sc.Parameters.AddWithValue("TAvarezAval", 0);
                    Sc.Parameters.AddWithValue("CoPishamadgiAval", 0);
                    Sc.Parameters.AddWithValue("TMsahatPAval", 0);
                    Sc.Parameters.AddWithValue("TAvarezPAval", 0);
                    Sc.Parameters.AddWithValue("TMsahatDovom", 0);
                    Sc.Parameters.AddWithValue("TAvarezDovom", 0);
                    Sc.Parameters.AddWithValue("CoPishamadgiDovom", 0);
                    Sc.Parameters.AddWithValue("TMsahatPDovom", 0);
                    Sc.Parameters.AddWithValue("TAvarezPDovom", 0);
                    // These values pass through ClsFunction.Val, so numbers rather than raw text
                    // reach the database.
                    Sc.Parameters.AddWithValue("TSumAvarez", ClsFunction.Val(TSumAvarez7.Text));
                    Sc.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
                    Sc.Parameters.AddWithValue("TAvarezAtash", 0);
                    Sc.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(TAvarezKarshenasi7.Text));
                    Sc.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez7.Text));
                    Sc.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT7.Text));
                    Sc.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT7.Text));
                    Sc.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol7.Text));
                    Sc.Parameters.AddWithValue("TSharh2", TSharh7.Text);
                    Sc.Parameters.AddWithValue("TZaribGT", 0);
                    Sc.Parameters.AddWithValue("TMabGT", 0);
                    // The index is stored as text, and -1 means no selection. Just as in Save6, a
                    // database error is shown below and the form is reset only on success.
                    Sc.Parameters.AddWithValue("Shart_T", comboTakhfif7.SelectedIndex.ToString());
                    try
                    {
                        // A failure here skips all of the cleanup below, so the tab keeps its
                        // values for another attempt.
                        Sc.ExecuteNonQuery();
                        // Sharh_Save_Delete runs before Sharh_save_delete is emptied. An exception
                        // from it lands in the catch after the row has already been written.
                        Sharh_Save_Delete();
                        Sharh_save_delete = "";
                        dgcount = 1;
                        // Reset1 runs last, after dgcount is set back to 1.
                        Reset1();
                    }
                    catch (Exception ex)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(int.Parse("0"), ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    }
                }
            }
        }
        #endregion
    }
}
