/*
 * Saves the form's charge records to SQL Server through the shared connection
 * Fensaro.set_data.con. Save is the entry point. It reads the selected tab of tabControl2 and,
 * when that tab's ChSaken box is unchecked, first calls the tab's BtnMohasebe handler. It then
 * hands off to the matching SaveN routine: tab 22 goes to Save23, and any index outside 1 to 22
 * falls through to a path that writes Table_AR_MohasebeFardi. Both save paths shown here validate,
 * ask for confirmation, insert when the Id box is enabled or update when it is disabled, and call
 * Reset1 on success. The two grid handlers copy the current row's key into TId, which the general
 * update path uses as its key.
 */
using fensaro;
using Bravara;
using System;
using System.Data;
using System.Windows.Forms;
using System.Data.SqlClient;


using Janus.Windows.GridEX;
using Janus.Windows.GridEX.EditControls;
using System.Net.NetworkInformation;
using Microsoft.Office.Interop.Word;
using System.Diagnostics.Eventing.Reader;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : System.Windows.Forms.Form
    {
        /// <summary>
        /// Writes the tab-23 record to Table_AR_MohasebeFardiParvane with Noe fixed at 23, which
        /// the update also requires in its where clause. Every failed check shows a message box and
        /// returns before any SQL runs. The Yes/No prompt is the last gate before the command is
        /// built.
        /// </summary>
        public void Save23()
        {
            DataTable DtId = new DataTable();

            // Looks for a row with this fixed Id under the current code_dy. The save is refused
            // only when that row exists and TId23 is blank. With a typed Id the check is passed
            // over, and the else branch below holds the whole save.
            DtId = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='191919191919191919' and code_dy='" + ClsFunction.code_dy + "' ");
            if (DtId.Rows.Count > 0 && string.IsNullOrEmpty(TId23.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(FarsiMessageBox.MsgBoxStyle.DefaultButton1, "کد بزرگتر از 19 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                // Both combo boxes need a selection, and the count, name, charge and date boxes
                // must be non-blank after trimming. Any one failing shows the required-fields
                // message.
                if (NoeD23.SelectedIndex < 0 | OmreD23.SelectedIndex < 0 | TedadD23.Text.Trim() == "" | string.IsNullOrEmpty(TNameShakhash23.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate23.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(FarsiMessageBox.MsgBoxStyle.DefaultButton1, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                // MohatPay23 is not in the required list above, but it must still pass
                // ClsFunction.IsDate. Focus moves to it so the user lands on the bad date.
                if (!ClsFunction.IsDate(MohatPay23.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(FarsiMessageBox.MsgBoxStyle.DefaultButton1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    MohatPay23.Focus();

                    return;
                }
                // TDate23 is checked after MohatPay23, so when both are wrong the user is sent to
                // MohatPay23 first.
                if (!ClsFunction.IsDate(TDate23.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(FarsiMessageBox.MsgBoxStyle.DefaultButton1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    TDate23.Focus();
                    return;
                }

                // A blank TMabAvarez23 is taken as an amount not yet computed. Save calls
                // BtnMohasebe23_Click before Save23 whenever ChSaken23 is unchecked.
                if (TMabAvarez23.Text.Trim() == "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(FarsiMessageBox.MsgBoxStyle.DefaultButton1, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }

                // Any answer other than Yes cancels, and nothing is written.
                var result = FarsiMessageBox.MsgBox.ShowMessage(FarsiMessageBox.MsgBoxStyle.DefaultButton1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (result != DialogResult.Yes)
                {
                    TNameShakhash19.Focus();
                    return;
                }

                double mab = ClsFunction.Val(TMabAvarez23.Text);
                SqlCommand Cmd = new SqlCommand();

                // ExecuteNonQuery requires an open connection, and the shared connection is
                // neither opened nor closed here, so it must already be open.
                Cmd.Connection = Fensaro.set_data.con;

                // TId23.Enabled picks the mode. When it is enabled a new row is inserted with a
                // key from MaxId. When it is disabled the row keyed by TId23's text is updated.
                if (TId23.Enabled == true)
                {

                    Cmd.CommandText = " insert into Table_AR_MohasebeFardiParvane " +
                   "(Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh,  IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT ,Shart_T)  " +
                   " values  " +
                   "( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh,  @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)  ";

                    // Noe, Avarez and code_dy are bound only for the insert. The update statement
                    // never changes them and filters on Noe 23 and code_dy instead.
                    Cmd.Parameters.AddWithValue("Noe", 23);
                    // If TAvarez.Tag is null, ToString throws here, before Save23's own try. The
                    // exception then reaches Save's outer catch.
                    Cmd.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                    Cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                    // On insert, the Id parameter comes from MaxId. MaxId receives the typed Id or an
                    // empty string, and its result becomes the new key.
                    Cmd.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId23.Text.Trim(), ""));

                }
                if (TId23.Enabled == false)
                {

                    // The update rewrites every data column but keeps the stored Noe, Avarez,
                    // code_dy and Id. An Id that belongs to a different Noe matches no row;
                    // ExecuteNonQuery then returns normally with zero rows changed, and the form
                    // is still reset.
                    Cmd.CommandText = " update Table_AR_MohasebeFardiParvane set " +
                    " CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT,Shart_T=@Shart_T " +
                    "  where Noe=23 and Id = @Id and  code_dy='" + ClsFunction.code_dy + "'   ";
                    // For the update the key is TId23's trimmed text, not a generated value.
                    Cmd.Parameters.AddWithValue("Id", TId23.Text.Trim());

                }

                // The parameters from here on serve both statements. CodeKhanevar23 and IdShaksh23
                // are fields of the form, not controls.
                Cmd.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar23);
                Cmd.Parameters.AddWithValue("IdShaksh", IdShaksh23);
                // Columns this tab does not use are written as 0 in the insert and the update
                // alike, so an update also overwrites any value they held.
                Cmd.Parameters.AddWithValue("IdZamin", 0);
                Cmd.Parameters.AddWithValue("TShSabti", 0);
                Cmd.Parameters.AddWithValue("TNameShakhash2", TNameShakhash23.Text);
                Cmd.Parameters.AddWithValue("Co1_2", 0);
                Cmd.Parameters.AddWithValue("TDate2", TDate23.Text);
                Cmd.Parameters.AddWithValue("MohatPay", MohatPay23.Text);
                Cmd.Parameters.AddWithValue("TMasahatK", 0);
                Cmd.Parameters.AddWithValue("TArzeMabar", 0);
                // This tab stores its inputs in reused columns: the OmreD23 index goes to
                // CoZavabet, the TedadD23 text to TMsahatHamkaf, and the NoeD23 index to
                // TAvarezHamkaf. Indexes are sent as strings, so the third item of OmreD23 is
                // written as "2".
                Cmd.Parameters.AddWithValue("CoZavabet", OmreD23.SelectedIndex.ToString());
                Cmd.Parameters.AddWithValue("ChSaken2", ChSaken23.Checked);
                Cmd.Parameters.AddWithValue("TMsahatHamkaf", TedadD23.Text);
                Cmd.Parameters.AddWithValue("TAvarezHamkaf", NoeD23.SelectedIndex.ToString());
                Cmd.Parameters.AddWithValue("TMsahatAval", 0);
                Cmd.Parameters.AddWithValue("TAvarezAval", 0);
                Cmd.Parameters.AddWithValue("CoPishamadgiAval", 0);
                Cmd.Parameters.AddWithValue("TMsahatPAval", 0);
                Cmd.Parameters.AddWithValue("TAvarezPAval", 0);
                Cmd.Parameters.AddWithValue("TMsahatDovom", 0);
                Cmd.Parameters.AddWithValue("TAvarezDovom", 0);
                Cmd.Parameters.AddWithValue("CoPishamadgiDovom", 0);
                Cmd.Parameters.AddWithValue("TMsahatPDovom", 0);
                Cmd.Parameters.AddWithValue("TAvarezPDovom", 0);
                Cmd.Parameters.AddWithValue("TSumAvarez", 0);
                Cmd.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
                Cmd.Parameters.AddWithValue("TAvarezAtash", 0);
                Cmd.Parameters.AddWithValue("TAvarezKarshenasi", 0);
                // The four amount boxes pass through ClsFunction.Val, so numbers parsed from their
                // text are stored rather than the raw text.
                Cmd.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez23.Text));
                Cmd.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT23.Text));
                Cmd.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT23.Text));
                Cmd.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol23.Text));
                Cmd.Parameters.AddWithValue("TSharh2", TSharh23.Text);
                Cmd.Parameters.AddWithValue("TZaribGT", 0);
                Cmd.Parameters.AddWithValue("TMabGT", 0);
                // comboTakhfif23 is not in the required checks, so with no selection its index is
                // written as "-1".
                Cmd.Parameters.AddWithValue("Shart_T", comboTakhfif23.SelectedIndex.ToString());

                // A failed insert or update shows the error message. The form is then left
                // unreset, with the data still filled in.
                try
                {
                    // On success Sharh_save_delete is cleared, dgcount is set to 1 for both insert
                    // and update, and Reset1 runs.
                    Cmd.ExecuteNonQuery();
                    Sharh_Save_Delete();
                    Sharh_save_delete = "";
                    dgcount = 1;
                    Reset1();
                }
                catch (Exception ex)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(FarsiMessageBox.MsgBoxStyle.DefaultButton1, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
            }
        }
        /// <summary>
        /// Routes by tabControl2.SelectedTabIndex. An index n from 1 to 22 calls Save(n+1), after
        /// first calling BtnMohasebe(n+1) with null sender and args when ChSaken(n+1) is unchecked;
        /// for index 1 the handler is BtnMohasebe2_Click_1. For example, index 22 checks ChSaken23,
        /// may call BtnMohasebe23_Click, then runs Save23. Index 0 and any other value reach the
        /// Table_AR_MohasebeFardi path below.
        /// </summary>
        public void Save()
        {
            try
            {
                // Each branch ends in return, so only one Save routine runs per call. Exceptions
                // from any of them are reported by the outer catch.
                if (tabControl2.SelectedTabIndex == 1)
                {
                    // The handler is called only when the box is unchecked. With it checked, SaveN
                    // sees the boxes as the user left them.
                    if (ChSaken2.Checked == false)
                        BtnMohasebe2_Click_1(null, null);
                    Save2();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 2)
                {
                    if (ChSaken3.Checked == false)
                        BtnMohasebe3_Click(null, null);
                    Save3();
                    return;
                }

                if (tabControl2.SelectedTabIndex == 3)
                {
                    if (ChSaken4.Checked == false)
                        BtnMohasebe4_Click(null, null);
                    Save4();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 4)
                {
                    if (ChSaken5.Checked == false)
                        BtnMohasebe5_Click(null, null);
                    Save5();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 5)
                {
                    if (ChSaken6.Checked == false)
                        BtnMohasebe6_Click(null, null);
                    Save6();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 6)
                {
                    if (ChSaken7.Checked == false)
                        BtnMohasebe7_Click(null, null);
                    Save7();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 7)
                {
                    if (ChSaken8.Checked == false)
                        BtnMohasebe8_Click(null, null);
                    Save8();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 8)
                {
                    if (ChSaken9.Checked == false)
                        BtnMohasebe9_Click(null, null);
                    Save9();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 9)
                {
                    if (ChSaken10.Checked == false)
                        BtnMohasebe10_Click(null, null);
                    Save10();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 10)
                {
                    if (ChSaken11.Checked == false)
                        BtnMohasebe11_Click(null, null);
                    Save11();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 11)
                {
                    if (ChSaken12.Checked == false)
                        BtnMohasebe12_Click(null, null);
                    Save12();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 12)
                {
                    if (ChSaken13.Checked == false)
                        BtnMohasebe13_Click(null, null);
                    Save13();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 13)
                {
                    if (ChSaken14.Checked == false)
                        BtnMohasebe14_Click(null, null);
                    Save14();
                    return;
                }

                if (tabControl2.SelectedTabIndex == 14)
                {
                    if (ChSaken15.Checked == false)
                        BtnMohasebe15_Click(null, null);
                    Save15();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 15)
                {
                    if (ChSaken16.Checked == false)
                        BtnMohasebe16_Click(null, null);
                    Save16();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 16)
                {
                    if (ChSaken17.Checked == false)
                        BtnMohasebe17_Click(null, null);
                    Save17();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 17)
                {
                    if (ChSaken18.Checked == false)
                        BtnMohasebe18_Click(null, null);
                    Save18();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 18)
                {
                    if (ChSaken19.Checked == false)
                        BtnMohasebe19_Click(null, null);
                    Save19();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 19)
                {
                    if (ChSaken20.Checked == false)
                        BtnMohasebe20_Click(null, null);
                    Save20();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 20)
                {
                    if (ChSaken21.Checked == false)
                        BtnMohasebe21_Click(null, null);
                    Save21();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 21)
                {
                    if (ChSaken22.Checked == false)
                        BtnMohasebe22_Click(null, null);
                    Save22();
                    return;
                }
                if (tabControl2.SelectedTabIndex == 22)
                {
                    if (ChSaken23.Checked == false)
                        BtnMohasebe23_Click(null, null);
                    Save23();
                    return;
                }

                // The general tab follows the same pattern. BtnMohasebe_Click runs before any
                // validation, even when the save is later refused or cancelled.
                if (ChSaken.Checked == false)
                    BtnMohasebe_Click(null, null);

                DataTable DtId = new DataTable();

                // Refuses a save with a blank TId when a row with this fixed Id already exists for
                // code_dy. The fixed Id here differs from the one Save23 checks.
                DtId = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardi where Id ='999999999' and code_dy='" + ClsFunction.code_dy + "' ");
                if (DtId.Rows.Count > 0 && string.IsNullOrEmpty(TId.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(FarsiMessageBox.MsgBoxStyle.DefaultButton1, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else
                {
                    // Name, charge, date and TL are required, all non-blank after trimming. No
                    // combo selection is required, so Co1, Co2, comboAV or comboTakhfif with no
                    // selection are stored as -1.
                    if (string.IsNullOrEmpty(TNameShakhash.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate.Text.Trim()) | string.IsNullOrEmpty(TL.Text.Trim()))
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(FarsiMessageBox.MsgBoxStyle.DefaultButton1, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                    // Only TDate is date-checked here, and focus stays where it was on failure.
                    if (!ClsFunction.IsDate(TDate.Text))
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(FarsiMessageBox.MsgBoxStyle.DefaultButton1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                    if (TMabAvarez.Text.Trim() == "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(FarsiMessageBox.MsgBoxStyle.DefaultButton1, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                    var result = FarsiMessageBox.MsgBox.ShowMessage(FarsiMessageBox.MsgBoxStyle.DefaultButton1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (result != DialogResult.Yes)
                    {
                        TNameShakhash.Focus();
                        return;
                    }

                    // mab, the parsed amount, is written to Mab by both the insert and the update.
                    double mab = ClsFunction.Val(TMabAvarez.Text);
                    // As in Save23, TId.Enabled chooses between insert and update. There is no
                    // local try, so a failing ExecuteNonQuery goes to the outer catch; the reset
                    // is skipped and the form stays filled.
                    if (TId.Enabled == true)
                    {
                        SqlCommand Cmd = new SqlCommand();
                        Cmd.Connection = Fensaro.set_data.con;
                        Cmd.CommandText = "insert into Table_AR_MohasebeFardi(code_dy, Id, CodeKhanevar, IdShaksh, NameShaksh, Avarez, Noe, NoeSayer, ToleHesar, DateAvarez, Sharh, Mab, DarsadTakhpiph,Takhpiph,Dasti,ZaribAvarez,Shart_T) values (@code_dy, @Id, @CodeKhanevar, @IdShaksh, @NameShaksh, @Avarez, @Noe, @NoeSayer, @ToleHesar, @DateAvarez, @Sharh, @Mab, @DarsadTakhpiph, @Takhpiph, @Dasti, @ZaribAvarez, @Shart_T)";
                        Cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy.Trim());
                        Cmd.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardi", TId.Text.Trim(), ""));
                        // Concatenating with empty strings sends the string form of the
                        // CodeKhanevar and IdShaksh fields.
                        Cmd.Parameters.AddWithValue("CodeKhanevar", "" + CodeKhanevar + "");
                        Cmd.Parameters.AddWithValue("IdShaksh", "" + IdShaksh + "");
                        // Name and description pass through ClsFunction.toPersianSQL before
                        // storage. The update does the same, so both modes store the text in the
                        // same form.
                        Cmd.Parameters.AddWithValue("NameShaksh", ClsFunction.toPersianSQL(TNameShakhash.Text.Trim()));
                        Cmd.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                        Cmd.Parameters.AddWithValue("Noe", Co1.SelectedIndex);
                        Cmd.Parameters.AddWithValue("NoeSayer", Co2.SelectedIndex);
                        Cmd.Parameters.AddWithValue("ToleHesar", ClsFunction.Val(TL.Text).ToString());
                        Cmd.Parameters.AddWithValue("DateAvarez", TDate.Text);
                        Cmd.Parameters.AddWithValue("Sharh", ClsFunction.toPersianSQL(TSharh.Text.Trim()));
                        Cmd.Parameters.AddWithValue("Mab", mab);
                        Cmd.Parameters.AddWithValue("DarsadTakhpiph", ClsFunction.Val(TDT.Text));
                        Cmd.Parameters.AddWithValue("Takhpiph", ClsFunction.Val(TMT.Text));
                        // Dasti records ChSaken's state, which also tells whether
                        // BtnMohasebe_Click was called above.
                        Cmd.Parameters.AddWithValue("Dasti", ChSaken.Checked);
                        Cmd.Parameters.AddWithValue("ZaribAvarez", comboAV.SelectedIndex.ToString());
                        Cmd.Parameters.AddWithValue("Shart_T", comboTakhfif.SelectedIndex.ToString());
                        Cmd.ExecuteNonQuery();

                        // After an insert Sharh_save_delete is cleared and dgcount becomes 1. The
                        // update path below sets dgcount to 0 and does not call Sharh_Save_Delete.
                        Sharh_Save_Delete();

                        Sharh_save_delete = "";
                        dgcount = 1;
                        Reset1();
                    }


                    if (TId.Enabled == false)
                    {
                        SqlCommand Cmd = new SqlCommand();
                        Cmd.Connection = Fensaro.set_data.con;
                        // The update matches on Id and code_dy alone, with no Noe condition, so
                        // the typed Id must belong to the current code_dy. Flag '0' releases the
                        // edit lock that Edit set on the record.
                        Cmd.CommandText = "update Table_AR_MohasebeFardi set   Flag='0',DarsadTakhpiph=@DarsadTakhpiph,Takhpiph=@Takhpiph,Dasti=@Dasti,CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, NameShaksh=@NameShaksh, Avarez=@Avarez, Noe=@Noe, NoeSayer=@NoeSayer, ToleHesar=@ToleHesar, DateAvarez=@DateAvarez, Sharh=@Sharh, Mab=@Mab, ZaribAvarez=@ZaribAvarez,Shart_T=@Shart_T  where Id = @Id and  code_dy=@code_dy ";
                        Cmd.Parameters.AddWithValue("DarsadTakhpiph", ClsFunction.Val(TDT.Text));
                        Cmd.Parameters.AddWithValue("Takhpiph", ClsFunction.Val(TMT.Text));
                        Cmd.Parameters.AddWithValue("Dasti", ChSaken.Checked);
                        Cmd.Parameters.AddWithValue("CodeKhanevar", "" + CodeKhanevar + "");
                        Cmd.Parameters.AddWithValue("IdShaksh", "" + IdShaksh + "");
                        Cmd.Parameters.AddWithValue("NameShaksh", ClsFunction.toPersianSQL(TNameShakhash.Text.Trim()));
                        Cmd.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString().Trim());
                        Cmd.Parameters.AddWithValue("Noe", Co1.SelectedIndex);
                        Cmd.Parameters.AddWithValue("NoeSayer", Co2.SelectedIndex);
                        Cmd.Parameters.AddWithValue("ToleHesar", ClsFunction.Val(TL.Text).ToString());
                        Cmd.Parameters.AddWithValue("DateAvarez", TDate.Text);
                        Cmd.Parameters.AddWithValue("Sharh", ClsFunction.toPersianSQL(TSharh.Text.Trim()));
                        Cmd.Parameters.AddWithValue("Mab", mab);
                        Cmd.Parameters.AddWithValue("ZaribAvarez", comboAV.SelectedIndex.ToString());
                        Cmd.Parameters.AddWithValue("Shart_T", comboTakhfif.SelectedIndex.ToString());
                        // TId's trimmed text is the key, and the grid handlers below fill it from
                        // the current row.
                        Cmd.Parameters.AddWithValue("Id", TId.Text.Trim());
                        Cmd.Parameters.AddWithValue("code_dy", "" + ClsFunction.code_dy + "");
                        Cmd.ExecuteNonQuery();

                        dgcount = 0;
                        Reset1();
                    }
                }
            }

            catch (Exception ex)
            {
                FarsiMessageBox.MsgBox.ShowMessage(FarsiMessageBox.MsgBoxStyle.DefaultButton1, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// Only resets the shared Sharh_save_delete field to an empty string. Both callers in this
        /// file invoke it after a successful insert and then clear the field again themselves.
        /// </summary>
        public void Sharh_Save_Delete()
        {
            Sharh_save_delete = "";
        }

        /// <summary>
        /// Copies the first cell of the grid's current row into TId when a key is released, so
        /// keyboard navigation keeps TId on the highlighted row. If there is no current row or the
        /// cell holds null, the exception is swallowed and TId keeps its previous text.
        /// </summary>
        private void Dg_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }

        /// <summary>
        /// Does the same copy when a mouse button is pressed. Any exception is ignored, and TId
        /// then stays unchanged.
        /// </summary>
        private void Dg_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
    }
}
