/*
 * Save14 and Save15 each check the form fields for one fee type and then write a single row of
 * Table_AR_MohasebeFardiParvane, tagged with Noe 14 or 15. Both follow the same path: a lookup of
 * a fixed Id, required-field checks, two date checks, a check that the amount box is filled, a
 * Yes/No confirmation, and then an insert or an update chosen by whether that type's Id box is
 * enabled. They share the connection Fensaro.set_data.con, the current ClsFunction.code_dy and the
 * TAvarez box. After a successful write, both change the form fields Sharh_save_delete and dgcount
 * and call Reset1.
 */
using System;
using System.Data;
 using System.Data.SqlClient ;
using System.Windows.Forms;
using DevComponents.DotNetBar.Controls;
using FarsiMessageBox;
using Newtonsoft.Json;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {

        #region "فرم ثابت "

        /// <summary>
        /// Validates the type 14 inputs, asks for confirmation, then inserts or updates one row
        /// with Noe 14. Each validation branch ends the method after its message, so at most one
        /// message appears, and nothing is written until every check passes and the user answers
        /// Yes.
        /// </summary>
        public void Save14()
    {
        DataTable dt_id14;       dt_id14=new DataTable();
        // Looks for a row whose Id equals a fixed value within the current code_dy. The save is
        // refused only if such a row exists and TId14 is empty. When an Id has been typed, the
        // lookup result is ignored.
        dt_id14 = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='141414141414141414' and code_dy='" + ClsFunction.code_dy + "' ");
        if (dt_id14.Rows.Count > 0 && (string.IsNullOrEmpty(TId14.Text.Trim())))
        {
            // This branch has no return, but it is the first link of an else-if chain, so none of
            // the later branches run and the method ends after the message.
            FarsiMessageBox.MsgBox.ShowMessage(0,"کد بزرگتر از 14 رقم قابل ثبت نمی باشد","خطا","تائید","خیر","انصراف",MessageBoxButtons.OK, MessageBoxIcon.Error,MessageBoxDefaultButton.Button1,MessageBoxOptions.RightAlign);
        }
      else  if ( string.IsNullOrEmpty(TNameShakhash14.Text.Trim())| string.IsNullOrEmpty(TAvarez.Text.Trim())| string.IsNullOrEmpty(TDate14.Text.Trim()))
        {
            // The single | evaluates all three IsNullOrEmpty calls, and the result matches ||
            // because none of them has side effects. TAvarez is not type-specific, so an empty
            // TAvarez blocks Save15 as well.
            MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            return ;
        }
        else if (!(ClsFunction.IsDate(MohatPay14.Text)))
        {
            // MohatPay14 is checked before TDate14, and only this failure moves focus. A bad
            // TDate14 shows the same message but leaves focus where it was.
            MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            MohatPay14.Focus(); 
             return ;
        }
        else if (!(ClsFunction.IsDate(TDate14.Text)))
        {
            MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            
             return ;
        }
        else  if (TMabAvarez14.Text.Trim() =="")
        {
            // Only blank text is refused here. Any non-blank text, numeric or not, passes on to
            // ClsFunction.Val below.
            MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            return ;


        }
        else
        {
            System.Windows.Forms.DialogResult dlre;
            // Any answer other than Yes returns with focus on the name box and nothing written.
            // The command is built only after the user confirms.
            dlre = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if ( dlre != DialogResult.Yes)
            { TNameShakhash14.Focus(); return; }

            SqlCommand cmd = new SqlCommand();
            // The shared connection must already be open. ExecuteNonQuery on a closed connection
            // throws InvalidOperationException, and the catch below shows its message.
            cmd.Connection = Fensaro.set_data.con;

            // The two ifs test opposite values of the same bool, so exactly one of them sets
            // CommandText: enabled gives an insert, disabled gives an update.
            if (TId14.Enabled == true)
            {

                cmd.CommandText = " insert into Table_AR_MohasebeFardiParvane (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT ,Shart_T)  values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";
                // Noe and Avarez are only added for an insert, and Id is taken differently by each
                // statement. An update keeps the stored fee type and Id.
                cmd.Parameters.AddWithValue("Noe", 14);
                    // TAvarez.Tag must be set before saving. ToString on a null Tag throws
                    // NullReferenceException, and because this runs outside the try block, the
                    // exception leaves Save14 uncaught.
                    cmd.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                    cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                    // The insert takes its Id from ClsFunction.MaxId, called with the typed text,
                    // while the update below uses the typed text directly.
                    cmd.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId14.Text.Trim(),""));
            }
            if (TId14.Enabled == false)
            {    cmd.CommandText = "update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT ,Shart_T=@Shart_T  where Noe=14 and Id = @Id and  code_dy=@code_dy   ";
                 // The update matches on Noe 14, the typed Id and the current code_dy, so it never
                 // touches a row of another type or code_dy. If no row matches, ExecuteNonQuery
                 // affects zero rows without an exception, and the form is still reset.
                 cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                 cmd.Parameters.AddWithValue("Id", TId14.Text.Trim());

            }


            // The parameters from here on serve both statements. SqlCommand matches parameters by
            // name, so their order here does not matter, and the insert also uses the code_dy and
            // Id values added above.
            cmd.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar14);
            cmd.Parameters.AddWithValue("IdShaksh", IdShaksh14);
            // IdZamin gets the Tag of TShSabti14, which must be non-null just like TAvarez.Tag,
            // while TShSabti gets the visible text.
            cmd.Parameters.AddWithValue("IdZamin", TShSabti14.Tag.ToString());
            cmd.Parameters.AddWithValue("TShSabti", TShSabti14.Text);
            cmd.Parameters.AddWithValue("TNameShakhash2", TNameShakhash14.Text);
            cmd.Parameters.AddWithValue("Co1_2", 0);
            cmd.Parameters.AddWithValue("TDate2", TDate14.Text);
            cmd.Parameters.AddWithValue("MohatPay", MohatPay14.Text);
            // The table's columns are shared across fee types, so type 14 keeps its inputs in
            // columns named for other quantities: TTolh goes to TMasahatK, TArzh to TMsahatHamkaf,
            // TMabTon to TAvarezHamkaf, TZekhamath to TMsahatAval, and so on. Columns this type
            // does not use get 0. Changing a pairing here changes where that value is stored for
            // every new or updated type 14 row.
            cmd.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TTolh.Text));
            cmd.Parameters.AddWithValue("TArzeMabar",0);
            cmd.Parameters.AddWithValue("CoZavabet",0);
            // A bool passed to AddWithValue is sent as a SQL bit value.
            cmd.Parameters.AddWithValue("ChSaken2", ChSaken14.Checked);
            cmd.Parameters.AddWithValue("TMsahatHamkaf", ClsFunction.Val(TArzh.Text));
            cmd.Parameters.AddWithValue("TAvarezHamkaf", ClsFunction.Val(TMabTon.Text));
            cmd.Parameters.AddWithValue("TMsahatAval", ClsFunction.Val(TZekhamath.Text));
            cmd.Parameters.AddWithValue("TAvarezAval", ClsFunction.Val(THA.Text));
            cmd.Parameters.AddWithValue("CoPishamadgiAval", 0);
            cmd.Parameters.AddWithValue("TMsahatPAval", ClsFunction.Val(TMMokab.Text));
            cmd.Parameters.AddWithValue("TAvarezPAval", ClsFunction.Val(THB.Text));
            cmd.Parameters.AddWithValue("TMsahatDovom", ClsFunction.Val(TMTon.Text));
            cmd.Parameters.AddWithValue("TAvarezDovom", 0);
            cmd.Parameters.AddWithValue("CoPishamadgiDovom",0);
            cmd.Parameters.AddWithValue("TMsahatPDovom",0);
            cmd.Parameters.AddWithValue("TAvarezPDovom", 0);
            cmd.Parameters.AddWithValue("TSumAvarez", 0);
            cmd.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
            cmd.Parameters.AddWithValue("TAvarezAtash", 0);
            cmd.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(TAvarezKarshenasi14.Text));
            // For this type, TMabAvarez2 holds TMabAvarez14. Save15 puts a different box,
            // TMabkol15, in the same column, so what a column means depends on Noe.
            cmd.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez14.Text));
            
            cmd.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT14.Text));
            cmd.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT14.Text));
            cmd.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol14.Text));
            cmd.Parameters.AddWithValue("TSharh2", TSharh14.Text);
            cmd.Parameters.AddWithValue("TZaribGT", 0);
            cmd.Parameters.AddWithValue("TMabGT", 0);
            // Stores the combo's selected index as text. With nothing selected, SelectedIndex is
            // -1 and the string "-1" is saved.
            cmd.Parameters.AddWithValue("Shart_T", comboTakhfif14.SelectedIndex.ToString());

            try
            {
                // The steps after the command run only when it succeeds. If it throws, the catch
                // skips the reset and the entered values stay on the form. An error message is
                // shown in that case.
                cmd.ExecuteNonQuery();
                // Sharh_Save_Delete runs before Sharh_save_delete is cleared, so it still sees the
                // value held at save time. Clearing it afterwards keeps that value from carrying
                // into the next save.
                Sharh_Save_Delete();
                Sharh_save_delete = "";

                // dgcount is set back to 1 before Reset1 runs, so Reset1 already sees the new
                // value.
                dgcount = 1;
                Reset1();
            }
            catch (Exception ex)
            {
                // Each call builds a fresh SqlCommand, so Save14 can simply be run again after the
                // inputs are corrected.
                MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }
    }

    /// <summary>
    /// Follows the same flow as Save14 for fee type 15, using Noe 15, its own controls and a
    /// different column mapping. The checks, the confirmation and the insert-or-update choice match
    /// Save14 step for step.
    /// </summary>
    public void Save15()
    {
        DataTable dt_id15; dt_id15 = new DataTable();
        // The same fixed-Id lookup as in Save14, with a value for type 15, limited to the current
        // code_dy.
        dt_id15 = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='151515151515151515' and code_dy='" + ClsFunction.code_dy + "' ");

        if (dt_id15.Rows.Count > 0 && (string.IsNullOrEmpty(TId15.Text.Trim())))
        {

            // As in Save14, there is no return here, because the else-if chain already stops the
            // method.
            FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 15 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
        }
        else if (string.IsNullOrEmpty(TNameShakhash15.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate15.Text.Trim()))
        {

            MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            return;
        }
        else if (!(ClsFunction.IsDate(MohatPay15.Text)))
        {
            MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            // Only a bad MohatPay15 moves focus. A bad TDate15 below leaves focus unchanged.
            MohatPay15.Focus();
            return;
        }
        else if (!(ClsFunction.IsDate(TDate15.Text)))
        {
            MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            return;
        }
        else if (TMabAvarez15.Text.Trim() == "")
        {
            // TMabAvarez15 is the box this check requires to be non-blank, and its value is stored
            // in TAvarezAtash further down.
            MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
        }
        else
        {

            DialogResult dlre;
            dlre = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (dlre != DialogResult.Yes)
            {
                TNameShakhash15.Focus(); return;
            }

            SqlCommand cmd = new SqlCommand();
            cmd.Connection = Fensaro.set_data.con;

            // TId15.Enabled chooses between insert and update in the same way that TId14 does in
            // Save14.
            if( TId15.Enabled==true)
            {

                cmd.CommandText = " insert into Table_AR_MohasebeFardiParvane (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT,Shart_T )  values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";
                cmd.Parameters.AddWithValue("Noe", 15);
                    // TAvarez.Tag is read outside the try block here too, so a null Tag throws out
                    // of Save15.
                    cmd.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
                    cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                    cmd.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId15.Text.Trim(), ""));
            }
            if (TId15.Enabled == false)
            {            
            cmd.CommandText = "update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT,Shart_T=@Shart_T   where Noe=15 and Id = @Id and  code_dy=@code_dy   ";
            // The update matches only rows with Noe 15 for the typed Id and the current code_dy.
            // The Noe and Avarez values written at insert time are left unchanged.
            cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
            cmd.Parameters.AddWithValue("Id", TId15.Text.Trim());
            }


            cmd.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar15);
            cmd.Parameters.AddWithValue("IdShaksh", IdShaksh15);
            // Type 15 writes 0 to IdZamin and TShSabti, so unlike Save14 it reads no Tag for these
            // columns.
            cmd.Parameters.AddWithValue("IdZamin",0);
            cmd.Parameters.AddWithValue("TShSabti",0);
            cmd.Parameters.AddWithValue("TNameShakhash2", TNameShakhash15.Text);
            cmd.Parameters.AddWithValue("Co1_2", 0);
            cmd.Parameters.AddWithValue("TDate2", TDate15.Text);
            cmd.Parameters.AddWithValue("MohatPay", MohatPay15.Text);
            // Type 15 mapping: TNoeM goes to TMasahatK, TSaatKarkard to TMsahatHamkaf,
            // TMabAvarez15 to TAvarezAtash, TMabArzesh15 to TAvarezKarshenasi, TMabkol15 to
            // TMabAvarez2 and TMabkolN15 to TMabkol2. All other numeric columns get 0.
            cmd.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TNoeM.Text));
            cmd.Parameters.AddWithValue("TArzeMabar", 0);
            cmd.Parameters.AddWithValue("CoZavabet", 0);
            cmd.Parameters.AddWithValue("ChSaken2", ChSaken15.Checked);
            cmd.Parameters.AddWithValue("TMsahatHamkaf", ClsFunction.Val(TSaatKarkard.Text));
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
            // The amount goes into TAvarezAtash, not into TMabAvarez2 as in Save14. Code that
            // totals TMabAvarez2 therefore sees TMabkol15 for type 15 rows.
            cmd.Parameters.AddWithValue("TAvarezAtash", ClsFunction.Val(TMabAvarez15.Text));
            cmd.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(TMabArzesh15.Text));
            cmd.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabkol15.Text));
            cmd.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT15.Text));
            cmd.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT15.Text));
            cmd.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkolN15.Text));
            cmd.Parameters.AddWithValue("TSharh2", TSharh15.Text);
            cmd.Parameters.AddWithValue("TZaribGT", 0);
            cmd.Parameters.AddWithValue("TMabGT", 0);
                // When nothing is selected in comboTakhfif15, the text "-1" is saved.
                cmd.Parameters.AddWithValue("Shart_T", comboTakhfif15.SelectedIndex.ToString());


            try
            {
                // As in Save14, the reset runs only after the command succeeds. A failure leaves
                // the form as it was and shows an error message.
                cmd.ExecuteNonQuery();
                // Sharh_Save_Delete reads the field before it is cleared, and then dgcount and
                // Reset1 follow in the same order as in Save14.
                Sharh_Save_Delete();
                Sharh_save_delete = "";

                dgcount = 1;
                Reset1();
            }
            catch (Exception ex)
            {
                // Errors from the connection or from the statement end up here and leave the
                // entered values on the form.
                MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }



        }
    }
    #endregion




    }
}
