/*
 * Validates and saves the variant-20 entry of the form. Save20 runs a series of checks and asks
 * the user to confirm. It then either inserts a new Table_AR_MohasebeFardiParvane row or updates
 * the existing one, depending on whether TId20 is enabled. After that it rewrites the detail rows
 * tagged NoeA '20' in Table_AR_MohasebeFardiParvaneM from dataGridView5 and calls Reset1. Every
 * statement uses the shared connection Fensaro.set_data.con and is keyed by ClsFunction.code_dy
 * plus the record id; header and detail writes are separate commands with no transaction, so a
 * failure partway keeps the earlier writes.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {




        /// <summary>
        /// Set after each save; 1 means the last save inserted a new record.
        /// </summary>
        /// <summary>
        /// Household code and person id for this variant, filled from outside and written as they
        /// are into the record.
        /// </summary>



        public void Save20()
        {
            // Looks for a row with Id '999999999' under the current code_dy. If one exists and
            // TId20 is blank, the save is refused with an error before any other check runs.
            DataTable dt = new DataTable();
            SqlCommand cmdCheck = new SqlCommand("select Id from Table_AR_MohasebeFardiParvane where Id ='999999999' and code_dy=@code_dy ", Fensaro.set_data.con);
            cmdCheck.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
            new SqlDataAdapter(cmdCheck).Fill(dt);
            // & and | here are the non-short-circuit operators, so every operand is evaluated. The
            // outcome matches && and || because no operand has side effects.
            if (dt.Rows.Count > 0 & String.IsNullOrEmpty(TId20.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
                if (String.IsNullOrEmpty(TNameShakhash20.Text.Trim()) | String.IsNullOrEmpty(TAvarez.Text.Trim()) | String.IsNullOrEmpty(TDate20.Text.Trim()))
            {
                // Reached when TNameShakhash20, TAvarez or TDate20 is empty after trimming, so
                // whitespace-only input counts as missing.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                // The remaining checks return early instead of relying on else branches.
                // MohatPay20 is checked before TDate20, so a bad payment date is reported first
                // and gets focus, while a bad TDate20 does not move focus.
                if (!ClsFunction.IsDate(MohatPay20.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error);

                    MohatPay20.Focus();
                    return;
                }
                if (!ClsFunction.IsDate(TDate20.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return;
                }
                // Only emptiness is tested here; whatever text TMabAvarez20 holds is later passed
                // through ClsFunction.Val as is.
                if (TMabAvarez20.Text.Trim() == "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return;
                }
                // Any answer other than Yes returns focus to the name box and writes nothing.
                DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (!(result == System.Windows.Forms.DialogResult.Yes))
                {
                    TNameShakhash20.Focus(); return;
                }

                // id starts as the typed TId20 text and the insert path replaces it. Whatever id
                // holds after the branch also keys the detail-row delete and reinsert below.
                string id = TId20.Text.Trim();
               
                // TId20.Enabled picks the path: enabled inserts, disabled updates the record
                // shown. Nothing changes Enabled between this test and the next, so exactly one of
                // the two blocks runs.
                if (TId20.Enabled == true)
                {
                    // The stored id is whatever ClsFunction.MaxId returns for this table and the
                    // typed text, not the text itself.
                    id = ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId20.Text.Trim(), "");
                    SqlCommand cmd = new SqlCommand(@" insert into Table_AR_MohasebeFardiParvane (code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay,
                                           TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,
                                   TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash, 
                                            TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2, Avarez,Noe,Shart_T ) 

                                                                                            values (@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay,
                                           @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,
                                   @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash, 
                                            @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2, @Avarez, @Noe,@Shart_T)", Fensaro.set_data.con);

                    // Parameters are bound by name, so their order need not follow the column
                    // list, but every @name in the SQL needs a matching AddWithValue.
                    cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                    cmd.Parameters.AddWithValue("Id", id);
                    cmd.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar20);
                    cmd.Parameters.AddWithValue("IdShaksh", IdShaksh20);

                    // IdZamin comes from TShSabti20.Tag, so the Tag must be non-null when saving;
                    // ToString on null throws before the insert executes.
                    cmd.Parameters.AddWithValue("IdZamin", TShSabti20.Tag.ToString());
                    cmd.Parameters.AddWithValue("TShSabti", TShSabti20.Text);
                    cmd.Parameters.AddWithValue("TNameShakhash2", TNameShakhash20.Text);

                    // Combo boxes save SelectedIndex, not their text: picking the second Co1_20
                    // item saves 1, and no selection saves -1.
                    cmd.Parameters.AddWithValue("Co1_2", Co1_20.SelectedIndex);
                    cmd.Parameters.AddWithValue("TDate2", TDate20.Text);
                    cmd.Parameters.AddWithValue("MohatPay", MohatPay20.Text);

                    cmd.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TMasahatK20.Text));
                    cmd.Parameters.AddWithValue("TArzeMabar", ClsFunction.Val(TArzeMabar20.Text));
                    cmd.Parameters.AddWithValue("CoZavabet", CZavabet20.SelectedIndex);
                    cmd.Parameters.AddWithValue("ChSaken2", ChSaken20.Checked);


                    // All twelve Hamkaf, Aval and Dovom columns are written as 0 here, and the
                    // update below writes 0 to them as well.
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

                    // TSumAvarez20, TMabkol20, TDT20 and TMT20 are disabled in the designer, so
                    // the user cannot type into them; their text is passed through ClsFunction.Val
                    // before binding.
                    cmd.Parameters.AddWithValue("TSumAvarez", ClsFunction.Val(TSumAvarez20.Text));
                    cmd.Parameters.AddWithValue("TAvarezFazayeSabz", ClsFunction.Val(TAvarezFazayeSabz20.Text));
                    cmd.Parameters.AddWithValue("TAvarezAtash", ClsFunction.Val(TAvarezAtash20.Text));
                    cmd.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(TAvarezKarshenasi20.Text));

                    cmd.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez20.Text));
                    cmd.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT20.Text));
                    cmd.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT20.Text));
                    cmd.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol20.Text));
                    cmd.Parameters.AddWithValue("TSharh2", TSharh20.Text);
                    cmd.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                    // Noe is written as the constant 20 only on insert. The update statement has
                    // no Noe column, so an edited record keeps its stored value.
                    cmd.Parameters.AddWithValue("Noe", 20);
                    // Shart_T is comboTakhfif20's index as a string; for example, the third item
                    // gives "2".
                    cmd.Parameters.AddWithValue("Shart_T", comboTakhfif20.SelectedIndex.ToString());
                 

                    // ExecuteNonQuery needs Fensaro.set_data.con to be open already.
                    // SqlDataAdapter.Fill above opens and closes a closed connection by itself,
                    // but SqlCommand does not.
                    cmd.ExecuteNonQuery();
                    // Sharh_Save_Delete runs only on the insert path, and Sharh_save_delete is
                    // cleared only after that call returns.
                    Sharh_Save_Delete();
                    Sharh_save_delete = "";

                    dgcount = 1;


                }

                if (TId20.Enabled == false)
                {
                    // Matches on Id and code_dy and rewrites every inserted column except code_dy,
                    // Id and Noe.
                    SqlCommand cmd = new SqlCommand(@" update Table_AR_MohasebeFardiParvane set    CodeKhanevar=@CodeKhanevar, 
IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay,
                                           TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2,
                                           TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,
                                   TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval,
TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, 
TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, 
TAvarezAtash=@TAvarezAtash, 
                                            TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2,
TSharh2=@TSharh2, Avarez=@Avarez,Shart_T=@Shart_T  where Id = @Id and  code_dy=@code_dy  ", Fensaro.set_data.con);


                    cmd.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar20);
                    cmd.Parameters.AddWithValue("IdShaksh", IdShaksh20);
                    cmd.Parameters.AddWithValue("IdZamin", TShSabti20.Tag.ToString());
                    cmd.Parameters.AddWithValue("TShSabti", TShSabti20.Text);
                    cmd.Parameters.AddWithValue("TNameShakhash2", TNameShakhash20.Text);


                    cmd.Parameters.AddWithValue("Co1_2", Co1_20.SelectedIndex);
                    cmd.Parameters.AddWithValue("TDate2", TDate20.Text);
                    cmd.Parameters.AddWithValue("MohatPay", MohatPay20.Text);

                    cmd.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TMasahatK20.Text));
                    cmd.Parameters.AddWithValue("TArzeMabar", ClsFunction.Val(TArzeMabar20.Text));
                    cmd.Parameters.AddWithValue("CoZavabet", CZavabet20.SelectedIndex);

                    cmd.Parameters.AddWithValue("ChSaken2", ChSaken20.Checked);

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

                    cmd.Parameters.AddWithValue("TSumAvarez", ClsFunction.Val(TSumAvarez20.Text));
                    cmd.Parameters.AddWithValue("TAvarezFazayeSabz", ClsFunction.Val(TAvarezFazayeSabz20.Text));
                    cmd.Parameters.AddWithValue("TAvarezAtash", ClsFunction.Val(TAvarezAtash20.Text));
                    cmd.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(TAvarezKarshenasi20.Text));

                    cmd.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez20.Text));
                    cmd.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT20.Text));
                    cmd.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT20.Text));
                    cmd.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol20.Text));
                    cmd.Parameters.AddWithValue("TSharh2", TSharh20.Text);
                    cmd.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());

                    cmd.Parameters.AddWithValue("Shart_T", comboTakhfif20.SelectedIndex.ToString());
                    // Id and code_dy feed only the WHERE clause. If no row matches, the update
                    // changes nothing without error, yet the detail rows below are still
                    // rewritten.
                    cmd.Parameters.AddWithValue("Id", id);
                    cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);


                    cmd.ExecuteNonQuery();
                    dgcount = 0;
                }

                // Detail rows are replaced wholesale: all NoeA '20' rows for this id and code_dy
                // are deleted, then one row per grid row is inserted, so rows removed from the
                // grid vanish from the table.
                SqlCommand cmdDelete = new SqlCommand(" delete  from  Table_AR_MohasebeFardiParvaneM  where  NoeA='20' and  Id = @Id and  code_dy=@code_dy  ", Fensaro.set_data.con);
                cmdDelete.Parameters.AddWithValue("Id", id);
                cmdDelete.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                cmdDelete.ExecuteNonQuery();
                for (int i = 0; i <= dataGridView5.Rows.Count - 1; i++)
                {
                    SqlCommand cmdRow = new SqlCommand(" insert into  Table_AR_MohasebeFardiParvaneM ( NoeA,code_dy, Id, R, Noe, Masahat, MPRBazSh )  values ('20', @code_dy, @Id, @R, @Noe, @Masahat, @MPRBazSh) ", Fensaro.set_data.con);
                    cmdRow.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                    cmdRow.Parameters.AddWithValue("Id", id);
                    // R is the 1-based grid position as text; the first grid row (i = 0) is stored
                    // as "1".
                    cmdRow.Parameters.AddWithValue("R", (i + 1).ToString());
                    // Cells 1, 2 and 3 supply Noe, Masahat and MPRBazSh, and cell 0 is not read. A
                    // null cell Value throws on ToString, which stops the loop after the delete
                    // and leaves only the earlier rows reinserted.
                    cmdRow.Parameters.AddWithValue("Noe", dataGridView5.Rows[i].Cells[1].Value.ToString().Trim());
                    // Masahat and MPRBazSh go through ClsFunction.Val and are then turned back
                    // into strings before binding.
                    cmdRow.Parameters.AddWithValue("Masahat", ClsFunction.Val(dataGridView5.Rows[i].Cells[2].Value.ToString().Trim()).ToString());
                    cmdRow.Parameters.AddWithValue("MPRBazSh", ClsFunction.Val(dataGridView5.Rows[i].Cells[3].Value.ToString().Trim()).ToString());
                    cmdRow.ExecuteNonQuery();

                }
                // Reset1 runs only after a full save; every early return above skips it, so the
                // user's input stays on screen.
                Reset1();
            }
        }



    }
}
