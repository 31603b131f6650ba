/*
 * Saves the form's fee calculation for two record kinds, 12 and 13, into
 * Table_AR_MohasebeFardiParvane, with one method per kind. Each method checks the form's fields in
 * a fixed order and stops at the first failure, then asks the user to confirm. It then builds one
 * parameterized insert or update on the shared connection set_data.con, depending on whether the
 * kind's Id box is enabled. After a successful write it calls Sharh_Save_Delete, clears
 * Sharh_save_delete, sets dgcount to 1 and calls Reset1. Both methods scope every read and write
 * by ClsFunction.code_dy.
 */
using System;
using System.Data;
using System.Windows.Forms;
using fensaro;
using Fensaro;
using FarsiMessageBox;
using System.Data.SqlClient;
using System.Security.Cryptography;
namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Handles kind 12 and stores it with Noe = 12. Checks run in order: the fixed-Id lookup,
        /// the required fields, the MohatPay12 date, the TDate12 date, then the computed amount.
        /// Only the first failing check shows its message, and nothing is written in that case.
        /// </summary>
        public void Save12()//ذخیره
        {
            DataTable q = new DataTable();
            // Looks for a row with a fixed literal Id in the current code_dy. The save is refused
            // only when that row exists and TId12 is empty, which is the case where a new Id would
            // be allocated. When TId12 holds text, the lookup result is ignored.
            q = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='" + "121212121212121212" + "' and code_dy='" + ClsFunction.code_dy + "' ");
            if (q.Rows.Count > 0 && string.IsNullOrEmpty(TId12.Text.Trim()))
                MsgBox.ShowMessage(0, "کد بزرگتر از 12 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            else if (string.IsNullOrEmpty(TNameShakhash12.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate12.Text.Trim()))
            {
                // The non-short-circuit | evaluates all three emptiness tests, but any one empty
                // name, TAvarez or TDate12 value is enough to reach this message. Whitespace-only
                // input counts as empty because each value is trimmed first.
                MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (!ClsFunction.IsDate(MohatPay12.Text))
            {
                MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                // Only the MohatPay12 date failure moves focus to the bad box; the TDate12 failure
                // below shows the same message without moving focus.
                MohatPay12.Focus();
            }
            else if (!ClsFunction.IsDate(TDate12.Text))
            {
                MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (TMabAvarez12.Text.Trim() == "")
            {
                // An empty TMabAvarez12 means no amount has been calculated yet. The check blocks
                // saving a row whose fee fields would otherwise go through ClsFunction.Val on
                // empty text.
                MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                // Nothing is written unless the user answers Yes. Any other answer falls to the
                // else branch, which returns focus to TNameShakhash12.
                DialogResult dr = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dr == System.Windows.Forms.DialogResult.Yes)
                {

                    double Mac = ClsFunction.Val(TMabAvarez12.Text);


                    // The command uses the shared set_data.con and does not open it. If the
                    // connection is not open, ExecuteNonQuery throws inside the try below and the
                    // error is shown in a message box.
                    SqlCommand cm = new SqlCommand();
                    cm.Connection = set_data.con;
                    // TId12.Enabled selects the mode. Enabled means a new record and an insert;
                    // disabled means editing the loaded record and an update. Because the two
                    // tests are complements, exactly one CommandText is set.
                    if (TId12.Enabled == true)
                    {
                        // The column list and the values list must stay in the same order and
                        // length. Noe, Avarez, code_dy and Id get their parameters only in this
                        // branch, and every other parameter is added after both branches.
                        cm.CommandText = " insert into Table_AR_MohasebeFardiParvane (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT,Shart_T ) " +
                     " values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";

                        cm.Parameters.AddWithValue("Noe", 12);
                        // TAvarez.Tag must be set before saving. This line runs outside the try
                        // block, so an exception from ToString here is not caught by the handler
                        // below.
                        cm.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                        cm.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                        // The new Id is whatever ClsFunction.MaxId returns for this table, the
                        // trimmed TId12 text and an empty third argument.
                        cm.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId12.Text.Trim(), ""));
                    }
                    if (TId12.Enabled == false)
                    {
                        // The update matches on Noe = 12, Id and code_dy and never rewrites those
                        // keys or Avarez, so no Avarez parameter is added in this branch. If no
                        // row matches, nothing changes and no error is raised.
                        cm.CommandText = "update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT ,Shart_T=@Shart_T  where Noe=12 and Id = @Id and  code_dy=@code_dy   ";
                        cm.Parameters.AddWithValue("Id", TId12.Text.Trim());
                        cm.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);

                    }

                    short hag2 = 0;
                    // The checkbox is stored as a short, 1 when checked and 0 otherwise, in
                    // CoZavabet.
                    if (ChGAmd.Checked == true) { hag2 = 1; }

                    // The parameters from here on serve both statements. Each name in the SQL must
                    // have a parameter or the command fails. AddWithValue infers the SQL type from
                    // the value, so a literal 0 goes as int and a ClsFunction.Val result goes as
                    // double.
                    cm.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar12);
                    // Kind 12 has no land record, so IdZamin is fixed at 0, TShSabti is empty and
                    // Co1_2 is 0.
                    cm.Parameters.AddWithValue("IdZamin", 0);
                    cm.Parameters.AddWithValue("IdShaksh", IdShaksh12);
                    cm.Parameters.AddWithValue("TShSabti", "");
                    cm.Parameters.AddWithValue("TNameShakhash2", TNameShakhash12.Text);
                    cm.Parameters.AddWithValue("Co1_2", 0);
                    cm.Parameters.AddWithValue("TDate2", TDate12.Text);
                    cm.Parameters.AddWithValue("MohatPay", MohatPay12.Text);
                    // Kind 12 reuses the TMasahatK column for the numeric TOmreDarakht value and
                    // the TMsahatHamkaf column for TDarsadAzaf.
                    cm.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TOmreDarakht.Text));
                    cm.Parameters.AddWithValue("TArzeMabar", 0);
                    cm.Parameters.AddWithValue("CoZavabet", hag2);

                    // The checkbox state is passed as a bool, which maps to a bit parameter.
                    cm.Parameters.AddWithValue("ChSaken2", ChSaken12.Checked);
                    cm.Parameters.AddWithValue("TMsahatHamkaf", ClsFunction.Val(TDarsadAzaf.Text));
                    cm.Parameters.AddWithValue("TAvarezHamkaf", 0);
                    // Kind 12 fills the area and partial-fee columns with zero. They stay as
                    // parameters because both SQL statements name every one of them.
                    cm.Parameters.AddWithValue("TMsahatAval", 0);
                    cm.Parameters.AddWithValue("TAvarezAval", 0);
                    cm.Parameters.AddWithValue("CoPishamadgiAval", 0);
                    cm.Parameters.AddWithValue("TMsahatPAval", 0);
                    cm.Parameters.AddWithValue("TAvarezPAval", 0);
                    cm.Parameters.AddWithValue("TMsahatDovom", 0);
                    cm.Parameters.AddWithValue("TAvarezDovom", 0);
                    cm.Parameters.AddWithValue("CoPishamadgiDovom", 0);
                    cm.Parameters.AddWithValue("TMsahatPDovom", 0);
                    cm.Parameters.AddWithValue("TAvarezPDovom", 0);
                    cm.Parameters.AddWithValue("TSumAvarez", 0);
                    cm.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
                    cm.Parameters.AddWithValue("TAvarezAtash", 0);
                    cm.Parameters.AddWithValue("TAvarezKarshenasi", 0);

                    // The amount fields are converted with ClsFunction.Val so they are stored as
                    // numbers rather than text.
                    cm.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez12.Text));
                    cm.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT12.Text));
                    cm.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT12.Text));
                    cm.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol12.Text));
                    cm.Parameters.AddWithValue("TSharh2", TSharh12.Text);
                    cm.Parameters.AddWithValue("TZaribGT", 0);
                    cm.Parameters.AddWithValue("TMabGT", 0);
                    // The selected index is stored as text. With nothing selected, this stores
                    // "-1".
                    cm.Parameters.AddWithValue("Shart_T", comboTakhfif12.SelectedIndex.ToString());

                    try
                    {
                        // On success, Sharh_Save_Delete runs only after the main row is written,
                        // and then Sharh_save_delete is cleared. If anything in this block throws,
                        // the later steps and Reset1 are skipped and the form keeps its values.
                        cm.ExecuteNonQuery();
                        #region Sharh_save_delet

                        this.Sharh_Save_Delete();
                        Sharh_save_delete = "";

                        #endregion
                        dgcount = 1;
                        // dgcount is set to 1 before Reset1 runs.
                        Reset1();
                    }
                    catch (Exception ex)
                    {
                        // Any exception from the write, from Sharh_Save_Delete or from Reset1 is
                        // reported only through its message text.
                        MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    }

                }
                else
                    TNameShakhash12.Focus();
            }






        }
        /// <summary>
        /// Handles kind 13 and stores it with Noe = 13. The flow and the order of checks match
        /// Save12. This kind stores land fields: IdZamin and TShSabti from TShSabti13, Co1_2 and
        /// CoZavabet from two combo indexes, and the areas from TNS, TMArse and TMasAyan.
        /// </summary>
        public void Save13()//ذخیره
        {
            DataTable q = new DataTable();
            // Uses its own fixed literal Id in the current code_dy. The refusal applies only when
            // that row exists and TId13 is empty.
            q = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='" + "131313131313131313" + "' and code_dy='" + ClsFunction.code_dy + "' ");
            if (q.Rows.Count > 0 && string.IsNullOrEmpty(TId13.Text.Trim()))
                MsgBox.ShowMessage(0, "کد بزرگتر از 13 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            else if (string.IsNullOrEmpty(TNameShakhash13.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate13.Text.Trim()))
            {
                // Shares the TAvarez requirement with kind 12, since both kinds read the same
                // TAvarez box.
                MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (!ClsFunction.IsDate(MohatPay13.Text))
            {
                MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                // As in kind 12, only the MohatPay13 date failure moves focus.
                MohatPay13.Focus();
            }
            else if (!ClsFunction.IsDate(TDate13.Text))
            {
                MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (TMabAvarez13.Text.Trim() == "")
            {
                MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                // A Yes answer proceeds to the save; any other answer returns focus to
                // TNameShakhash13.
                DialogResult dr = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dr == System.Windows.Forms.DialogResult.Yes)
                {

                    double Mac = ClsFunction.Val(TMabAvarez13.Text);


                    SqlCommand cm = new SqlCommand();
                    cm.Connection = set_data.con;
                    // Enabled TId13 means insert with a newly allocated Id; disabled means update
                    // of the row identified by the box text.
                    if (TId13.Enabled == true)
                    {
                        cm.CommandText = " insert into Table_AR_MohasebeFardiParvane (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT,Shart_T ) " +
                     " values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";

                        cm.Parameters.AddWithValue("Noe", 13);
                        // TAvarez.Tag must be set, because this line is outside the try block.
                        cm.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                        cm.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                        cm.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId13.Text.Trim(), ""));
                    }
                    if (TId13.Enabled == false)
                    {
                        // The update is scoped to Noe = 13, so it cannot touch a kind-12 row that
                        // has the same Id and code_dy.
                        cm.CommandText = "update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT,Shart_T=@Shart_T   where Noe=13 and Id = @Id and  code_dy=@code_dy   ";
                        cm.Parameters.AddWithValue("Id", TId13.Text.Trim());
                        cm.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);

                    }
                    // The order of these calls differs from Save12, which is harmless because
                    // parameters bind by name.
                    cm.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar13);
                    cm.Parameters.AddWithValue("IdShaksh", IdShaksh13);
                    // TShSabti13.Tag must be set before saving. Its string form is sent as IdZamin
                    // and its text as TShSabti.
                    cm.Parameters.AddWithValue("IdZamin", TShSabti13.Tag.ToString());
                    cm.Parameters.AddWithValue("TShSabti", TShSabti13.Text);
                    cm.Parameters.AddWithValue("TNameShakhash2", TNameShakhash13.Text);
                    // Both combo indexes are stored as integers and are -1 when nothing is
                    // selected.
                    cm.Parameters.AddWithValue("Co1_2", Co1_13.SelectedIndex);
                    cm.Parameters.AddWithValue("TDate2", TDate13.Text);
                    cm.Parameters.AddWithValue("MohatPay", MohatPay13.Text);
                    // TMasahatK comes from TNS.Tag rather than from its text, converted through
                    // ClsFunction.Val.
                    cm.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TNS.Tag.ToString()));
                    cm.Parameters.AddWithValue("TArzeMabar", 0);
                    cm.Parameters.AddWithValue("CoZavabet", Co2_13.SelectedIndex);

                    cm.Parameters.AddWithValue("ChSaken2", ChSaken13.Checked);
                    // Kind 13 fills TMsahatHamkaf from TMArse and TMsahatAval from TMasAyan, and
                    // leaves the other area and fee columns at zero.
                    cm.Parameters.AddWithValue("TMsahatHamkaf", ClsFunction.Val(TMArse.Text));
                    cm.Parameters.AddWithValue("TAvarezHamkaf", 0);
                    cm.Parameters.AddWithValue("TMsahatAval", ClsFunction.Val(TMasAyan.Text));
                    cm.Parameters.AddWithValue("TAvarezAval", 0);
                    cm.Parameters.AddWithValue("CoPishamadgiAval", 0);
                    cm.Parameters.AddWithValue("TMsahatPAval", 0);
                    cm.Parameters.AddWithValue("TAvarezPAval", 0);
                    cm.Parameters.AddWithValue("TMsahatDovom", 0);
                    cm.Parameters.AddWithValue("TAvarezDovom", 0);
                    cm.Parameters.AddWithValue("CoPishamadgiDovom", 0);
                    cm.Parameters.AddWithValue("TMsahatPDovom", 0);
                    cm.Parameters.AddWithValue("TAvarezPDovom", 0);
                    cm.Parameters.AddWithValue("TSumAvarez", 0);
                    cm.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
                    cm.Parameters.AddWithValue("TAvarezAtash", 0);
                    cm.Parameters.AddWithValue("TAvarezKarshenasi", 0);

                    cm.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez13.Text));
                    cm.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT13.Text));
                    cm.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT13.Text));
                    cm.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol13.Text));
                    cm.Parameters.AddWithValue("TSharh2", TSharh13.Text);
                    cm.Parameters.AddWithValue("TZaribGT", 0);
                    cm.Parameters.AddWithValue("TMabGT", 0);
                    // As in kind 12, the discount combo index is stored as text.
                    cm.Parameters.AddWithValue("Shart_T", comboTakhfif13.SelectedIndex.ToString());

                    try
                    {
                        // The order is the same as Save12: the main row, then Sharh_Save_Delete,
                        // then the clear, dgcount and Reset1. Any failure skips the remaining
                        // steps.
                        cm.ExecuteNonQuery();
                        #region Sharh_save_delet

                        this.Sharh_Save_Delete();
                        Sharh_save_delete = "";

                        #endregion
                        dgcount = 1;
                        Reset1();
                    }
                    catch (Exception ex)
                    {
                        // Errors are reported in a message box and the form's entries are left in
                        // place so the user can retry.
                        MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    }

                }
                else
                    TNameShakhash13.Focus();
            }
        }
    }
}
