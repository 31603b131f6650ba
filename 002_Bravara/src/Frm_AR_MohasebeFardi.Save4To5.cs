/*
 * Saves one record of Table_AR_MohasebeFardiParvane from one of two tabs on the form. Save4 writes
 * the fourth tab as a row with Noe 2, and Save5 writes the fifth tab as a row with Noe 5. Each
 * method checks its tab's controls in a fixed order and stops at the first failure. It then asks
 * for confirmation, and inserts when its Id box is enabled or updates the row matching Id, Noe and
 * code_dy when the box is disabled. Save4 also replaces the matching child rows in
 * Table_AR_MohasebeFardiParvaneM from dataGridView3, while Save5 writes none. Every command runs
 * on the shared Fensaro.set_data.con connection, which must already be open, and a successful save
 * ends with Reset1.
 */
using System;
using System.Data;
using System.Windows.Forms;
using System.Data.SqlClient;

using Fensaro;
using Janus.Windows.Ribbon.Docking;
using Janus.Windows.UI.Tab;
using Janus.Windows.Ribbon;
using Janus.Windows.GridEX;
using System.Resources;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        #region 22222222222222222222222222222222222222222222222222222222222222222222222222222



        /// <summary>
        /// Validates the fourth tab and writes it as a Noe 2 record plus its area rows. The checks
        /// run in this order, and the first failure shows an error and ends the method: the
        /// reserved-Id check, the required name, charge and date, MohatPay3 as a date, TDate4 as a
        /// date, and a computed TMabAvarez4. The database is written only after the user answers
        /// Yes to the confirmation.
        /// </summary>
        public void Save4()
        {
            // The query looks for Id '999999999' under the current code_dy, and any returned row
            // means a record with that Id already exists for this code_dy.
            System.Data.DataTable dt = new System.Data.DataTable();
            dt = (ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='999999999' and code_dy='" + ClsFunction.code_dy + "' "));

            // This check blocks only new entries. When that Id exists and TId4 is empty, the save
            // is refused with the message about codes longer than nine digits. A filled TId4
            // passes even then. The single & evaluates both sides, which gives the same result
            // here as &&.
            if (dt.Rows.Count > 0 & string.IsNullOrEmpty(TId4.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }
            else if ((string.IsNullOrEmpty(TNameShakhash4.Text.Trim())) | (string.IsNullOrEmpty(TAvarez.Text.Trim()))
                | (string.IsNullOrEmpty(TDate4.Text.Trim())))
            {
                // Reached when any of TNameShakhash4, TAvarez or TDate4 is blank after trimming,
                // so text made only of spaces counts as missing. TAvarez has no tab suffix and is
                // checked the same way by Save5.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (!ClsFunction.IsDate(MohatPay3.Text))
            {
                // MohatPay3 is checked before TDate4, so when both are invalid this message
                // appears first and the cursor moves to MohatPay3.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                MohatPay3.Focus();
            }

            else if (!ClsFunction.IsDate(TDate4.Text))
            {
                // An invalid TDate4 shows the same text as the MohatPay3 case but moves focus
                // nowhere. The return has the same effect as ending the else-if chain.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                return;
            }

            else if (TMabAvarez4.Text.Trim() == "")
            {
                // Only an empty TMabAvarez4 is rejected. Any non-empty text passes here and is
                // turned into a number by ClsFunction.Val when it is bound below.
                FarsiMessageBox.MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {

                // The dialog offers Yes and No, and only Yes leads to writing. Any other result
                // goes to the else branch at the end.
                DialogResult dr4 = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo,
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dr4 == DialogResult.Yes)
                {
                    // `id` is the Id that the area rows below are keyed on. For an update it stays
                    // the Id typed in TId4. For an insert it is replaced by the Id MaxId returns,
                    // so the rows attach to the record just inserted rather than to the text in
                    // the box.
                    string id = TId4.Text.Trim();
                    // An enabled TId4 means a new record and a disabled one means an existing
                    // record. Enabled is either true or false, so exactly one of the two blocks
                    // below runs.
                    if (TId4.Enabled == true)
                    {
                        // MaxId is given the table and the current TId4 text, and its result
                        // becomes the stored Id. The same value must reach both the insert and the
                        // area-row inserts, which is why it is held in `id`.
                        id = ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId4.Text.Trim(), "");
                        // The insert fills every column of the record. The columns this tab has no
                        // control for (the Hamkaf, Aval and Dovom areas and their Pishamadgi
                        // codes) are written as 0.
                        SqlCommand cmd = new SqlCommand(" insert into Table_AR_MohasebeFardiParvane (code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash, \r\n            TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2, Avarez,TZaribGT,TMabGT,Noe,Shart_T ) " +
                                                                 " values (@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash, \r\n             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2, @Avarez,@TZaribGT,@TMabGT,@Noe,@Shart_T)"
                            , Fensaro.set_data.con);

                        cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                        cmd.Parameters.AddWithValue("Id", id);
                        // CodeKhanevar4 and IdShaksh4 are members of the form and are bound
                        // directly, so whatever they hold when Save4 runs is what gets stored.
                        cmd.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar4);
                        cmd.Parameters.AddWithValue("IdShaksh", IdShaksh4);
                        // IdZamin comes from TShSabti2.Tag and TShSabti from its Text. The Tag
                        // must be non-null, because ToString is called on it directly.
                        cmd.Parameters.AddWithValue("IdZamin", TShSabti2.Tag.ToString());
                        cmd.Parameters.AddWithValue("TShSabti", TShSabti2.Text);
                        cmd.Parameters.AddWithValue("TNameShakhash2", TNameShakhash4.Text);
                        // Combo boxes store their SelectedIndex, so -1 is written when nothing is
                        // selected.
                        cmd.Parameters.AddWithValue("Co1_2", Co1_4.SelectedIndex);
                        cmd.Parameters.AddWithValue("TDate2", TDate4.Text);

                        cmd.Parameters.AddWithValue("MohatPay", MohatPay3.Text);
                        cmd.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TMasahatK3.Text));
                        cmd.Parameters.AddWithValue("TArzeMabar", ClsFunction.Val(TArzeMabar3.Text));
                        cmd.Parameters.AddWithValue("CoZavabet", CoZavabet3.SelectedIndex);
                        // The check box state is bound as a bool, which AddWithValue sends to SQL
                        // Server as a bit.
                        cmd.Parameters.AddWithValue("ChSaken2", ChSaken4.Checked);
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
                        cmd.Parameters.AddWithValue("TSumAvarez", ClsFunction.Val(TSumAvarez3.Text));
                        cmd.Parameters.AddWithValue("TAvarezFazayeSabz", ClsFunction.Val(TAvarezFazayeSabz3.Text));
                        cmd.Parameters.AddWithValue("TAvarezAtash", ClsFunction.Val(TAvarezAtash3.Text));
                        cmd.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(TAvarezKarshenasi3.Text));
                        cmd.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez4.Text));
                        cmd.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT4.Text));
                        cmd.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT4.Text));
                        cmd.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol4.Text));
                        cmd.Parameters.AddWithValue("TSharh2", TSharh4.Text);
                        // TAvarez.Tag is what gets stored as Avarez, not its Text. The Text was
                        // only checked for being non-empty, and the Tag must be non-null here.
                        cmd.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                        cmd.Parameters.AddWithValue("TZaribGT", ClsFunction.Val(TzaribTazdid.Text));
                        cmd.Parameters.AddWithValue("TMabGT", ClsFunction.Val(TMabTajdid.Text));
                        // Noe 2 marks the record as written by Save4. The update below matches
                        // only Noe=2, so a Save5 record with the same Id and Noe 5 is not touched.
                        cmd.Parameters.AddWithValue("Noe", 2);
                        // Shart_T is stored as the SelectedIndex converted to text, so a combo
                        // with nothing selected gives "-1".
                        cmd.Parameters.AddWithValue("Shart_T", comboTakhfif4.SelectedIndex.ToString());

                        // An exception here leaves Save4 at once, so the description log, the area
                        // rows and Reset1 are all skipped.
                        cmd.ExecuteNonQuery();
                        // The description log is written and its text field cleared only after an
                        // insert. The update path does neither.
                        Sharh_Save_Delete();
                        Sharh_save_delete = "";
                        // dgcount ends as 1 after an insert and as 0 after a successful update.
                        dgcount = 1;
                    }


                    if (TId4.Enabled == false)
                    {

                        // The update sets the same columns as the insert apart from the key
                        // columns Id, code_dy and Noe. It keys on the TId4 text, Noe=2 and
                        // code_dy. If no row matches, ExecuteNonQuery affects zero rows without
                        // error, and the area rows are still replaced for that Id.
                        SqlCommand cmd = new SqlCommand(" update Table_AR_MohasebeFardiParvane set  TZaribGT=@TZaribGT,TMabGT=@TMabGT,  CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash, \r\n            TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2, Avarez=@Avarez,Shart_T=@Shart_T  where Noe=2 and Id = @Id and  code_dy=@code_dy  ", Fensaro.set_data.con);

                        cmd.Parameters.AddWithValue("TZaribGT", ClsFunction.Val(TzaribTazdid.Text));
                        cmd.Parameters.AddWithValue("TMabGT", ClsFunction.Val(TMabTajdid.Text));
                        cmd.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar4);
                        cmd.Parameters.AddWithValue("IdShaksh", IdShaksh4);
                        cmd.Parameters.AddWithValue("IdZamin", TShSabti2.Tag.ToString());
                        cmd.Parameters.AddWithValue("TShSabti", TShSabti2.Text);
                        cmd.Parameters.AddWithValue("TNameShakhash2", TNameShakhash4.Text);
                        cmd.Parameters.AddWithValue("Co1_2", Co1_4.SelectedIndex);
                        cmd.Parameters.AddWithValue("TDate2", TDate4.Text);

                        cmd.Parameters.AddWithValue("MohatPay", MohatPay3.Text);
                        cmd.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TMasahatK3.Text));
                        cmd.Parameters.AddWithValue("TArzeMabar", ClsFunction.Val(TArzeMabar3.Text));
                        cmd.Parameters.AddWithValue("CoZavabet", CoZavabet3.SelectedIndex);
                        cmd.Parameters.AddWithValue("ChSaken2", ChSaken4.Checked);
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
                        cmd.Parameters.AddWithValue("TSumAvarez", ClsFunction.Val(TSumAvarez3.Text));
                        cmd.Parameters.AddWithValue("TAvarezFazayeSabz", ClsFunction.Val(TAvarezFazayeSabz3.Text));
                        cmd.Parameters.AddWithValue("TAvarezAtash", ClsFunction.Val(TAvarezAtash3.Text));
                        cmd.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(TAvarezKarshenasi3.Text));
                        cmd.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez4.Text));
                        cmd.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT4.Text));
                        cmd.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT4.Text));
                        cmd.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol4.Text));
                        cmd.Parameters.AddWithValue("TSharh2", TSharh4.Text);
                        cmd.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                        cmd.Parameters.AddWithValue("Shart_T", comboTakhfif4.SelectedIndex.ToString());
                        // On this path the Id is the trimmed text of TId4, the same value that is
                        // held in id. This keeps the record and its area rows on the same key.
                        cmd.Parameters.AddWithValue("Id", TId4.Text.Trim());
                        cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);

                        // An exception from the update is reported here, and the save stops
                        // before the area-row replacement and the reset.
                        try
                        {
                            cmd.ExecuteNonQuery();
                        }
                        catch (Exception ex)
                        {
                            FarsiMessageBox.MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                            return;
                        }

                        dgcount = 0;
                    }

                    // The area rows are replaced, not merged. Every row with NoeA '2' for this Id
                    // and code_dy is deleted, then one row is inserted per grid line, so the
                    // stored rows match dataGridView3 and an empty grid leaves none. This runs
                    // after either branch, and after an insert it uses the Id returned by MaxId.
                    SqlCommand cmdDelete = new SqlCommand(" delete  from  Table_AR_MohasebeFardiParvaneM  where  NoeA='2' and  Id = @Id and  code_dy=@code_dy  ", Fensaro.set_data.con);
                    cmdDelete.Parameters.AddWithValue("Id", id);
                    cmdDelete.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                    cmdDelete.ExecuteNonQuery();
                    // R is the row's position in the grid counting from 1, and it is renumbered on
                    // every save. For example, a grid of three lines stores R '1', '2' and '3',
                    // whatever R values were there before.
                    for (int i = 0; i <= dataGridView3.Rows.Count - 1; i++)
                    {
                        SqlCommand cmdRow = new SqlCommand(" insert into  Table_AR_MohasebeFardiParvaneM ( NoeA,code_dy, Id, R, Noe, Masahat, PRBazSh, PRBsaSh, PRBazHa, PRBasHa, MabA, MPRBazSh, MPRBsaSh, MPRBazHa, MPRBasHa )  values " +
                                            "('2', @code_dy, @Id, @R, @Noe, @Masahat, @PRBazSh, @PRBsaSh, @PRBazHa, @PRBasHa, @MabA, @MPRBazSh, @MPRBsaSh, @MPRBazHa, @MPRBasHa) ", Fensaro.set_data.con);
                        cmdRow.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                        cmdRow.Parameters.AddWithValue("Id", id);
                        cmdRow.Parameters.AddWithValue("R", (i + 1).ToString());
                        // Noe is copied from cell 1 as trimmed text. The numeric cells go through
                        // ClsFunction.Val and back to a string, and cells 0 and 7 are not stored.
                        // Every cell read here must have a non-null Value, because ToString is
                        // called on it directly.
                        cmdRow.Parameters.AddWithValue("Noe", dataGridView3.Rows[i].Cells[1].Value.ToString().Trim());
                        cmdRow.Parameters.AddWithValue("Masahat", ClsFunction.Val(dataGridView3.Rows[i].Cells[2].Value.ToString().Trim()).ToString());
                        cmdRow.Parameters.AddWithValue("PRBazSh", ClsFunction.Val(dataGridView3.Rows[i].Cells[3].Value.ToString().Trim()).ToString());
                        cmdRow.Parameters.AddWithValue("PRBsaSh", ClsFunction.Val(dataGridView3.Rows[i].Cells[4].Value.ToString().Trim()).ToString());
                        cmdRow.Parameters.AddWithValue("PRBazHa", ClsFunction.Val(dataGridView3.Rows[i].Cells[5].Value.ToString().Trim()).ToString());
                        cmdRow.Parameters.AddWithValue("PRBasHa", ClsFunction.Val(dataGridView3.Rows[i].Cells[6].Value.ToString().Trim()).ToString());
                        cmdRow.Parameters.AddWithValue("MabA", ClsFunction.Val(dataGridView3.Rows[i].Cells[8].Value.ToString().Trim()).ToString());
                        cmdRow.Parameters.AddWithValue("MPRBazSh", ClsFunction.Val(dataGridView3.Rows[i].Cells[9].Value.ToString().Trim()).ToString());
                        cmdRow.Parameters.AddWithValue("MPRBsaSh", ClsFunction.Val(dataGridView3.Rows[i].Cells[10].Value.ToString().Trim()).ToString());
                        cmdRow.Parameters.AddWithValue("MPRBazHa", ClsFunction.Val(dataGridView3.Rows[i].Cells[11].Value.ToString().Trim()).ToString());
                        cmdRow.Parameters.AddWithValue("MPRBasHa", ClsFunction.Val(dataGridView3.Rows[i].Cells[12].Value.ToString().Trim()).ToString());
                        // An exception on a later grid line leaves the rows already inserted in
                        // the table and skips Reset1.
                        cmdRow.ExecuteNonQuery();
                    }

                    // The form is cleared only after the record and all area rows have been
                    // written. Cancelling skips it, and so do failures.
                    Reset1();
                }
                else
                {
                    // Answering No keeps everything entered and moves focus to TNameShakhash.
                    TNameShakhash.Focus();
                }
            }
        }

        /// <summary>
        /// Validates the fifth tab and saves it as a Noe 5 record. The checks come in the same
        /// order as in Save4, using TId5, TNameShakhash5, TDate5, MohatPay5 and TMabAvarez5. No
        /// area rows are written, and the insert or update runs inside one try block.
        /// </summary>
        public void Save5()
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            // This is the same reserved-Id lookup as in Save4, but it is judged against TId5.
            dt = (ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='999999999' and code_dy='" + ClsFunction.code_dy + "' "));

            if (dt.Rows.Count > 0 & string.IsNullOrEmpty(TId5.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }
            else if ((string.IsNullOrEmpty(TNameShakhash5.Text.Trim())) | (string.IsNullOrEmpty(TAvarez.Text.Trim()))
                  | (string.IsNullOrEmpty(TDate5.Text.Trim())))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (!ClsFunction.IsDate(MohatPay5.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                // Only the MohatPay5 failure moves the cursor. A bad TDate5 shows the same text
                // and leaves focus where it was.
                MohatPay5.Focus();
            }

            else if (!ClsFunction.IsDate(TDate5.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                return;
            }

            else if (TMabAvarez5.Text.Trim() == "")
            {
                // Any non-empty TMabAvarez5 passes this check and is converted with
                // ClsFunction.Val when it is bound.
                FarsiMessageBox.MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {

                DialogResult dr4 = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo,
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dr4 == DialogResult.Yes)
                {
                    // One command serves both paths. Each branch sets its own SQL text and key
                    // parameters, and the shared parameters are added afterwards. Because
                    // SqlClient matches parameters by name, the order they are added in does not
                    // need to follow the SQL text.
                    SqlCommand cmd = new SqlCommand();
                    cmd.Connection = Fensaro.set_data.con;
                    if (TId5.Enabled == true)
                    {
                        // Noe 5 and Avarez from TAvarez.Tag are bound only here, because the
                        // update text sets neither column. An update therefore leaves the stored
                        // Avarez as it was.
                        cmd.CommandText = " insert into Table_AR_MohasebeFardiParvane (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash, \r\n            TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT,Shart_T )  values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash, \r\n             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";
                        cmd.Parameters.AddWithValue("Noe", 5);
                        cmd.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                        cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                        // The new Id from MaxId goes straight into the parameter and is not kept,
                        // since no child rows need it.
                        cmd.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId5.Text.Trim(), ""));
                    }
                    if (TId5.Enabled == false)
                    {
                        // The update matches Noe=5, the TId5 text and code_dy. If no row matches,
                        // no error is raised and the form is still reset.
                        cmd.CommandText = "update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash, \r\n            TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT,Shart_T=@Shart_T   where Noe=5 and Id = @Id and  code_dy=@code_dy   ";
                        cmd.Parameters.AddWithValue("Id", TId5.Text.Trim());
                        cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                    }

                    cmd.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar5);
                    cmd.Parameters.AddWithValue("IdShaksh", IdShaksh5);
                    cmd.Parameters.AddWithValue("IdZamin", TShSabti5.Tag.ToString());
                    cmd.Parameters.AddWithValue("TShSabti", TShSabti5.Text);
                    cmd.Parameters.AddWithValue("TNameShakhash2", TNameShakhash5.Text);
                    // Columns this tab has no control for are written as 0. These are Co1_2,
                    // TArzeMabar, CoZavabet, the Hamkaf, Aval and Dovom areas, TAvarezFazayeSabz,
                    // TAvarezAtash, TZaribGT and TMabGT. On an update these zeros replace whatever
                    // the row held.
                    cmd.Parameters.AddWithValue("Co1_2", 0);
                    cmd.Parameters.AddWithValue("TDate2", TDate5.Text);

                    cmd.Parameters.AddWithValue("MohatPay", MohatPay5.Text);
                    // TMasahatK takes its value from TZirBana on this tab.
                    cmd.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TZirBana.Text));
                    cmd.Parameters.AddWithValue("TArzeMabar", 0);
                    cmd.Parameters.AddWithValue("CoZavabet", 0);
                    cmd.Parameters.AddWithValue("ChSaken2", ChSaken5.Checked);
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
                    cmd.Parameters.AddWithValue("TSumAvarez", ClsFunction.Val(TSumAvarez5.Text));
                    cmd.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
                    cmd.Parameters.AddWithValue("TAvarezAtash", 0);
                    cmd.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(TAvarezKarshenasi5.Text));
                    cmd.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez5.Text));
                    cmd.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT5.Text));
                    cmd.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT5.Text));
                    cmd.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol5.Text));
                    cmd.Parameters.AddWithValue("TSharh2", TSharh5.Text);
                    cmd.Parameters.AddWithValue("TZaribGT", 0);
                    cmd.Parameters.AddWithValue("TMabGT", 0);
                    cmd.Parameters.AddWithValue("Shart_T", comboTakhfif5.SelectedIndex.ToString());
                    // The description log, the dgcount flag and the form reset run only if the
                    // statement succeeds. A failure shows its message and leaves the form as it
                    // is, so the user can try again.
                    try
                    {
                        cmd.ExecuteNonQuery();
                        // This block runs for updates as well, so unlike Save4 the description log
                        // is written and dgcount becomes 1 after either an insert or an update.
                        Sharh_Save_Delete();
                        Sharh_save_delete = "";
                        dgcount = 1;

                        Reset1();
                    }
                    catch (Exception ex)
                    {
                        // Only the exception message is shown. Nothing is retried, and the entered
                        // values stay on the form.
                        FarsiMessageBox.MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    }


                }
                else
                {
                    // Answering No keeps the fifth tab's values and moves focus to TNameShakhash,
                    // the same control Save4 uses.
                    TNameShakhash.Focus();
                }
            }
        }

        #endregion
    }
}
