/*
 * Two parallel routines each save one row of Table_AR_MohasebeFardiParvane from the form's
 * controls: Save18 writes Noe 18 and Save19 writes Noe 19. Each one first looks up a fixed Id
 * literal for the current code_dy, then checks required fields, the two date fields and the
 * computed amount, and then asks for a Yes/No confirmation. After that it builds one SqlCommand on
 * the shared set_data.con. The command inserts when the matching Id text box is enabled and
 * updates when it is disabled. Both routines fill the same column list, writing 0 into columns
 * their record type does not use. After a successful write they call Sharh_Save_Delete, clear
 * Sharh_save_delete, set dgcount to 1 and call Reset1, in that order.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using Fensaro;
using fensaro;



using CrystalDecisions.Windows.Forms;
using CrystalDecisions.Shared;
using CrystalDecisions.CrystalReports.Engine;


using DevComponents.DotNetBar;
using DevComponents.DotNetBar.Controls;

using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using Microsoft.Office.Interop.Word;


using System.Security.Cryptography;


namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Validates the Noe 18 entry and then inserts or updates its row. Each failed check shows
        /// a message and stops, and nothing is written until the user answers Yes.
        /// </summary>
        public void Save18()
        {

            DataTable R_ch_Id = new DataTable();
            // Guard on the fixed Id '181818181818181818'. If a row with that Id already exists for
            // this code_dy and TId18 is blank, the method stops. The lookup matters only through
            // its row count, and code_dy is concatenated into the query text.
            R_ch_Id = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='181818181818181818' and code_dy='" + ClsFunction.code_dy + "' ");
            if (R_ch_Id.Rows.Count > 0 && string.IsNullOrEmpty(TId18.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 18 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }

            // Every field here is tested after Trim, so text made only of spaces counts as
            // missing. TMasahatArse is the value later stored as TArzeMabar.
            if (TMasahatArse.Text.Trim() == "" || string.IsNullOrEmpty(TNameShakhash18.Text.Trim()) ||
                string.IsNullOrEmpty(TAvarez.Text.Trim()) || string.IsNullOrEmpty(TDate18.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            // code_dy needs at least two characters here, or Substring throws. Codes starting with
            // "04" also require Arzesh_Karshenasi, which is stored as TAvarezKarshenasi.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                if (Arzesh_Karshenasi.Text == "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
            }
            // The next three checks form an else-if chain with no return. The first failing check
            // shows its message, and the save code is skipped because it sits in the final else.
            // Example: a valid MohatPay18 with an invalid TDate18 shows the date message and
            // writes nothing.
            if (!ClsFunction.IsDate(MohatPay18.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                MohatPay18.Focus();
            }
            else if (!ClsFunction.IsDate(TDate18.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            
            else if (TMabAvarez18.Text.Trim() == "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                // For "04" codes, saving also requires a row in Table_P_zamayem matching code_dy,
                // the TAvarez text as FrmName and IdPI as CodeRadif. Single quotes in the two form
                // values are doubled before concatenation, and a null IdPI is matched as an empty
                // string.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    DataTable dt1 = new DataTable();
                    dt1 = ClsFunction.FunQry(false, "select id from Table_P_zamayem where code_dy='" + ClsFunction.code_dy.Trim() + "' and FrmName=N'" + TAvarez.Text.Trim().Replace("'", "''") + "' and CodeRadif='" + (IdPI ?? "").Replace("'", "''") + "'");
                    if (dt1.Rows.Count == 0)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "نامه ارزش گذاری زمین پیوست نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }
                    
                // This confirmation is reached only when every earlier check has passed. Answering
                // anything but Yes moves focus back to TNameShakhash18 and saves nothing.
                DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(
                0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);         
                if (result == DialogResult.Yes)
                {
                    // A non-empty IdPI disables TId18, which sends the code down the update branch
                    // with IdPI as the row Id. The test compares against "", so a null IdPI also
                    // disables the box.
                    if (IdPI != "")
                        TId18.Enabled = false;

                    double TMabAvarez18_num = 0;
                    TMabAvarez18_num = ClsFunction.Val(TMabAvarez18.Text);

                    // The command uses set_data.con as it is. This method neither opens nor closes
                    // it, and ExecuteNonQuery needs the connection already open.
                    SqlCommand Comm = new SqlCommand();
                    Comm.Connection = set_data.con;

                    // Exactly one of the insert and update branches runs, because TId18.Enabled
                    // does not change between the two tests. Only the insert sets Noe and Avarez;
                    // the update leaves them alone and filters on Noe=18.
                    if (TId18.Enabled)
                    {
                        Comm.CommandText = " insert into Table_AR_MohasebeFardiParvane " +
                  " (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval," +
                  "    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash," +
                  "             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT,Shart_T ) " +
                  " values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval," +
                  "    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash," +
                  "             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";

                        Comm.Parameters.AddWithValue("Noe", 18);
                        // TAvarez.Tag must be non-null on insert. This ToString runs outside the
                        // try block, so a null Tag throws out of Save18 without the error box.
                        Comm.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());

                        Comm.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                        // The Id stored on insert comes from ClsFunction.MaxId, given the table
                        // name and the typed Id, not from TId18 directly.
                        Comm.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId18.Text.Trim(), ""));

                    }
                    if (!TId18.Enabled)
                    {
                        // When IdPI is set, the typed TId18 value is ignored and IdPI picks the
                        // row to update.
                        string Id_up = "";
                        if (IdPI != "")
                            Id_up = IdPI;
                        else
                            Id_up = TId18.Text.Trim();

                        Comm.CommandText = "update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval," +
                   "    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash," +
                   "             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT,Shart_T=@Shart_T   where Noe=18 and Id = @Id and  code_dy=@code_dy   ";
                        // The ?? turns a null Id_up into "", so a null IdPI updates only rows
                        // whose Id is empty.
                        Comm.Parameters.AddWithValue("Id", Id_up ?? "");
                        Comm.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);

                    }

                    // These parameters serve both statements. SqlClient binds them by name, so
                    // adding them after CommandText, and in an order different from the column
                    // list, is correct.
                    Comm.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar18);
                    Comm.Parameters.AddWithValue("IdShaksh", IdShaksh18);
                    // IdZamin takes TShSabti18.Tag as a string, so that Tag must be set. Like
                    // TAvarez.Tag, it is read outside the try block, and this happens on both
                    // insert and update.
                    Comm.Parameters.AddWithValue("IdZamin", TShSabti18.Tag.ToString());
                    Comm.Parameters.AddWithValue("TShSabti", TShSabti18.Text);
                    Comm.Parameters.AddWithValue("TNameShakhash2", TNameShakhash18.Text);
                    // Co1_2 stores the combo's SelectedIndex as an int; with no selection it
                    // stores -1.
                    Comm.Parameters.AddWithValue("Co1_2", Co1_18.SelectedIndex);

                    Comm.Parameters.AddWithValue("TDate2", TDate18.Text);
                    Comm.Parameters.AddWithValue("MohatPay", MohatPay18.Text);
                    // From here to TAvarezAtash, every column except TArzeMabar and ChSaken2 is
                    // written as 0. An update therefore also resets these columns to 0 on an
                    // existing Noe 18 row.
                    Comm.Parameters.AddWithValue("TMasahatK", 0);
                    Comm.Parameters.AddWithValue("TArzeMabar", ClsFunction.Val(TMasahatArse.Text.Trim()));
                    Comm.Parameters.AddWithValue("CoZavabet", 0);
                    Comm.Parameters.AddWithValue("ChSaken2", ChSaken18.Checked);
                    Comm.Parameters.AddWithValue("TMsahatHamkaf", 0);
                    Comm.Parameters.AddWithValue("TAvarezHamkaf", 0);
                    Comm.Parameters.AddWithValue("TMsahatAval", 0);

                    Comm.Parameters.AddWithValue("TAvarezAval", 0);
                    Comm.Parameters.AddWithValue("CoPishamadgiAval", 0);
                    Comm.Parameters.AddWithValue("TMsahatPAval", 0);
                    Comm.Parameters.AddWithValue("TAvarezPAval", 0);
                    Comm.Parameters.AddWithValue("TMsahatDovom", 0);
                    Comm.Parameters.AddWithValue("TAvarezDovom", 0);
                    Comm.Parameters.AddWithValue("CoPishamadgiDovom", 0);
                    Comm.Parameters.AddWithValue("TMsahatPDovom", 0);
                    Comm.Parameters.AddWithValue("TAvarezPDovom", 0);
                    Comm.Parameters.AddWithValue("TSumAvarez", 0);
                    Comm.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
                    Comm.Parameters.AddWithValue("TAvarezAtash", 0);
                    Comm.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(Arzesh_Karshenasi.Text));

                    // The amounts are converted from text by ClsFunction.Val. TMabAvarez18 was
                    // checked above to be non-blank, but the other amount boxes were not.
                    Comm.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez18.Text));
                    Comm.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT18.Text));
                    Comm.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT18.Text));
                    Comm.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol18.Text));
                    Comm.Parameters.AddWithValue("TSharh2", TSharh18.Text);
                    Comm.Parameters.AddWithValue("TZaribGT", 0);
                    Comm.Parameters.AddWithValue("TMabGT", 0);
                    // Shart_T stores the combo index as text. For example, the third entry gives
                    // "2" and no selection gives "-1".
                    Comm.Parameters.AddWithValue("Shart_T", comboTakhfif18.SelectedIndex.ToString());                  

                    // Sharh_Save_Delete, clearing its text, and Reset1 run only after the command
                    // succeeds. If the command throws, its error is shown, nothing after it runs
                    // and the form keeps its entries.
                    try
                    {
                        // The affected-row count is ignored. An update whose where clause matches
                        // no row still counts as success, and the form is still reset.
                        Comm.ExecuteNonQuery();

                        Sharh_Save_Delete();
                        Sharh_save_delete = "";

                        dgcount = 1;
                        Reset1();
                    }
                    catch (Exception ex)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    }
                }
                else
                {
                    TNameShakhash18.Focus();
                }
            }
            
        }
        /// <summary>
        /// Same flow as Save18 for Noe 19. It has no "04"-code check, no Table_P_zamayem lookup and
        /// no IdPI handling.
        /// </summary>
        public void Save19()
        {

            DataTable R_ch_Id = new DataTable();
            // Guard on the fixed Id '191919191919191919'. If a row with that Id exists for this
            // code_dy and TId19 is blank, the method stops before any other check.
            R_ch_Id = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='191919191919191919' and code_dy='" + ClsFunction.code_dy + "' ");
            if (R_ch_Id.Rows.Count > 0 && string.IsNullOrEmpty(TId19.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 19 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            // TMetrMorabe takes the place of TMasahatArse and supplies the TArzeMabar column.
            if (TMetrMorabe.Text.Trim() == "" || string.IsNullOrEmpty(TNameShakhash19.Text.Trim()) ||
            string.IsNullOrEmpty(TAvarez.Text.Trim()) || string.IsNullOrEmpty(TDate19.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
              // As in Save18, these else-if checks stop the save without a return, because the
              // write happens only in the final else.
              if (!ClsFunction.IsDate(MohatPay19.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                MohatPay19.Focus();
            }
            else  if (!ClsFunction.IsDate(TDate19.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            
            else if (TMabAvarez19.Text.Trim() == "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                // Reached only after every check passes. A No answer moves focus to
                // TNameShakhash19.
                DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(
                0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (result == DialogResult.Yes)
                {
                    double TMabAvarez19_num = 0;
                    TMabAvarez19_num = ClsFunction.Val(TMabAvarez19.Text);

                    SqlCommand Comm = new SqlCommand();
                    Comm.Connection = set_data.con;

                    // Save19 never changes TId19.Enabled, so the choice between insert and update
                    // depends only on how the rest of the form left that control.
                    if (TId19.Enabled)
                    {
                        Comm.CommandText = " insert into Table_AR_MohasebeFardiParvane " +
                  " (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval," +
                  "    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash," +
                  "             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT ,Shart_T) " +
                  " values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval," +
                  "    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash," +
                  "             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";

                        // Noe and Avarez are set only on insert, as in Save18. TAvarez.Tag must
                        // therefore be non-null only on this path.
                        Comm.Parameters.AddWithValue("Noe", 19);

                        Comm.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                        Comm.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                        // As in Save18, the inserted Id comes from ClsFunction.MaxId with the
                        // typed TId19 value.
                        Comm.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId19.Text.Trim(), ""));


                    }
                    if (!TId19.Enabled)
                    {
                        // The update matches on Noe=19, the typed Id and code_dy, so it changes
                        // only a row of this record type.
                        Comm.CommandText = "update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, " +
                              "TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, " +
                              "TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval," +
                  "    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, " +
                  "CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash," +
                  "             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT,Shart_T=@Shart_T  where Noe=19 and " +
                  "Id = @Id and  code_dy=@code_dy   ";
                        // The update uses the trimmed TId19 text as the row Id.
                        Comm.Parameters.AddWithValue("Id", TId19.Text.Trim());
                        Comm.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);

                    }

                    Comm.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar19);
                    Comm.Parameters.AddWithValue("IdShaksh", IdShaksh19);
                    // IdZamin, TShSabti and TAvarezKarshenasi are fixed at 0 for this record type,
                    // so no TShSabti Tag or Arzesh_Karshenasi value is read.
                    Comm.Parameters.AddWithValue("IdZamin", 0);

                    Comm.Parameters.AddWithValue("TShSabti", 0);
                    Comm.Parameters.AddWithValue("TNameShakhash2", TNameShakhash19.Text);
                    Comm.Parameters.AddWithValue("Co1_2", Co1_19.SelectedIndex);

                    Comm.Parameters.AddWithValue("TDate2", TDate19.Text);
                    Comm.Parameters.AddWithValue("MohatPay", MohatPay19.Text);
                    Comm.Parameters.AddWithValue("TMasahatK", 0);
                    // The Trim is applied before ClsFunction.Val, matching the emptiness check on
                    // TMetrMorabe above.
                    Comm.Parameters.AddWithValue("TArzeMabar", ClsFunction.Val(TMetrMorabe.Text.Trim()));
                    Comm.Parameters.AddWithValue("CoZavabet", 0);
                    Comm.Parameters.AddWithValue("ChSaken2", ChSaken19.Checked);
                    Comm.Parameters.AddWithValue("TMsahatHamkaf", 0);
                    Comm.Parameters.AddWithValue("TAvarezHamkaf", 0);
                    Comm.Parameters.AddWithValue("TMsahatAval", 0);

                    Comm.Parameters.AddWithValue("TAvarezAval", 0);
                    Comm.Parameters.AddWithValue("CoPishamadgiAval", 0);
                    Comm.Parameters.AddWithValue("TMsahatPAval", 0);
                    Comm.Parameters.AddWithValue("TAvarezPAval", 0);
                    Comm.Parameters.AddWithValue("TMsahatDovom", 0);
                    Comm.Parameters.AddWithValue("TAvarezDovom", 0);
                    Comm.Parameters.AddWithValue("CoPishamadgiDovom", 0);
                    Comm.Parameters.AddWithValue("TMsahatPDovom", 0);
                    Comm.Parameters.AddWithValue("TAvarezPDovom", 0);
                    Comm.Parameters.AddWithValue("TSumAvarez", 0);
                    Comm.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
                    Comm.Parameters.AddWithValue("TAvarezAtash", 0);
                    // Unlike Save18, TAvarezKarshenasi is always 0 here, so an update overwrites
                    // any earlier value in that column with 0.
                    Comm.Parameters.AddWithValue("TAvarezKarshenasi", 0);

                    Comm.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez19.Text));
                    Comm.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT19.Text));
                    Comm.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT19.Text));
                    Comm.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol19.Text));
                    Comm.Parameters.AddWithValue("TSharh2", TSharh19.Text);
                    Comm.Parameters.AddWithValue("TZaribGT", 0);
                    Comm.Parameters.AddWithValue("TMabGT", 0);
                    // Shart_T stores comboTakhfif19's SelectedIndex as text, giving "-1" when
                    // nothing is selected.
                    Comm.Parameters.AddWithValue("Shart_T", comboTakhfif19.SelectedIndex.ToString());                  

                    try
                    {
                        // The steps run in the same order as in Save18. The clean-up and Reset1
                        // run only when ExecuteNonQuery does not throw, so a failed write leaves
                        // the entries in place for another try.
                        Comm.ExecuteNonQuery();

                        Sharh_Save_Delete();
                        Sharh_save_delete = "";

                        dgcount = 1;

                        Reset1();
                    }
                    catch (Exception ex)
                    {
                        // The exception message is the only feedback on failure. Nothing is rolled
                        // back here because only the single command ran.
                        FarsiMessageBox.MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    }
                }
                else
                {
                    // Returns focus to the required name field when the user declines the save.
                    TNameShakhash19.Focus();
                }
            }

          
        }
    }
}
