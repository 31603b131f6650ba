/*
 * Save3 validates the form's type-1 controls (the names ending in 2 or 3), asks the user to
 * confirm, and then writes one record with Noe=1 to Table_AR_MohasebeFardiParvane. Whether that
 * write is an insert or an update depends on whether TId3 is enabled. After the record is written,
 * it replaces the record's NoeA '1' area rows in Table_AR_MohasebeFardiParvaneM with the contents
 * of dataGridView1 and resets the form. Every query is scoped to ClsFunction.code_dy and runs on
 * the shared connection Fensaro.set_data.con. The method also sets the form fields dgcount and
 * Sharh_save_delete, which other methods of the form read.
 */
namespace Bravara
{
    using FarsiMessageBox;
    using System;
    using System.Data;
    using System.Data.SqlClient;
    using System.Windows.Forms;

    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Saves a type-1 record. The chain of checks stops at the first failing rule and shows its
        /// message, so at most one error is reported per call and nothing is written until every
        /// check passes.
        /// </summary>
        public void Save3()
        {

            DataTable dataTable = new DataTable();
            // An existing record with Id '999999999' in the current code_dy means generated Ids
            // have reached nine digits. The check below uses this result to block new saves.
            dataTable = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='999999999' and code_dy='" + ClsFunction.code_dy + "' ");
            // Integer arithmetic inside this block throws on overflow instead of wrapping. The Val
            // comparisons are double arithmetic and are not affected.
            checked
            {
                // The short-circuit `&&` blocks a save only when the sentinel record exists and
                // the Id box is empty. A save with a typed Id still passes.
                if (dataTable.Rows.Count > 0 && string.IsNullOrEmpty(TId3.Text.Trim()))
                {
                    MsgBox.ShowMessage(MsgBoxStyle.OkOnly, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else if (string.IsNullOrEmpty(TNameShakhash3.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate3.Text.Trim()))
                {
                    MsgBox.ShowMessage(MsgBoxStyle.OkOnly, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else if (!ClsFunction.IsDate(MohatPay2.Text))
                {
                    MsgBox.ShowMessage(MsgBoxStyle.OkOnly, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    // Only this date check moves focus back to its box. The other date failures
                    // leave focus where it was.
                    MohatPay2.Focus();
                }
                else if (!ClsFunction.IsDate(TDateTAs.Text))
                {
                    MsgBox.ShowMessage(MsgBoxStyle.OkOnly, "لطفا تاریخ (از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else if (!ClsFunction.IsDate(TDateTTa.Text))
                {
                    MsgBox.ShowMessage(MsgBoxStyle.OkOnly, "لطفا تاریخ (تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else if (string.Compare(TDateTAs.Text, TDateTTa.Text) > 0)
                {
                    MsgBox.ShowMessage(MsgBoxStyle.OkOnly, "تاریخ (تا) کوچکتر از تاریخ (از)می باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else if (!ClsFunction.IsDate(TDate3.Text))
                {
                    MsgBox.ShowMessage(MsgBoxStyle.OkOnly, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else if (TSumAvarez2.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(MsgBoxStyle.OkOnly, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else if (ClsFunction.Val(TMabGT.Text) * 2.0 > ClsFunction.Val(TSumAvarez2.Text.Trim()))
                {
                    MsgBox.ShowMessage(MsgBoxStyle.OkOnly, "مبلغ تاخیر از نصف مبلغ عوارض بیشتر میباشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else
                {
                    DialogResult dialogResult = MsgBox.ShowMessage(MsgBoxStyle.OkOnly, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    // Any answer other than Yes writes nothing and sends focus back to the first
                    // form's name box.
                    if (dialogResult != DialogResult.Yes)
                    {
                        TNameShakhash.Focus();
                    }
                    else
                    {
                        double mablagh = ClsFunction.Val(TMabAvarez3.Text);
                        // `id` is the key that the area rows are written under. It stays the typed
                        // Id for an update and is replaced by MaxId's result for an insert, so the
                        // rows attach to the record just created.
                        string id = TId3.Text.Trim();
                        // TId3.Enabled chooses the mode. An enabled box means a new record, and a
                        // disabled box means a loaded record being edited.
                        if (TId3.Enabled)
                        {
                            // MaxId is given the table and the current TId3 text, and its result
                            // becomes the stored Id. It is kept in `id` so the insert and the
                            // area-row writes use the same value.
                            id = ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId3.Text.Trim(), "");

                            // Unlike Save4, this insert also stores IdAv, TMahT and the from/to
                            // dates TDateTAs and TDateTTa, all of which were validated above.
                            SqlCommand sqlCommand = new SqlCommand(" insert into Table_AR_MohasebeFardiParvane (code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2, Avarez  , IdAv,TMahT,TDateTAs,TDateTTa,TZaribGT,TMabGT,Noe,Shart_T )  values (@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2, @Avarez  , @IdAv,@TMahT,@TDateTAs,@TDateTTa,@TZaribGT,@TMabGT,@Noe,@Shart_T)", Fensaro.set_data.con);
                            _ = sqlCommand.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                            _ = sqlCommand.Parameters.AddWithValue("Id", id);
                            _ = sqlCommand.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar3);
                            _ = sqlCommand.Parameters.AddWithValue("IdShaksh", IdShaksh3);
                            // ToString is called on TShSabti1.Tag, so the Tag must already hold a
                            // value when saving. The same applies to TAvarez.Tag below.
                            _ = sqlCommand.Parameters.AddWithValue("IdZamin", TShSabti1.Tag.ToString());
                            _ = sqlCommand.Parameters.AddWithValue("TShSabti", TShSabti1.Text);
                            _ = sqlCommand.Parameters.AddWithValue("TNameShakhash2", TNameShakhash3.Text);
                            _ = sqlCommand.Parameters.AddWithValue("Co1_2", Co1_3.SelectedIndex);
                            _ = sqlCommand.Parameters.AddWithValue("TDate2", TDate3.Text);
                            _ = sqlCommand.Parameters.AddWithValue("MohatPay", MohatPay2.Text);
                            _ = sqlCommand.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TMasahatK2.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TArzeMabar", ClsFunction.Val(TArzeMabar2.Text));
                            _ = sqlCommand.Parameters.AddWithValue("CoZavabet", CoZavabet2.SelectedIndex);
                            _ = sqlCommand.Parameters.AddWithValue("ChSaken2", ChSaken3.Checked);
                            // Type 1 does not use the co-owner or first and second floor columns.
                            // They are written as 0 so the shared table gets a value for every
                            // column.
                            _ = sqlCommand.Parameters.AddWithValue("TMsahatHamkaf", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezHamkaf", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TMsahatAval", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezAval", 0);
                            _ = sqlCommand.Parameters.AddWithValue("CoPishamadgiAval", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TMsahatPAval", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezPAval", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TMsahatDovom", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezDovom", 0);
                            _ = sqlCommand.Parameters.AddWithValue("CoPishamadgiDovom", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TMsahatPDovom", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezPDovom", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TSumAvarez", ClsFunction.Val(TSumAvarez2.Text));
                            // The green-space and fire fee columns are also 0 for this kind,
                            // whereas Save4 stores them from its own boxes.
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezAtash", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(TAvarezKarshenasi2.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez3.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT3.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT3.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol3.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TSharh2", TSharh3.Text);
                            _ = sqlCommand.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                            _ = sqlCommand.Parameters.AddWithValue("IdAv", ClsFunction.Val(IdAv.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TMahT", ClsFunction.Val(TMahT.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TDateTAs", TDateTAs.Text);
                            _ = sqlCommand.Parameters.AddWithValue("TDateTTa", TDateTTa.Text);
                            _ = sqlCommand.Parameters.AddWithValue("TZaribGT", ClsFunction.Val(TZaribGT.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TMabGT", ClsFunction.Val(TMabGT.Text));
                            // Noe 1 marks this record kind. The update below filters on Noe=1, so
                            // the value written here must match that filter.
                            _ = sqlCommand.Parameters.AddWithValue("Noe", 1);
                            // Shart_T stores the discount selection as index text, so "0" for the
                            // first item and "-1" when nothing is selected.
                            _ = sqlCommand.Parameters.AddWithValue("Shart_T", comboTakhfif3.SelectedIndex.ToString());
                            // This insert is not inside a try block, so an exception here leaves
                            // Save3 before the log call, the area rows and the reset.
                            _ = sqlCommand.ExecuteNonQuery();
                            // The description log is written and cleared only after the insert
                            // returns. dgcount 1 marks that a new record was added.
                            Sharh_Save_Delete();
                            Sharh_save_delete = "";
                            dgcount = 1;
                        }

                        // This is a separate test rather than an else branch. Enabled does not
                        // change in between, so exactly one of the two branches runs.
                        if (!TId3.Enabled)
                        {
                            // The update filters on Noe=1 as well as Id and code_dy, so a record
                            // of another kind that shares the Id is left untouched. Noe and Id
                            // themselves are not changed.
                            SqlCommand sqlCommand = new SqlCommand(" update Table_AR_MohasebeFardiParvane set   IdAv=@IdAv,TMahT=@TMahT,TDateTAs=@TDateTAs,TDateTTa=@TDateTTa,TZaribGT=@TZaribGT,TMabGT=@TMabGT,  CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2, Avarez=@Avarez,Shart_T=@Shart_T  where Noe=1 and  Id = @Id and  code_dy=@code_dy  ", Fensaro.set_data.con);
                            _ = sqlCommand.Parameters.AddWithValue("IdAv", ClsFunction.Val(IdAv.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TMahT", ClsFunction.Val(TMahT.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TDateTAs", TDateTAs.Text);
                            _ = sqlCommand.Parameters.AddWithValue("TDateTTa", TDateTTa.Text);
                            _ = sqlCommand.Parameters.AddWithValue("TZaribGT", ClsFunction.Val(TZaribGT.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TMabGT", ClsFunction.Val(TMabGT.Text));
                            _ = sqlCommand.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar3);
                            _ = sqlCommand.Parameters.AddWithValue("IdShaksh", IdShaksh3);
                            _ = sqlCommand.Parameters.AddWithValue("IdZamin", TShSabti1.Tag.ToString());
                            _ = sqlCommand.Parameters.AddWithValue("TShSabti", TShSabti1.Text);
                            _ = sqlCommand.Parameters.AddWithValue("TNameShakhash2", TNameShakhash3.Text);
                            _ = sqlCommand.Parameters.AddWithValue("Co1_2", Co1_3.SelectedIndex);
                            _ = sqlCommand.Parameters.AddWithValue("TDate2", TDate3.Text);
                            _ = sqlCommand.Parameters.AddWithValue("MohatPay", MohatPay2.Text);
                            _ = sqlCommand.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TMasahatK2.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TArzeMabar", ClsFunction.Val(TArzeMabar2.Text));
                            _ = sqlCommand.Parameters.AddWithValue("CoZavabet", CoZavabet2.SelectedIndex);
                            _ = sqlCommand.Parameters.AddWithValue("ChSaken2", ChSaken3.Checked);
                            _ = sqlCommand.Parameters.AddWithValue("TMsahatHamkaf", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezHamkaf", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TMsahatAval", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezAval", 0);
                            _ = sqlCommand.Parameters.AddWithValue("CoPishamadgiAval", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TMsahatPAval", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezPAval", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TMsahatDovom", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezDovom", 0);
                            _ = sqlCommand.Parameters.AddWithValue("CoPishamadgiDovom", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TMsahatPDovom", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezPDovom", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TSumAvarez", ClsFunction.Val(TSumAvarez2.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezAtash", 0);
                            _ = sqlCommand.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(TAvarezKarshenasi2.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez3.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT3.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT3.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol3.Text));
                            _ = sqlCommand.Parameters.AddWithValue("TSharh2", TSharh3.Text);
                            _ = sqlCommand.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                            _ = sqlCommand.Parameters.AddWithValue("Shart_T", comboTakhfif3.SelectedIndex.ToString());
                            _ = sqlCommand.Parameters.AddWithValue("Id", TId3.Text.Trim());
                            _ = sqlCommand.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                            // A failed update shows the database message and returns. That skips
                            // the area-row replacement and the reset, so the user's input stays on
                            // the form.
                            try
                            {
                                _ = sqlCommand.ExecuteNonQuery();
                            }
                            catch (Exception ex)
                            {
                                MsgBox.ShowMessage(MsgBoxStyle.OkOnly, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                                return;
                            }

                            // dgcount 0 marks an edit, as opposed to the 1 set after an insert.
                            dgcount = 0;
                        }

                        // Single quotes are doubled because the Id is placed inside SQL string
                        // literals below. For example, 12'3 becomes 12''3, and a null Id becomes
                        // an empty string.
                        string safeId = (id ?? "").Replace("'", "''");
                        // All of this record's NoeA '1' rows are deleted before the grid is
                        // written back. The rows are therefore replaced as a whole, and a grid
                        // with fewer rows than before leaves no stale row numbers behind.
                        ClsFunction.FunQry(false, " delete  from  Table_AR_MohasebeFardiParvaneM  where  NoeA='1' and  Id = '" + safeId + "' and  code_dy='" + ClsFunction.code_dy + "'  ");
                        int num2 = 0;
                        while (true)
                        {
                            // The loop runs from index 0 to the last grid row. An empty grid
                            // breaks out at once, which leaves the record with no area rows.
                            if (num2 > dataGridView1.Rows.Count - 1)
                            {
                                break;
                            }

                            // Each row is written as literal SQL. R is the 1-based position in the
                            // grid. Cell 1 is sent as Unicode text with its quotes doubled, and
                            // the numeric cells pass through Val before being quoted. Cells 0 and
                            // 7 are not stored. Value.ToString is called on every cell read, so
                            // each of those cells must hold a value.
                            _ = ClsFunction.FunQry(false, " insert into  Table_AR_MohasebeFardiParvaneM ( NoeA,code_dy, Id, R, Noe, Masahat, PRBazSh, PRBsaSh, PRBazHa, PRBasHa, MabA, MPRBazSh, MPRBsaSh, MPRBazHa, MPRBasHa )  values ('1',  '" + ClsFunction.code_dy + "', '" + safeId + "', '" + (num2 + 1).ToString() + "', N'" + dataGridView1.Rows[num2].Cells[1].Value.ToString().Trim().Replace("'", "''") + "', '" + ClsFunction.Val(dataGridView1.Rows[num2].Cells[2].Value.ToString().Trim()) + "',  '" + ClsFunction.Val(dataGridView1.Rows[num2].Cells[3].Value.ToString().Trim()) + "',  '" + ClsFunction.Val(dataGridView1.Rows[num2].Cells[4].Value.ToString().Trim()) + "',  '" + ClsFunction.Val(dataGridView1.Rows[num2].Cells[5].Value.ToString().Trim()) + "',  '" + ClsFunction.Val(dataGridView1.Rows[num2].Cells[6].Value.ToString().Trim()) + "',  '" + ClsFunction.Val(dataGridView1.Rows[num2].Cells[8].Value.ToString().Trim()) + "',  '" + ClsFunction.Val(dataGridView1.Rows[num2].Cells[9].Value.ToString().Trim()) + "',  '" + ClsFunction.Val(dataGridView1.Rows[num2].Cells[10].Value.ToString().Trim()) + "',  '" + ClsFunction.Val(dataGridView1.Rows[num2].Cells[11].Value.ToString().Trim()) + "',  '" + ClsFunction.Val(dataGridView1.Rows[num2].Cells[12].Value.ToString().Trim()) + "') ");
                            num2++;
                        }

                        // The form is cleared only after the record and every area row have been
                        // written.
                        Reset1();
                    }
                }
            }
        }
    }
}
