/*
 * Maintains a two-level list of blocks and their sub-blocks, scoped to ClsFunction.code_dy, in a
 * Windows Forms screen with two tabs. Tab 0 edits Table_AR_Blok rows through Dg and the
 * TId/TBolukName text boxes, and tab 1 edits Table_AR_ZirBlok rows through Dgsub and the
 * TIdsub/TNamesub boxes. Sub-block work is limited to the block stored in Codeboluk, which a
 * double-click in Dg sets. Clicking a grid row copies its Id into TId or TIdsub, and the
 * TextChanged handlers then load or clear the form. Edit sets a Flag column to '1' as a row lock,
 * and the matching save sets it back to '0'. Every view, insert, update and delete is written to
 * the activity log through ClsFunction.Amalkard.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace Bravara
{
    /// <summary>
    /// Toolbar buttons and F-keys act on whichever tab is selected, and TId.Enabled or
    /// TIdsub.Enabled being false marks an edit in progress. Closing the form only hides it, so one
    /// instance and its state are reused.
    /// </summary>
    public class Frm_AR_Blok : Form
    {
        /// <summary>
        /// Grid positioning mode used by dgshow and dgshowZirBoluk: 1 moves the cursor to the last
        /// row after a reload, and 0 sets the row to -3. Inserts and updates set it to 1, while
        /// deletes, New, F2, Shown and closing set it to 0.
        /// </summary>
        public int dgcount = 0;


        /// <summary>
        /// Only builds the designer controls; grids are filled later, when the Shown handler runs.
        /// </summary>
        public Frm_AR_Blok()
        {
            InitializeComponent();
        }

        #region New ,Save ,Edit ,Delete Function
        #region New_Function
         /// <summary>
         /// Runs each time the form is shown. It logs a view entry, then rebuilds both tabs so no
         /// text or selection survives from an earlier visit.
         /// </summary>
         private void form_AR_Blok_Shown(object sender, EventArgs e)
        {

            // The time string is built from unpadded parts. For example, 9:05:03 is logged as
            // "9:5:3". The date is converted to Shamsi from Classfrm.dRemoteDate.
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour + ":" + Classfrm.dRemoteDate.Minute + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", this.Text.Trim(), "", "");

            // Zero here means neither grid jumps to its last row on this reload.
            dgcount = 0;
            // The block tab is reset before the sub-block tab. ResetZirboluk runs while Codeboluk
            // is still at its current value, which is 0 until a block is double-clicked.
            Reset();
            ResetZirboluk();
        }

         /// <summary>
         /// Id of the block whose sub-blocks tab 1 shows. 0 means none is chosen: SaveZirboluk
         /// refuses to save, and the tab-change handler warns. Dg_DoubleClick sets it, and
         /// selecting tab 0 clears it.
         /// </summary>
         public int Codeboluk = 0;
        /// <summary>
        /// Returns the sub-block tab to "new entry" state: it clears the filter, empties TIdsub,
        /// reloads Dgsub and disables Delete/Edit until a row is picked.
        /// </summary>
        public void ResetZirboluk()
        {
            try
            {
                // The grid may have no root table before its first binding, so any failure here is
                // ignored.
                Dgsub.RootTable.FilterCondition = null;
            }
            catch { }
            // Writing a space and then an empty string makes TextChanged fire even when the box is
            // already empty. TIdsub_TextChanged then runs its lookup with an empty Id, finds
            // nothing, and clears and unlocks the sub-block fields.
            TIdsub.Text = " ";
            TIdsub.Text = "";
            TIdsub.Enabled = true;
            Dgsub.Enabled = true;            
            SaveButton.Enabled = true;
            // The reload uses the current Codeboluk, so the grid lists only that block's
            // sub-blocks.
            dgshowZirBoluk();
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            TNamesub.Focus();

            // Tab 0 is shown again here because EditZirBoluk hides it while a sub-block edit is
            // open.
            Tab1.Tabs[0].Visible = true;
        }

        /// <summary>
        /// Reloads Dgsub from the database and positions its cursor according to dgcount.
        /// </summary>
        public void dgshowZirBoluk()
        {
            DataTable dt = new DataTable();
            // Rows are ordered by Id, so with dgcount 1 the last row is the one with the highest
            // Id.
            dt = ClsFunction.FunQry(false, "select * from Table_AR_ZirBlok where code_dy='"+ClsFunction.code_dy+"' and CodeBoluk='"+Codeboluk+"'  order by Id");
            try
            {
                // The old binding is dropped before the new table is assigned. Any error from
                // unbinding is ignored.
                this.Dgsub.DataSource = null;
            }
            catch
            {
            }
            Dgsub.DataSource = dt;
            Dgsub.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True;
            // After a save, dgcount is 1, and the cursor goes to the last row. With zero rows
            // RowCount - 1 is -1, and any exception from that assignment is swallowed.
            if (dgcount == 1)
            {
                try
                {
                    Dgsub.Row = Dgsub.RowCount - 1;
                }
                catch
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    Dgsub.Row = -3;
                }
                catch
                {
                }
            }
            TNamesub.Focus();
            
        }

        #endregion

         /// <summary>
         /// Block-tab counterpart of ResetZirboluk. It also re-enables New and the tab strip, and
         /// it shows tab 1 again, which Edit hides.
         /// </summary>
         public void Reset()
         {
             try
             {
                 Dg.RootTable.FilterCondition = null;
             }
             catch
             {
             }
             // Same double assignment as in ResetZirboluk, so TId_TextChanged always runs and
             // clears and unlocks the block fields.
             TId.Text = " ";
             TId.Text = "";
             TId.Enabled = true;
             Dg.Enabled = true;            
             SaveButton.Enabled = true;
             dgshow();
             DeleteButton.Enabled = false;
             NewButton.Enabled = true;
             EditButton.Enabled = false;
             Tab1.Enabled = true;
             TBolukName.Focus();
             // Restores the sub-block tab that Edit hides while a block is being edited.
             Tab1.Tabs[1].Visible = true;
         }

         /// <summary>
         /// Reloads Dg with every block for the current code_dy, ordered by Id, and positions the
         /// cursor using dgcount as dgshowZirBoluk does.
         /// </summary>
         public void dgshow()
         {
             DataTable dt = new DataTable();
             dt = ClsFunction.FunQry(false, "select * from Table_AR_Blok where code_dy='" + ClsFunction.code_dy + "'  order by Id");
             try
             {
                 this.Dg.DataSource = null;
             }
             catch
             {
             }
             Dg.DataSource = dt;
             Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True;
             if (dgcount == 1)
             {
                 try
                 {
                     Dg.Row = Dg.RowCount - 1;
                 }
                 catch
                 {
                 }
             }
             if (dgcount == 0)
             {
                 try
                 {
                     Dg.Row = -3;
                 }
                 catch
                 {
                 }
             }
             TBolukName.Focus();
         }
        
        /// <summary>
        /// Validates the block fields, asks for confirmation, then inserts or updates depending on
        /// TId.Enabled. Each outcome is logged, and the tab is reset with dgcount 1.
        /// </summary>
        public void Save()
        {
            DataTable dt = new DataTable();
            // The save is refused only when Id 999999999 already exists and TId is empty. That
            // value is the largest that fits TId, whose MaxLength is 9, so no new code can follow
            // it.
            dt = ClsFunction.FunQry(false, "select Id from Table_AR_Blok where  Id ='999999999' and code_dy='" + ClsFunction.code_dy + "' ");
            if (dt.Rows.Count > 0 && string.IsNullOrEmpty(TId.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            // The name is the only required field. The user is sent back to it and nothing is
            // written.
            if (string.IsNullOrEmpty(TBolukName.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نام را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TBolukName.Focus();
                return;
            }
             DataTable dt2=new DataTable();
            // Looks for another block of this code_dy with the same name. The "Id <>" condition
            // excludes the record being edited, so saving it unchanged is not a conflict.
            dt = ClsFunction.FunQry(false, "select Id from Table_AR_Blok where  Name = N'" + ClsFunction.toPersianSQL(TBolukName.Text.Trim()) + "' and Id <>'" + TId.Text.Trim() + "' and code_dy='" + ClsFunction.code_dy + "'");
               
              if (dt.Rows.Count > 0 )
              {
                  // The message shows the Id of the first matching row, which is the first cell of
                  // the first result row.
                  FarsiMessageBox.MsgBox.ShowMessage(0, "نام فوق  قبلا با کد " + dt.Rows[0][0] + " ثبت شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                  TBolukName.Focus();
                  return;
              }
          
                DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dr == DialogResult.Yes)
                {
                    // Edit disables TId, so an enabled TId means a new record and a disabled one
                    // means an update of the loaded record.
                    if (TId.Enabled == true)
                    {
                        // The Id comes from ClsFunction.MaxId with TId's text. The bool from
                        // ChGheyrefaal is concatenated as its string form ("True"/"False"). Flag
                        // starts at '0', so the new row is unlocked.
                        ClsFunction.FunQry(false, " insert into Table_AR_Blok(Id,code_dy,Name,Sharh,Shomal,Jonub,Sharg,Gharb,GheyreFaal,Flag)values('" + ClsFunction.MaxId("Table_AR_Blok", TId.Text.Trim(), "") + "','" + ClsFunction.code_dy + "',N'" + ClsFunction.toPersianSQL(TBolukName.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TShomal.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TJonub.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TSharg.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TGharb.Text.Trim()) + "','" + ChGheyrefaal.Checked + "','0')  ");
                        if (ChGheyrefaal.Checked)
                        {
                            // When the block is inactive, every sub-block whose CodeBoluk equals
                            // TId's text is marked inactive as well.
                            ClsFunction.FunQry(false, "update Table_AR_ZirBlok set  GheyreFaal='1' where CodeBoluk = '" + TId.Text.Trim() + "'  and code_dy='" + ClsFunction.code_dy + "' ");
                        }
                        // Must run before Reset, because it reads the text boxes that Reset
                        // clears.
                        Sharh_Save_Delete();
                        // The logged code is MaxId's result, computed after the insert, minus one.
                        ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour + ":" + Classfrm.dRemoteDate.Minute + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), "کد:" + ( Convert.ToInt32(ClsFunction.MaxId("Table_AR_Blok", TId.Text.Trim(), "")) - 1) + "," + Sharh_save_delete, "");
                        // The log text is cleared so the next save or delete does not append to
                        // this one.
                        Sharh_save_delete = "";
                        dgcount = 1;                       
                        Reset();
                    }
                    else if (TId.Enabled == false)
                    {

                        // The update also writes Flag='0', which releases the lock that Edit
                        // placed on this row.
                        ClsFunction.FunQry(false, "update Table_AR_Blok set Name = N'" + ClsFunction.toPersianSQL(TBolukName.Text.Trim()) + "', Sharh = N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "',Shomal=N'" + ClsFunction.toPersianSQL(TShomal.Text.Trim()) + "',Jonub=N'" + ClsFunction.toPersianSQL(TJonub.Text.Trim()) + "',Sharg=N'" + ClsFunction.toPersianSQL(TSharg.Text.Trim()) + "',Gharb=N'" + ClsFunction.toPersianSQL(TGharb.Text.Trim()) + "',GheyreFaal='" + ChGheyrefaal.Checked + "',Flag='0' where Id = '" + TId.Text.Trim() + "'  and code_dy='" + ClsFunction.code_dy + "' ");
                        if (ChGheyrefaal.Checked)
                        {
                            ClsFunction.FunQry(false, "update Table_AR_ZirBlok set  GheyreFaal='1' where CodeBoluk = '" + TId.Text.Trim() + "'  and code_dy='" + ClsFunction.code_dy + "' ");
                        }
                        // Builds a change log by comparing each box with the values in dtr, which
                        // holds the row TId_TextChanged loaded before editing. Only changed fields
                        // are appended; for example, if only Shomal changed, str is its label, a
                        // colon, the new value and a comma.
                        try
                        {
                            string str = "";
                           
                                if (TBolukName.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Name"].ToString())
                                {
                                    str = str + "نام:" + TBolukName.Text.Trim() + ",";

                                }
                                if (TSharh.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Sharh"].ToString())
                                {
                                    str = str + "شرح:" + TSharh.Text.Trim()+",";
                                }
                                if (TShomal.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Shomal"].ToString())
                                {
                                    str = str + "شمال:" + TShomal.Text.Trim() + ",";
                                }
                                if (TJonub.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Jonub"].ToString())
                                {
                                    str = str + "جنوب:" + TJonub.Text.Trim() + ",";
                                }
                                if (TSharg.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Sharg"].ToString())
                                {
                                    str = str + "شرق:" + TSharg.Text.Trim() + ",";
                                }
                                if (TGharb.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Gharb"].ToString())
                                {
                                    str = str + "غرب:" + TGharb.Text.Trim() + ",";
                                }
                                if (ChGheyrefaal.Checked != Convert.ToBoolean(dtr.Rows[0]["GheyreFaal"].ToString()))
                                {
                                    str = str + "غیر فعال:" + ChGheyrefaal.Checked + ",";
                                }
                                // Nothing is logged when every field matches. Any exception while
                                // building the log is swallowed, and the update has already run.
                                if (str != "")
                                {
                                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour + ":" + Classfrm.dRemoteDate.Minute + ":" + Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", this.Text.Trim(), "", "کد:" + TId.Text + "," + str);
                                }
                                str = "";
                           
                        }
                        catch { }
                        dgcount = 1;                        
                        Reset();
                    }

                }
                else
                {
                    TBolukName.Focus();
                }
        }

        /// <summary>
        /// Takes a lock on the selected block and opens it for editing. A row with Flag '1' is
        /// treated as open in another session, and the edit is refused.
        /// </summary>
        public void Edit()
        {
            DataTable dt = ClsFunction.FunQry(false, "select * from Table_AR_Blok where  Id='" + TId.Text.Trim() + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy + "'");
            if (dt.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد  " + TId.Text.Trim() + " توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد " + TId.Text.Trim() + "اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dr == DialogResult.Yes)
                {
                    // Marks the row as locked. Only the update branch of Save clears the flag
                    // again.
                    ClsFunction.FunQry(false, "update Table_AR_Blok set Flag='1' where Id='" + TId.Text.Trim()  + "' and code_dy='" + ClsFunction.code_dy + "'");
                    // Disabling TId switches Save to its update branch and keeps the key fixed
                    // while editing.
                    TId.Enabled = false;
                    TBolukName.Enabled = true;
                    TSharh.Enabled = true;
                    ChGheyrefaal.Enabled = true;
                    TShomal.Enabled = true;
                    TJonub.Enabled = true;
                    TSharg.Enabled = true;
                    TGharb.Enabled = true;
                    NewButton.Enabled = false;
                    SaveButton.Enabled = true;
                    DeleteButton.Enabled = true;
                    EditButton.Enabled = false;
                    // The grid is disabled so a click cannot change TId and reload the form
                    // mid-edit. Hiding tab 1 keeps the user on this tab until Save or close.
                    Dg.Enabled = false;
                    Tab1.Tabs[1].Visible = false;
                    TBolukName.Focus();
                }
                else
                {
                    TBolukName.Focus();
                }
            }
        }

        /// <summary>
        /// Deletes the block in TId along with all of its sub-blocks, unless the code is used
        /// elsewhere.
        /// </summary>
        public void Delete()
        {
            DataTable dt = new DataTable();
            // The union finds any row in Table_ER_Zamin (CodeBoluk) or Table_AR_Am_Arse_Daftarche
            // (CodeBlok) that refers to this block. Any match blocks the delete.
            dt = ClsFunction.FunQry(false, "select Id from Table_ER_Zamin where code_dy='"+ClsFunction.code_dy+"' and CodeBoluk='" + TId.Text.Trim() + "' union select Id from Table_AR_Am_Arse_Daftarche where CodeBlok='" + TId.Text.Trim() + "' and code_dy='"+ClsFunction.code_dy+"'");
            if (dt.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + TId.Text.Trim() + " در فرم های دیگر استفاده شده است وقابل حذف نمیباشد  ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }
            else
            {
                DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد" + TId.Text.Trim() + "حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dr == DialogResult.Yes)
                {
                    ClsFunction.FunQry(false, "delete from Table_AR_Blok  where Id='" + TId.Text.Trim() + "' and code_dy='" + ClsFunction.code_dy + "'");
                    
                    // Sub-blocks are removed by CodeBoluk so no orphan rows stay under the deleted
                    // block.
                    ClsFunction.FunQry(false, "delete from Table_AR_ZirBlok  where CodeBoluk='" + TId.Text.Trim() + "' and code_dy='" + ClsFunction.code_dy + "'");
                    // The log text is taken from the form fields, which still show the deleted
                    // record at this point.
                    Sharh_Save_Delete();
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour + ":" + Classfrm.dRemoteDate.Minute + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), "کد:" + TId.Text.Trim() + "," + Sharh_save_delete, "");
                    Sharh_save_delete = "";
                    // Zero keeps the grid from jumping to the last row, since the deleted row was
                    // the selection.
                    dgcount = 0;                    
                    Reset();                   
                }
                else
                {
                    TBolukName.Focus();
                }
            }
        }
        #endregion

        #region Dg_Searche

        /// <summary>
        /// Copies the Id from the first cell of the current row into TId. That fires
        /// TId_TextChanged, which loads the record. The catch covers clicks where there is no
        /// current row.
        /// </summary>
        private void Dg_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                TId.Text = this.Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Same as the mouse handler, so arrow-key navigation also loads the highlighted row.
        /// </summary>
        private void Dg_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TId.Text = this.Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        #endregion

        #region TIdTextChange

        /// <summary>
        /// Result of the latest TId lookup. Save's update branch reads it as the "before" values
        /// for its change log.
        /// </summary>
        DataTable dtr = new DataTable();
        /// <summary>
        /// Runs on every change of TId, whether typed, set by a grid click or set by Reset. An
        /// existing Id fills the fields and locks them read-only with Edit enabled. An unknown or
        /// empty Id clears and unlocks the fields for a new entry.
        /// </summary>
        private void TId_TextChanged(object sender, EventArgs e)
        {
            dtr = ClsFunction.FunQry(false, "select * from Table_AR_Blok where  Id='" + TId.Text.Trim() + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (dtr.Rows.Count > 0)
            {
                TBolukName.Text = dtr.Rows[0]["Name"].ToString();
                TSharh.Text = dtr.Rows[0]["Sharh"].ToString();
                TShomal.Text = dtr.Rows[0]["Shomal"].ToString();
                TJonub.Text = dtr.Rows[0]["Jonub"].ToString();
                TSharg.Text = dtr.Rows[0]["Sharg"].ToString();
                TGharb.Text = dtr.Rows[0]["Gharb"].ToString();

                // The stored GheyreFaal text is parsed with Convert.ToBoolean, which accepts
                // "True" or "False" in any letter case.
                ChGheyrefaal.Checked = Convert.ToBoolean(dtr.Rows[0]["GheyreFaal"].ToString());

                TBolukName.Enabled = false;
                TSharh.Enabled = false;
                TShomal.Enabled = false;
                TJonub.Enabled = false;
                TSharg.Enabled = false;
                TGharb.Enabled = false;
                ChGheyrefaal.Enabled = false;
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
            }
            if (dtr.Rows.Count < 1)
            {

                TBolukName.Text = "";
                TSharh.Text = "";
                TShomal.Text = "";
                TJonub.Text = "";
                TSharg.Text = "";
                TGharb.Text = "";

                ChGheyrefaal.Checked = false;

                TBolukName.Enabled = true;
                TSharh.Enabled = true;
                TShomal.Enabled = true;
                TJonub.Enabled = true;
                TSharg.Enabled = true;
                TGharb.Enabled = true;
                ChGheyrefaal.Enabled = true;

                SaveButton.Enabled = true;
                EditButton.Enabled = false;
            }
        }
        #endregion

        #region Sharh_Save_Delete

        /// <summary>
        /// Log text shared by Save and Delete. Sharh_Save_Delete only appends to it, so callers
        /// clear it after logging.
        /// </summary>
        public string Sharh_save_delete = "";
        /// <summary>
        /// Appends one "label:value," pair for each non-empty block field, plus an inactive marker
        /// when the box is checked. For example, if only the name and Sharg are filled, two pairs
        /// are added, in that order.
        /// </summary>
        public void Sharh_Save_Delete()
        {
            if (TBolukName.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "نام:" + TBolukName.Text.Trim() + ",";
            if (TSharh.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "شرح:" + TSharh.Text.Trim() + ",";
            if (TShomal.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "شمال:" + TShomal.Text.Trim() + ",";
            if (TJonub.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "جنوب:" + TJonub.Text.Trim() + ",";
            if (TSharg.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "شرق:" + TSharg.Text.Trim() + ",";
            if (TGharb.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "غرب:" + TGharb.Text.Trim() + ",";
            if (ChGheyrefaal.Checked) Sharh_save_delete += "غیر فعال ,";
        }
        
        #endregion

        #region bottum_event

        /// <summary>
        /// Both Ifs are checked, but the tab index can only match one of them.
        /// </summary>
        private void SaveButton_Click(object sender, EventArgs e)
        {
            if (Tab1.SelectedTabIndex == 0)
                Save();
            if (Tab1.SelectedTabIndex == 1)
                SaveZirboluk();

        }
        
        /// <summary>
        /// Sub-block version of Save, restricted to the block in Codeboluk. Unlike Save, it has no
        /// name-uniqueness check.
        /// </summary>
        public void SaveZirboluk()
        {
            DataTable dt = new DataTable();
            // Same ceiling test as Save, limited to this block's sub-blocks.
            dt = ClsFunction.FunQry(false, "select Id from Table_AR_ZirBlok where  Id ='999999999' and code_dy='" + ClsFunction.code_dy + "' and CodeBoluk='"+Codeboluk.ToString()+"'");
            if (dt.Rows.Count > 0 && string.IsNullOrEmpty(TIdsub.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            // A sub-block cannot be saved until a block has been chosen by double-clicking it in
            // Dg.
            if (Codeboluk == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا بلوک را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            if (string.IsNullOrEmpty(TNamesub.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نام را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TNamesub.Focus();
                return;
            }

            DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (dr == DialogResult.Yes)
            {
                // EditZirBoluk disables TIdsub, so an enabled TIdsub means insert and a disabled
                // one means update.
                if (TIdsub.Enabled == true)
                {
                    // MaxId gets an extra CodeBoluk condition, so the new Id is taken relative to
                    // this block's sub-blocks. Codeboluk is also stored in the row.
                    ClsFunction.FunQry(false, " insert into Table_AR_ZirBlok(Id,code_dy,Name,Sharh,GheyreFaal,Flag,CodeBoluk)values('" + ClsFunction.MaxId("Table_AR_ZirBlok", TIdsub.Text.Trim(), " and CodeBoluk='"+Codeboluk.ToString()+"'") + "','" + ClsFunction.code_dy + "',N'" + ClsFunction.toPersianSQL(TNamesub.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TSharhsub.Text.Trim()) + "','" + Chgheyrefaalsub.Checked + "','0','" + Codeboluk + "')  ");                        
                        
                    Sharh_Save_Delete_zirboluk();
                        // The logged code is MaxId's result, without the CodeBoluk condition,
                        // minus one.
                        ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour + ":" + Classfrm.dRemoteDate.Minute + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), "کد:" + (Convert.ToInt32(ClsFunction.MaxId("Table_AR_ZirBlok", TIdsub.Text.Trim(), "")) - 1) + "," + Sharh_save_delete_zirboluk, "");
                        Sharh_save_delete_zirboluk = "";
                        dgcount = 1;
                        ResetZirboluk();
                }
                else if (TIdsub.Enabled == false)
                {
                    // The update also clears Flag, releasing the lock taken by EditZirBoluk. The
                    // match includes CodeBoluk, because Ids are only unique within a block.
                    ClsFunction.FunQry(false, "update Table_AR_ZirBlok set Name=N'" + ClsFunction.toPersianSQL(TNamesub.Text.Trim()) + "',Sharh=N'" + ClsFunction.toPersianSQL(TSharhsub.Text.Trim()) + "',GheyreFaal='" + Chgheyrefaalsub.Checked + "',Flag='0' where Id = '" + TIdsub.Text.Trim() + "'  and code_dy='" + ClsFunction.code_dy + "' and  CodeBoluk='"+Codeboluk+"'");
                    try
                    {
                        string str = "";                        
                                // Fields are compared with dtrsub's first row, which
                                // TIdsub_TextChanged loaded before editing, and only the
                                // differences are logged.
                                if (TNamesub.Text.Trim() != dtrsub.Rows[0]["Name"].ToString())
                                {
                                    str = str + "نام:" + TNamesub.Text.Trim() + ",";
                                }
                                if (TSharhsub.Text.Trim() != dtrsub.Rows[0]["Sharh"].ToString())
                                {
                                    str = str + "شرح:" + TSharhsub.Text.Trim() + ",";
                                }
                                if (Chgheyrefaalsub.Checked != Convert.ToBoolean(dtrsub.Rows[0]["GheyreFaal"].ToString()))
                                {
                                    str = str + "غیر فعال:" + Chgheyrefaalsub.Checked + ",";
                                }
                                if (str != "")
                                {
                                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour + ":" + Classfrm.dRemoteDate.Minute + ":" + Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", this.Text.Trim(), "", "کد:" + TIdsub.Text + "," + str);
                                }
                                str = "";
                            
                    }
                    catch { }
                    
                    dgcount = 1;                    

                    ResetZirboluk();
                }
                
            }
            else
            {
                TNamesub.Focus();
            }
        }

        /// <summary>
        /// Routes to the block or sub-block edit according to the selected tab.
        /// </summary>
        private void EditButton_Click(object sender, EventArgs e)
        {
            if (Tab1.SelectedTabIndex == 0)
                Edit();
            if (Tab1.SelectedTabIndex == 1)
                EditZirBoluk();
        }

        /// <summary>
        /// Routes to the block or sub-block delete according to the selected tab.
        /// </summary>
        private void DeleteButton_Click(object sender, EventArgs e)
        {
            if (Tab1.SelectedTabIndex == 0)
                Delete();
            if (Tab1.SelectedTabIndex == 1)
                DeleteZirBoluk();
        }

        /// <summary>
        /// dgcount is set to 0 before resetting, so the reload does not jump to the last row.
        /// </summary>
        private void NewButton_Click(object sender, EventArgs e)
        {
            dgcount = 0;
            if (Tab1.SelectedTabIndex == 0)
                Reset();
            if (Tab1.SelectedTabIndex == 1)
                ResetZirboluk();
        }

        

        #endregion

        #region keydown_function
        /// <summary>
        /// KeyPreview is true in InitializeComponent, so these keys reach the form before the
        /// focused control.
        /// </summary>
        private void form_AR_Blok_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape)
            {
                // Close raises FormClosing. When that handler accepts, it cancels the close and
                // hides the form, so Visible is false. The block below then removes the form's
                // page and entries, matched by title, from the main window.
                this.Close();
                try
                {
                    if (!this.Visible)
                    {
                        Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[this.Text.Trim()]);
                        Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == this.Text.Trim());
                    }
                }
                catch { }
            }
            if (e.KeyCode == Keys.F2)
            {
                // Each F-key checks the matching toolbar button's Enabled state, so shortcuts
                // follow the same rules as the buttons.
                if (NewButton.Enabled == true)
                {
                    dgcount = 0;
                    if (Tab1.SelectedTabIndex == 0)
                        Reset();
                    if (Tab1.SelectedTabIndex == 1)
                        ResetZirboluk();
                }

            }

            if (e.KeyCode == Keys.F8)
            {
                if (EditButton.Enabled == true)
                {
                    if (Tab1.SelectedTabIndex == 0)
                        Edit();
                    if (Tab1.SelectedTabIndex == 1)
                        EditZirBoluk();
                }

            }  
            if (e.KeyCode == Keys.F4)
            { 

                if (SaveButton.Enabled == true)
                {
                    if (Tab1.SelectedTabIndex == 0)
                        Save();
                    if(Tab1.SelectedTabIndex==1)
                        SaveZirboluk();
                }
            }
            if (e.KeyCode == Keys.F5)
            {
                if (DeleteButton.Enabled == true)
                {
                    if (Tab1.SelectedTabIndex == 0)
                        Delete();
                    if (Tab1.SelectedTabIndex == 1)
                        DeleteZirBoluk();
                }
            }
        }
        #endregion

        #region Form_Closing
        /// <summary>
        /// Length of the untrimmed block name, set when tab 1 is selected.
        /// </summary>
        public int lengh;
        /// <summary>
        /// Decides whether leaving is allowed. The form is never disposed here: an accepted close
        /// clears filters, resets the block tab, cancels the close and hides the form.
        /// </summary>
        private void form_AR_Blok_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (Tab1.SelectedTabIndex == 0)
            {
                // On the block tab in "new" state, leaving is confirmed when any text field holds
                // text. Answering No cancels the close.
                if (TId.Enabled == true && SaveButton.Enabled == true)
                {
                    if (TBolukName.Text.Trim() != "" || TSharh.Text.Trim() != "" || TSharg.Text.Trim() != "" || TGharb.Text.Trim() != "" || TShomal.Text.Trim() != "" || TJonub.Text.Trim() != "")
                    {
                        DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        if (dr != DialogResult.Yes)
                        {
                            e.Cancel = true;
                            return;
                        }
                    }
                }
            }
            // An open sub-block or block edit (key box disabled) always blocks leaving. This check
            // runs even after the user confirmed leaving above.
            if (TIdsub.Enabled == false)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + TIdsub.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true;
            }
            else if (TId.Enabled == false)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + TId.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true;
            }
            else
            {
                try
                {
                    // Clears every filter-row cell and the filter condition, so the grid is
                    // unfiltered next time the form is shown.
                    for (int i = 0; i < Dg.RootTable.Columns.Count; i++) Dg.FilterRow.Cells[i].Value = null;
                    Dg.RootTable.FilterCondition = null;
                }
                catch
                {
                }
                try
                {
                    for (int i = 0; i < Dgsub.RootTable.Columns.Count; i++) Dgsub.FilterRow.Cells[i].Value = null;
                    Dgsub.RootTable.FilterCondition = null;
                }
                catch { }
                // Another form held in Classfrm reloads its grid when it is visible, so it sees
                // changes made here.
                if (Classfrm.Sform_AR_Blok_F1.Visible)
                {
                    Classfrm.Sform_AR_Blok_F1.DgShow();
                }
                dgcount = 0;
                Reset();
                // The close is cancelled and the form hidden, so the same instance and Codeboluk
                // are kept for the next open.
                e.Cancel = true;
                this.Hide();
            }
        }
        #endregion

        #region Tabchange
        /// <summary>
        /// Tab 0 drops the chosen block and reloads the block list. Tab 1 titles the toolbar with
        /// the chosen block, or warns when none is chosen. Both tab-1 paths end in ResetZirboluk.
        /// </summary>
        private void Tab1_SelectedTabChanged(object sender, DevComponents.DotNetBar.TabStripTabChangedEventArgs e)
        {
            if (Tab1.SelectedTabIndex == 0)
            {
                // Going back to the block list forgets the block, so tab 1 needs a new
                // double-click.
                Codeboluk = 0;
                TitleLabel.Text = "";
                
                try
                {
                    this.Dgsub.DataSource = null;
                }
                catch
                {
                }
                Reset();
            }
            if (Tab1.SelectedTabIndex == 1 && Codeboluk != 0)
            {
                lengh = TBolukName.Text.Length;
                // Names over 50 characters are cut to their first 50. For example, a 70-character
                // name shows only 50 characters after the code. Math.Min keeps Substring within
                // range when trimming has shortened the text.
                if (lengh > 50)
                    TitleLabel.Text = "کدبلوک:" + TId.Text.Trim() + " - نام بلوک:" + TBolukName.Text.Trim().Substring(0, Math.Min(50, TBolukName.Text.Trim().Length));
                else
                {
                    TitleLabel.Text = "کدبلوک:" + TId.Text.Trim() + " - نام بلوک:" + TBolukName.Text.Trim();
                }
            }
            if (Tab1.SelectedTabIndex == 1 && Codeboluk == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا بلوک را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                ResetZirboluk();
                return;
            }
            else
                ResetZirboluk();
        }
        #endregion

        #region doubleclick in data grid
        /// <summary>
        /// Chooses the double-clicked block for the sub-block tab and switches to it. A missing row
        /// or a non-numeric first cell throws, and the catch leaves everything unchanged.
        /// </summary>
        private void Dg_DoubleClick(object sender, EventArgs e)
        {
            try
            {
                // Codeboluk is set before the tab switch, so Tab1_SelectedTabChanged, if it runs,
                // takes the titled branch rather than the warning.
                Codeboluk = Convert.ToInt32(this.Dg.CurrentRow.Cells[0].Value.ToString());
                Tab1.SelectedTabIndex = 1;
                ResetZirboluk();
            }
            catch { }
        }

        #endregion

        #region Tabsub

        /// <summary>
        /// Result of the latest TIdsub lookup. SaveZirboluk reads its first row as the "before"
        /// values for its change log.
        /// </summary>
        private DataTable dtrsub = new DataTable();
        /// <summary>
        /// Copies the clicked row's Id into TIdsub, which fires TIdsub_TextChanged and loads the
        /// sub-block.
        /// </summary>
        private void Dgsub_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                TIdsub.Text = this.Dgsub.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        private void Dgsub_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TIdsub.Text = this.Dgsub.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Looks up the sub-block by Id within Codeboluk. A hit fills the fields read-only and
        /// enables Edit. A miss clears and unlocks the fields for a new sub-block.
        /// </summary>
        private void TIdsub_TextChanged(object sender, EventArgs e)
        {
            dtrsub = ClsFunction.FunQry(false, "select * from Table_AR_ZirBlok where  Id='" + TIdsub.Text.Trim() + "' and CodeBoluk='"+Codeboluk+"' and code_dy='" + ClsFunction.code_dy + "'");
            if (dtrsub.Rows.Count > 0)
            {
                TNamesub.Text = dtrsub.Rows[0]["Name"].ToString();
                TSharhsub.Text = dtrsub.Rows[0]["Sharh"].ToString();
                Chgheyrefaalsub.Checked = Convert.ToBoolean(dtrsub.Rows[0]["GheyreFaal"].ToString());
                TNamesub.Enabled = false;
                TIdsub.Enabled = true;
                TSharhsub.Enabled = false;
                Chgheyrefaalsub.Enabled = false;
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
                NewButton.Enabled = true;
                
            }
            if (dtrsub.Rows.Count < 1)
            {
                TIdsub.Enabled = true;
                TNamesub.Text = "";
                TSharhsub.Text = "";
                Chgheyrefaalsub.Checked = false;
                TNamesub.Enabled = true;
                TSharhsub.Enabled = true;
                Chgheyrefaalsub.Enabled = true;
                SaveButton.Enabled = true;
                NewButton.Enabled = true;
                EditButton.Enabled = false;
                
            }
        }

        #endregion

        #region Event

        #region Save_Edit_Delete

        /// <summary>
        /// Log text for sub-block inserts and deletes. It is appended to, and callers clear it
        /// after logging.
        /// </summary>
        public string Sharh_save_delete_zirboluk = "";
        /// <summary>
        /// Adds "label:value," for the name and Sharh when they are non-empty, plus an inactive
        /// marker when the box is checked.
        /// </summary>
        public void Sharh_Save_Delete_zirboluk()
        {
            if (TNamesub.Text.Trim() != "") Sharh_save_delete_zirboluk = Sharh_save_delete_zirboluk + "نام:" + TNamesub.Text.Trim() + ",";
            if (TSharhsub.Text.Trim() != "") Sharh_save_delete_zirboluk = Sharh_save_delete_zirboluk + "شرح:" + TSharhsub.Text.Trim() + ",";
            if (Chgheyrefaalsub.Checked) Sharh_save_delete_zirboluk += "غیر فعال ,";
        }


         /// <summary>
         /// Deletes one sub-block of the chosen block unless the pair (Codeboluk, TIdsub) is
         /// referenced in Table_ER_Zamin or Table_AR_Am_Arse_Daftarche.
         /// </summary>
         public void DeleteZirBoluk()
        {
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "select Id from Table_ER_Zamin where code_dy='"+ClsFunction.code_dy+"' and CodeBoluk='"+Codeboluk+"' and CodeZirBoluk='" + TIdsub.Text.Trim() + "' union select Id from Table_AR_Am_Arse_Daftarche where code_dy='"+ClsFunction.code_dy+"' and CodeBlok='"+Codeboluk+"' and CodeZirBlok='" + TIdsub.Text.Trim() + "'");
            if (dt.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + TIdsub.Text.Trim() + " در فرم های دیگر استفاده شده است و قابل حذف نمی باشد ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }
            else
            {
                DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد" + TIdsub.Text.Trim() + "حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dr == DialogResult.Yes)
                {
                    // The delete matches Id, CodeBoluk and code_dy together, so a sub-block with
                    // the same Id under another block is untouched.
                    ClsFunction.FunQry(false, "delete from Table_AR_ZirBlok  where Id='" + TIdsub.Text.Trim() + "' and CodeBoluk='"+Codeboluk+"' and code_dy='" + ClsFunction.code_dy + "'");
                    Sharh_Save_Delete_zirboluk();
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour + ":" + Classfrm.dRemoteDate.Minute + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), "کد:" + TIdsub.Text.Trim() + "," + Sharh_save_delete_zirboluk, "");
                    Sharh_save_delete_zirboluk = "";
                    dgcount = 0;                    
                    ResetZirboluk();      
                }
                else
                {
                    TBolukName.Focus();
                }
            }
        }

        /// <summary>
        /// Locks and opens the selected sub-block for editing. A row already flagged '1' is treated
        /// as open elsewhere, and the edit is refused.
        /// </summary>
        public void EditZirBoluk()
        {
            DataTable dt = ClsFunction.FunQry(false, "select * from Table_AR_ZirBlok where  Id='" + TIdsub.Text.Trim() + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy + "' and CodeBoluk='"+Codeboluk+"'");
            if (dt.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد  " + TIdsub.Text.Trim() + " توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد " + TIdsub.Text.Trim() + "اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dr == DialogResult.Yes)
                {
                    // Sets the lock flag. It is cleared only by the update branch of SaveZirboluk.
                    ClsFunction.FunQry(false, "update Table_AR_ZirBlok set Flag='1' where Id='" + TIdsub.Text.Trim() + "' and CodeBoluk='" + Codeboluk + "' and code_dy='" + ClsFunction.code_dy + "'");
                    TIdsub.Enabled = false;
                    TNamesub.Enabled = true;
                    TSharhsub.Enabled = true;
                    Chgheyrefaalsub.Enabled = true;
                    NewButton.Enabled = false;
                    SaveButton.Enabled = true;
                    DeleteButton.Enabled = true;
                    EditButton.Enabled = false;
                    // Hiding tab 0 and disabling Dgsub keeps the user on this sub-block until it
                    // is saved, and FormClosing refuses to close meanwhile.
                    Tab1.Tabs[0].Visible = false;
                    Dgsub.Enabled = false;
                    TNamesub.Focus();
                }
                else
                {
                    TNamesub.Focus();
                }
            }
            
        }
        
        #endregion


        #region Enter_Event

        /// <summary>
        /// Enter or Down in the last block field moves focus to the toolbar, which holds Save.
        /// </summary>
        private void TSharh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Down)
                this.ActiveControl = BindingNavigator1;
        }

        private void TSharhsub_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Down)
                this.ActiveControl = BindingNavigator1;
        }
        #endregion


        /// <summary>
        /// Writes the grid on the selected tab to the .xlsx file the user picks. It then opens the
        /// file only when the settings table has ShowExcel='1'.
        /// </summary>
        private void ExportExcelButton_Click(object sender, EventArgs e)
        {
            string filePath = string.Empty;
            SaveFileDialog save1 = new SaveFileDialog();
            save1.Filter = "Excel files |*.xlsx";
            save1.FilterIndex = 2;
            save1.RestoreDirectory = true;
            save1.FileName = this.Text;
            if (save1.ShowDialog() == DialogResult.OK)
            {
                filePath = save1.FileName;
                try
                {
                    string filename = filePath;
                    if (Tab1.SelectedTabIndex == 0)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), filename);
                    if (Tab1.SelectedTabIndex == 1)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dgsub, ""), filename);
                }
                catch (Exception)
                {
                    // If the export fails, the method returns without a message, and the opening
                    // step is skipped.
                    return;
                }

                try
                {
                    DataTable dt = new DataTable();
                    dt = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (dt.Rows.Count > 0)
                    {
                        // Opens the file with whatever program the system associates with .xlsx.
                        // Failures are ignored.
                        System.Diagnostics.Process.Start(filePath);
                    }
                }
                catch { }
            }
        }
       

        #endregion

        /// <summary>
        /// Focus goes to the block name whenever visibility changes, including when the form is
        /// hidden.
        /// </summary>
        private void Frm_AR_Blok_VisibleChanged(object sender, EventArgs e)
        {
            TBolukName.Focus();
        }

        /// <summary>
        /// Designer container; Dispose releases it together with the components it holds.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer-generated layout. It also wires the event handlers used above: Shown,
        /// FormClosing, KeyDown and VisibleChanged on the form; TextChanged on TId and TIdsub;
        /// mouse, key and double-click events on the grids; and the toolbar clicks.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Blok));
            Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout Dgsub_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.SaveButton = new System.Windows.Forms.ToolStripButton();
            this.EditButton = new System.Windows.Forms.ToolStripButton();
            this.DeleteButton = new System.Windows.Forms.ToolStripButton();
            this.NewButton = new System.Windows.Forms.ToolStripButton();
            this.PrintToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.ExportExcelButton = new System.Windows.Forms.ToolStripButton();
            this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.TitleLabel = new System.Windows.Forms.ToolStripLabel();
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.Tab1 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel1 = new DevComponents.DotNetBar.TabControlPanel();
            this.Dg = new Janus.Windows.GridEX.GridEX();
            this.tabControl2 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel3 = new DevComponents.DotNetBar.TabControlPanel();
            this.TSharh = new fensaro.TextboxX_chekadAll();
            this.labelX3 = new DevComponents.DotNetBar.LabelX();
            this.TGharb = new fensaro.TextboxX_chekadAll();
            this.TJonub = new fensaro.TextboxX_chekadAll();
            this.TShomal = new fensaro.TextboxX_chekadAll();
            this.TSharg = new fensaro.TextboxX_chekadAll();
            this.labelX12 = new DevComponents.DotNetBar.LabelX();
            this.labelX13 = new DevComponents.DotNetBar.LabelX();
            this.labelX14 = new DevComponents.DotNetBar.LabelX();
            this.labelX15 = new DevComponents.DotNetBar.LabelX();
            this.ChGheyrefaal = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.TBolukName = new fensaro.TextboxX_chekadAll();
            this.labelX5 = new DevComponents.DotNetBar.LabelX();
            this.TId = new fensaro.TextboxX_chekadAll();
            this.LabelX1 = new DevComponents.DotNetBar.LabelX();
            this.tabItem3 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabItem1 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabControlPanel2 = new DevComponents.DotNetBar.TabControlPanel();
            this.Dgsub = new Janus.Windows.GridEX.GridEX();
            this.tabControl3 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel4 = new DevComponents.DotNetBar.TabControlPanel();
            this.TSharhsub = new fensaro.TextboxX_chekadAll();
            this.labelX2 = new DevComponents.DotNetBar.LabelX();
            this.Chgheyrefaalsub = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.TNamesub = new fensaro.TextboxX_chekadAll();
            this.labelX9 = new DevComponents.DotNetBar.LabelX();
            this.TIdsub = new fensaro.TextboxX_chekadAll();
            this.labelX10 = new DevComponents.DotNetBar.LabelX();
            this.tabItem4 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabItem2 = new DevComponents.DotNetBar.TabItem(this.components);
            this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
            this.PanelEx1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Tab1)).BeginInit();
            this.Tab1.SuspendLayout();
            this.tabControlPanel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl2)).BeginInit();
            this.tabControl2.SuspendLayout();
            this.tabControlPanel3.SuspendLayout();
            this.tabControlPanel2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dgsub)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl3)).BeginInit();
            this.tabControl3.SuspendLayout();
            this.tabControlPanel4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
            this.SuspendLayout();
            // 
            // BindingNavigator1
            // 
            this.BindingNavigator1.AddNewItem = null;
            this.BindingNavigator1.CountItem = null;
            this.BindingNavigator1.DeleteItem = null;
            this.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.BindingNavigator1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.BindingNavigatorSeparator,
            this.SaveButton,
            this.EditButton,
            this.DeleteButton,
            this.NewButton,
            this.PrintToolStripButton,
            this.ExportExcelButton,
            this.BindingNavigatorSeparator1,
            this.HelpToolStripButton,
            this.toolStripSeparator,
            this.TitleLabel});
            this.BindingNavigator1.Location = new System.Drawing.Point(0, 0);
            this.BindingNavigator1.MoveFirstItem = null;
            this.BindingNavigator1.MoveLastItem = null;
            this.BindingNavigator1.MoveNextItem = null;
            this.BindingNavigator1.MovePreviousItem = null;
            this.BindingNavigator1.Name = "BindingNavigator1";
            this.BindingNavigator1.PositionItem = null;
            this.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.BindingNavigator1.Size = new System.Drawing.Size(1020, 25);
            this.BindingNavigator1.TabIndex = 34;
            this.BindingNavigator1.Text = "BindingNavigator1";
            // 
            // BindingNavigatorSeparator
            // 
            this.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
            this.BindingNavigatorSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // SaveButton
            // 
            this.SaveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.SaveButton.Image = ((System.Drawing.Image)(resources.GetObject("SaveButton.Image")));
            this.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.SaveButton.Name = "SaveButton";
            this.SaveButton.Size = new System.Drawing.Size(23, 22);
            this.SaveButton.Text = "&ثبت - F4";
            this.SaveButton.Click += new System.EventHandler(this.SaveButton_Click);
            // 
            // EditButton
            // 
            this.EditButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.EditButton.Image = ((System.Drawing.Image)(resources.GetObject("EditButton.Image")));
            this.EditButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.EditButton.Name = "EditButton";
            this.EditButton.Size = new System.Drawing.Size(23, 22);
            this.EditButton.Text = "اصلاح - F8";
            this.EditButton.Click += new System.EventHandler(this.EditButton_Click);
            // 
            // DeleteButton
            // 
            this.DeleteButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.DeleteButton.Image = ((System.Drawing.Image)(resources.GetObject("DeleteButton.Image")));
            this.DeleteButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.DeleteButton.Name = "DeleteButton";
            this.DeleteButton.Size = new System.Drawing.Size(23, 22);
            this.DeleteButton.Text = "&حذف - F5";
            this.DeleteButton.Click += new System.EventHandler(this.DeleteButton_Click);
            // 
            // NewButton
            // 
            this.NewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.NewButton.Image = ((System.Drawing.Image)(resources.GetObject("NewButton.Image")));
            this.NewButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.NewButton.Name = "NewButton";
            this.NewButton.Size = new System.Drawing.Size(23, 22);
            this.NewButton.Text = "&جدید - F2";
            this.NewButton.Click += new System.EventHandler(this.NewButton_Click);
            // 
            // PrintToolStripButton
            // 
            this.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.PrintToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("PrintToolStripButton.Image")));
            this.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.PrintToolStripButton.Name = "PrintToolStripButton";
            this.PrintToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.PrintToolStripButton.Text = "&چاپ - F6";
            this.PrintToolStripButton.Visible = false;
            // 
            // ExportExcelButton
            // 
            this.ExportExcelButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.ExportExcelButton.Image = global::Bravara.Properties.Resources.Export_Excel32;
            this.ExportExcelButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ExportExcelButton.Name = "ExportExcelButton";
            this.ExportExcelButton.Size = new System.Drawing.Size(23, 22);
            this.ExportExcelButton.Text = "ارسال به ایکسل";
            this.ExportExcelButton.Click += new System.EventHandler(this.ExportExcelButton_Click);
            // 
            // BindingNavigatorSeparator1
            // 
            this.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1";
            this.BindingNavigatorSeparator1.Size = new System.Drawing.Size(6, 25);
            // 
            // HelpToolStripButton
            // 
            this.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.HelpToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("HelpToolStripButton.Image")));
            this.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.HelpToolStripButton.Name = "HelpToolStripButton";
            this.HelpToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.HelpToolStripButton.Text = "راهنما";
            // 
            // toolStripSeparator
            // 
            this.toolStripSeparator.Name = "toolStripSeparator";
            this.toolStripSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // TitleLabel
            // 
            this.TitleLabel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right;
            this.TitleLabel.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            this.TitleLabel.Name = "TitleLabel";
            this.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.TitleLabel.Size = new System.Drawing.Size(27, 22);
            this.TitleLabel.Text = "÷÷";
            this.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // PanelEx1
            // 
            this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
            this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.Tab1);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(1020, 650);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 2;
            // 
            // Tab1
            // 
            this.Tab1.BackColor = System.Drawing.Color.Transparent;
            this.Tab1.CanReorderTabs = false;
            this.Tab1.Controls.Add(this.tabControlPanel2);
            this.Tab1.Controls.Add(this.tabControlPanel1);
            this.Tab1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Tab1.Location = new System.Drawing.Point(0, 25);
            this.Tab1.Name = "Tab1";
            this.Tab1.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.Tab1.SelectedTabIndex = 0;
            this.Tab1.Size = new System.Drawing.Size(1020, 625);
            this.Tab1.TabIndex = 186;
            this.Tab1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.Tab1.Tabs.Add(this.tabItem1);
            this.Tab1.Tabs.Add(this.tabItem2);
            this.Tab1.SelectedTabChanged += new DevComponents.DotNetBar.TabStrip.SelectedTabChangedEventHandler(this.Tab1_SelectedTabChanged);
            // 
            // tabControlPanel1
            // 
            this.tabControlPanel1.Controls.Add(this.Dg);
            this.tabControlPanel1.Controls.Add(this.tabControl2);
            this.tabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel1.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel1.Name = "tabControlPanel1";
            this.tabControlPanel1.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel1.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel1.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel1.Style.GradientAngle = 90;
            this.tabControlPanel1.TabIndex = 1;
            this.tabControlPanel1.TabItem = this.tabItem1;
            // 
            // Dg
            // 
            this.Dg.AlternatingColors = true;
            this.Dg.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg_DesignTimeLayout.LayoutString = resources.GetString("Dg_DesignTimeLayout.LayoutString");
            this.Dg.DesignTimeLayout = Dg_DesignTimeLayout;
            this.Dg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Dg.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg.GroupByBoxVisible = false;
            this.Dg.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg.Location = new System.Drawing.Point(1, 1);
            this.Dg.Name = "Dg";
            this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False;
            this.Dg.ScrollBarWidth = 17;
            this.Dg.Size = new System.Drawing.Size(1018, 449);
            this.Dg.TabIndex = 192;
            this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            this.Dg.DoubleClick += new System.EventHandler(this.Dg_DoubleClick);
            this.Dg.MouseDown += new System.Windows.Forms.MouseEventHandler(this.Dg_MouseDown);
            this.Dg.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg_KeyUp);
            // 
            // tabControl2
            // 
            this.tabControl2.CanReorderTabs = false;
            this.tabControl2.Controls.Add(this.tabControlPanel3);
            this.tabControl2.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl2.Location = new System.Drawing.Point(1, 450);
            this.tabControl2.Name = "tabControl2";
            this.tabControl2.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl2.SelectedTabIndex = 0;
            this.tabControl2.Size = new System.Drawing.Size(1018, 148);
            this.tabControl2.TabIndex = 197;
            this.tabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl2.Tabs.Add(this.tabItem3);
            this.tabControl2.TabsVisible = false;
            this.tabControl2.Text = "tabControl2";
            // 
            // tabControlPanel3
            // 
            this.tabControlPanel3.Controls.Add(this.TSharh);
            this.tabControlPanel3.Controls.Add(this.labelX3);
            this.tabControlPanel3.Controls.Add(this.TGharb);
            this.tabControlPanel3.Controls.Add(this.TJonub);
            this.tabControlPanel3.Controls.Add(this.TShomal);
            this.tabControlPanel3.Controls.Add(this.TSharg);
            this.tabControlPanel3.Controls.Add(this.labelX12);
            this.tabControlPanel3.Controls.Add(this.labelX13);
            this.tabControlPanel3.Controls.Add(this.labelX14);
            this.tabControlPanel3.Controls.Add(this.labelX15);
            this.tabControlPanel3.Controls.Add(this.ChGheyrefaal);
            this.tabControlPanel3.Controls.Add(this.TBolukName);
            this.tabControlPanel3.Controls.Add(this.labelX5);
            this.tabControlPanel3.Controls.Add(this.TId);
            this.tabControlPanel3.Controls.Add(this.LabelX1);
            this.tabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel3.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel3.Name = "tabControlPanel3";
            this.tabControlPanel3.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel3.Size = new System.Drawing.Size(1018, 122);
            this.tabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel3.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel3.Style.GradientAngle = 90;
            this.tabControlPanel3.TabIndex = 1;
            this.tabControlPanel3.TabItem = this.tabItem3;
            // 
            // TSharh
            // 
            this.TSharh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh.BackColor = System.Drawing.Color.White;
            this.TSharh.Border.Class = "TextBoxBorder";
            this.TSharh.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharh.Location = new System.Drawing.Point(115, 97);
            this.TSharh.MaxLength = 200;
            this.TSharh.Name = "TSharh";
            this.TSharh.NoeEjbariAll = fensaro.NoeEjbariAll.GheyreEjbari;
            this.TSharh.Size = new System.Drawing.Size(753, 20);
            this.TSharh.TabIndex = 7;
            this.TSharh.TypeAll = fensaro.TypeAll.Hame;
            this.TSharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
            // 
            // labelX3
            // 
            this.labelX3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX3.AutoSize = true;
            this.labelX3.BackColor = System.Drawing.Color.Transparent;
            this.labelX3.Location = new System.Drawing.Point(879, 98);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new System.Drawing.Size(24, 15);
            this.labelX3.TabIndex = 215;
            this.labelX3.Text = "شرح";
            // 
            // TGharb
            // 
            this.TGharb.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TGharb.BackColor = System.Drawing.Color.White;
            this.TGharb.Border.Class = "TextBoxBorder";
            this.TGharb.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TGharb.Location = new System.Drawing.Point(115, 71);
            this.TGharb.MaxLength = 200;
            this.TGharb.Name = "TGharb";
            this.TGharb.NoeEjbariAll = fensaro.NoeEjbariAll.GheyreEjbari;
            this.TGharb.Size = new System.Drawing.Size(347, 20);
            this.TGharb.TabIndex = 6;
            this.TGharb.TypeAll = fensaro.TypeAll.Hame;
            this.TGharb.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TJonub
            // 
            this.TJonub.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TJonub.BackColor = System.Drawing.Color.White;
            this.TJonub.Border.Class = "TextBoxBorder";
            this.TJonub.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TJonub.Location = new System.Drawing.Point(115, 45);
            this.TJonub.MaxLength = 200;
            this.TJonub.Name = "TJonub";
            this.TJonub.NoeEjbariAll = fensaro.NoeEjbariAll.GheyreEjbari;
            this.TJonub.Size = new System.Drawing.Size(347, 20);
            this.TJonub.TabIndex = 4;
            this.TJonub.TypeAll = fensaro.TypeAll.Hame;
            this.TJonub.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TShomal
            // 
            this.TShomal.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TShomal.BackColor = System.Drawing.Color.White;
            this.TShomal.Border.Class = "TextBoxBorder";
            this.TShomal.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TShomal.Location = new System.Drawing.Point(522, 45);
            this.TShomal.MaxLength = 200;
            this.TShomal.Name = "TShomal";
            this.TShomal.NoeEjbariAll = fensaro.NoeEjbariAll.GheyreEjbari;
            this.TShomal.Size = new System.Drawing.Size(346, 20);
            this.TShomal.TabIndex = 3;
            this.TShomal.TypeAll = fensaro.TypeAll.Hame;
            this.TShomal.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TSharg
            // 
            this.TSharg.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharg.BackColor = System.Drawing.Color.White;
            this.TSharg.Border.Class = "TextBoxBorder";
            this.TSharg.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharg.Location = new System.Drawing.Point(521, 71);
            this.TSharg.MaxLength = 200;
            this.TSharg.Name = "TSharg";
            this.TSharg.NoeEjbariAll = fensaro.NoeEjbariAll.GheyreEjbari;
            this.TSharg.Size = new System.Drawing.Size(347, 20);
            this.TSharg.TabIndex = 5;
            this.TSharg.TypeAll = fensaro.TypeAll.Hame;
            this.TSharg.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX12
            // 
            this.labelX12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX12.AutoSize = true;
            this.labelX12.BackColor = System.Drawing.Color.Transparent;
            this.labelX12.Location = new System.Drawing.Point(473, 72);
            this.labelX12.Name = "labelX12";
            this.labelX12.Size = new System.Drawing.Size(22, 15);
            this.labelX12.TabIndex = 210;
            this.labelX12.Text = "غرب";
            // 
            // labelX13
            // 
            this.labelX13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX13.AutoSize = true;
            this.labelX13.BackColor = System.Drawing.Color.Transparent;
            this.labelX13.Location = new System.Drawing.Point(876, 72);
            this.labelX13.Name = "labelX13";
            this.labelX13.Size = new System.Drawing.Size(27, 15);
            this.labelX13.TabIndex = 209;
            this.labelX13.Text = "شرق";
            // 
            // labelX14
            // 
            this.labelX14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX14.AutoSize = true;
            this.labelX14.BackColor = System.Drawing.Color.Transparent;
            this.labelX14.Location = new System.Drawing.Point(468, 46);
            this.labelX14.Name = "labelX14";
            this.labelX14.Size = new System.Drawing.Size(27, 15);
            this.labelX14.TabIndex = 208;
            this.labelX14.Text = "جنوب";
            // 
            // labelX15
            // 
            this.labelX15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX15.AutoSize = true;
            this.labelX15.BackColor = System.Drawing.Color.Transparent;
            this.labelX15.Location = new System.Drawing.Point(874, 46);
            this.labelX15.Name = "labelX15";
            this.labelX15.Size = new System.Drawing.Size(29, 15);
            this.labelX15.TabIndex = 207;
            this.labelX15.Text = "شمال";
            // 
            // ChGheyrefaal
            // 
            this.ChGheyrefaal.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChGheyrefaal.AutoSize = true;
            this.ChGheyrefaal.BackColor = System.Drawing.Color.Transparent;
            this.ChGheyrefaal.Location = new System.Drawing.Point(115, 20);
            this.ChGheyrefaal.Name = "ChGheyrefaal";
            this.ChGheyrefaal.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.ChGheyrefaal.Size = new System.Drawing.Size(59, 15);
            this.ChGheyrefaal.TabIndex = 206;
            this.ChGheyrefaal.Text = "غیر فعال";
            // 
            // TBolukName
            // 
            this.TBolukName.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TBolukName.BackColor = System.Drawing.Color.LemonChiffon;
            this.TBolukName.Border.Class = "TextBoxBorder";
            this.TBolukName.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TBolukName.Location = new System.Drawing.Point(180, 19);
            this.TBolukName.MaxLength = 200;
            this.TBolukName.Name = "TBolukName";
            this.TBolukName.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TBolukName.Size = new System.Drawing.Size(470, 20);
            this.TBolukName.TabIndex = 2;
            this.TBolukName.TypeAll = fensaro.TypeAll.Hame;
            this.TBolukName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX5
            // 
            this.labelX5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX5.AutoSize = true;
            this.labelX5.BackColor = System.Drawing.Color.Transparent;
            this.labelX5.Location = new System.Drawing.Point(890, 20);
            this.labelX5.Name = "labelX5";
            this.labelX5.Size = new System.Drawing.Size(13, 15);
            this.labelX5.TabIndex = 204;
            this.labelX5.Text = "کد";
            // 
            // TId
            // 
            this.TId.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId.BackColor = System.Drawing.Color.White;
            this.TId.Border.Class = "TextBoxBorder";
            this.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TId.Location = new System.Drawing.Point(731, 19);
            this.TId.MaxLength = 9;
            this.TId.Name = "TId";
            this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.GheyreEjbari;
            this.TId.ShortcutsEnabled = false;
            this.TId.Size = new System.Drawing.Size(137, 20);
            this.TId.TabIndex = 1;
            this.TId.TypeAll = fensaro.TypeAll.Adad;
            this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId.TextChanged += new System.EventHandler(this.TId_TextChanged);
            // 
            // LabelX1
            // 
            this.LabelX1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.LabelX1.AutoSize = true;
            this.LabelX1.BackColor = System.Drawing.Color.Transparent;
            this.LabelX1.Location = new System.Drawing.Point(656, 20);
            this.LabelX1.Name = "LabelX1";
            this.LabelX1.Size = new System.Drawing.Size(40, 15);
            this.LabelX1.TabIndex = 202;
            this.LabelX1.Text = "نام بلوک";
            // 
            // tabItem3
            // 
            this.tabItem3.AttachedControl = this.tabControlPanel3;
            this.tabItem3.Name = "tabItem3";
            this.tabItem3.Text = "مشخصات بلوک";
            this.tabItem3.Visible = false;
            // 
            // tabItem1
            // 
            this.tabItem1.AttachedControl = this.tabControlPanel1;
            this.tabItem1.Name = "tabItem1";
            this.tabItem1.Text = "بلوک";
            // 
            // tabControlPanel2
            // 
            this.tabControlPanel2.Controls.Add(this.Dgsub);
            this.tabControlPanel2.Controls.Add(this.tabControl3);
            this.tabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel2.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel2.Name = "tabControlPanel2";
            this.tabControlPanel2.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel2.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel2.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel2.Style.GradientAngle = 90;
            this.tabControlPanel2.TabIndex = 2;
            this.tabControlPanel2.TabItem = this.tabItem2;
            // 
            // Dgsub
            // 
            this.Dgsub.AlternatingColors = true;
            this.Dgsub.BackColor = System.Drawing.Color.WhiteSmoke;
            Dgsub_DesignTimeLayout.LayoutString = resources.GetString("Dgsub_DesignTimeLayout.LayoutString");
            this.Dgsub.DesignTimeLayout = Dgsub_DesignTimeLayout;
            this.Dgsub.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Dgsub.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dgsub.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dgsub.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dgsub.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dgsub.GroupByBoxVisible = false;
            this.Dgsub.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dgsub.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dgsub.Location = new System.Drawing.Point(1, 1);
            this.Dgsub.Name = "Dgsub";
            this.Dgsub.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dgsub.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False;
            this.Dgsub.ScrollBarWidth = 17;
            this.Dgsub.Size = new System.Drawing.Size(1018, 514);
            this.Dgsub.TabIndex = 193;
            this.Dgsub.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            this.Dgsub.MouseDown += new System.Windows.Forms.MouseEventHandler(this.Dgsub_MouseDown);
            this.Dgsub.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dgsub_KeyUp);
            // 
            // tabControl3
            // 
            this.tabControl3.CanReorderTabs = true;
            this.tabControl3.Controls.Add(this.tabControlPanel4);
            this.tabControl3.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl3.Location = new System.Drawing.Point(1, 515);
            this.tabControl3.Name = "tabControl3";
            this.tabControl3.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl3.SelectedTabIndex = 0;
            this.tabControl3.Size = new System.Drawing.Size(1018, 83);
            this.tabControl3.TabIndex = 198;
            this.tabControl3.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl3.Tabs.Add(this.tabItem4);
            this.tabControl3.TabsVisible = false;
            this.tabControl3.Text = "tabControl3";
            // 
            // tabControlPanel4
            // 
            this.tabControlPanel4.Controls.Add(this.TSharhsub);
            this.tabControlPanel4.Controls.Add(this.labelX2);
            this.tabControlPanel4.Controls.Add(this.Chgheyrefaalsub);
            this.tabControlPanel4.Controls.Add(this.TNamesub);
            this.tabControlPanel4.Controls.Add(this.labelX9);
            this.tabControlPanel4.Controls.Add(this.TIdsub);
            this.tabControlPanel4.Controls.Add(this.labelX10);
            this.tabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel4.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel4.Name = "tabControlPanel4";
            this.tabControlPanel4.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel4.Size = new System.Drawing.Size(1018, 57);
            this.tabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel4.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel4.Style.GradientAngle = 90;
            this.tabControlPanel4.TabIndex = 1;
            this.tabControlPanel4.TabItem = this.tabItem4;
            // 
            // TSharhsub
            // 
            this.TSharhsub.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhsub.BackColor = System.Drawing.Color.White;
            this.TSharhsub.Border.Class = "TextBoxBorder";
            this.TSharhsub.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharhsub.Location = new System.Drawing.Point(118, 31);
            this.TSharhsub.MaxLength = 200;
            this.TSharhsub.Name = "TSharhsub";
            this.TSharhsub.NoeEjbariAll = fensaro.NoeEjbariAll.GheyreEjbari;
            this.TSharhsub.Size = new System.Drawing.Size(753, 20);
            this.TSharhsub.TabIndex = 3;
            this.TSharhsub.TypeAll = fensaro.TypeAll.Hame;
            this.TSharhsub.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharhsub.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharhsub_KeyDown);
            // 
            // labelX2
            // 
            this.labelX2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX2.AutoSize = true;
            this.labelX2.BackColor = System.Drawing.Color.Transparent;
            this.labelX2.Location = new System.Drawing.Point(877, 32);
            this.labelX2.Name = "labelX2";
            this.labelX2.Size = new System.Drawing.Size(24, 15);
            this.labelX2.TabIndex = 215;
            this.labelX2.Text = "شرح";
            // 
            // Chgheyrefaalsub
            // 
            this.Chgheyrefaalsub.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Chgheyrefaalsub.AutoSize = true;
            this.Chgheyrefaalsub.BackColor = System.Drawing.Color.Transparent;
            this.Chgheyrefaalsub.Location = new System.Drawing.Point(118, 6);
            this.Chgheyrefaalsub.Name = "Chgheyrefaalsub";
            this.Chgheyrefaalsub.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Chgheyrefaalsub.Size = new System.Drawing.Size(59, 15);
            this.Chgheyrefaalsub.TabIndex = 206;
            this.Chgheyrefaalsub.Text = "غیر فعال";
            // 
            // TNamesub
            // 
            this.TNamesub.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNamesub.BackColor = System.Drawing.Color.LemonChiffon;
            this.TNamesub.Border.Class = "TextBoxBorder";
            this.TNamesub.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TNamesub.Location = new System.Drawing.Point(183, 5);
            this.TNamesub.MaxLength = 200;
            this.TNamesub.Name = "TNamesub";
            this.TNamesub.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TNamesub.Size = new System.Drawing.Size(470, 20);
            this.TNamesub.TabIndex = 2;
            this.TNamesub.TypeAll = fensaro.TypeAll.Hame;
            this.TNamesub.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX9
            // 
            this.labelX9.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX9.AutoSize = true;
            this.labelX9.BackColor = System.Drawing.Color.Transparent;
            this.labelX9.Location = new System.Drawing.Point(888, 6);
            this.labelX9.Name = "labelX9";
            this.labelX9.Size = new System.Drawing.Size(13, 15);
            this.labelX9.TabIndex = 204;
            this.labelX9.Text = "کد";
            // 
            // TIdsub
            // 
            this.TIdsub.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdsub.BackColor = System.Drawing.Color.White;
            this.TIdsub.Border.Class = "TextBoxBorder";
            this.TIdsub.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TIdsub.Location = new System.Drawing.Point(734, 5);
            this.TIdsub.MaxLength = 9;
            this.TIdsub.Name = "TIdsub";
            this.TIdsub.NoeEjbariAll = fensaro.NoeEjbariAll.GheyreEjbari;
            this.TIdsub.ShortcutsEnabled = false;
            this.TIdsub.Size = new System.Drawing.Size(137, 20);
            this.TIdsub.TabIndex = 1;
            this.TIdsub.TypeAll = fensaro.TypeAll.Adad;
            this.TIdsub.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TIdsub.TextChanged += new System.EventHandler(this.TIdsub_TextChanged);
            // 
            // labelX10
            // 
            this.labelX10.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX10.AutoSize = true;
            this.labelX10.BackColor = System.Drawing.Color.Transparent;
            this.labelX10.Location = new System.Drawing.Point(659, 6);
            this.labelX10.Name = "labelX10";
            this.labelX10.Size = new System.Drawing.Size(54, 15);
            this.labelX10.TabIndex = 202;
            this.labelX10.Text = "نام زیر بلوک";
            // 
            // tabItem4
            // 
            this.tabItem4.AttachedControl = this.tabControlPanel4;
            this.tabItem4.Name = "tabItem4";
            this.tabItem4.Text = "مشخصات زیر بلوک";
            // 
            // tabItem2
            // 
            this.tabItem2.AttachedControl = this.tabControlPanel2;
            this.tabItem2.Name = "tabItem2";
            this.tabItem2.Text = "زیر بلوک";
            // 
            // OfficeFormAdorner1
            // 
            this.OfficeFormAdorner1.DocumentName = "                                                                                                         بلوک بندی روستا";
            this.OfficeFormAdorner1.Form = this;
            this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black;
            this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
            // 
            // Frm_AR_Blok
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1020, 650);
            this.Controls.Add(this.PanelEx1);
            this.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MaximumSize = new System.Drawing.Size(1020, 650);
            this.MinimizeBox = false;
            this.MinimumSize = new System.Drawing.Size(1020, 650);
            this.Name = "Frm_AR_Blok";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "بلوک بندی روستا";
            this.Shown += new System.EventHandler(this.form_AR_Blok_Shown);
            this.VisibleChanged += new System.EventHandler(this.Frm_AR_Blok_VisibleChanged);
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.form_AR_Blok_FormClosing);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.form_AR_Blok_KeyDown);
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Tab1)).EndInit();
            this.Tab1.ResumeLayout(false);
            this.tabControlPanel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl2)).EndInit();
            this.tabControl2.ResumeLayout(false);
            this.tabControlPanel3.ResumeLayout(false);
            this.tabControlPanel3.PerformLayout();
            this.tabControlPanel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.Dgsub)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl3)).EndInit();
            this.tabControl3.ResumeLayout(false);
            this.tabControlPanel4.ResumeLayout(false);
            this.tabControlPanel4.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
            this.ResumeLayout(false);

        }

        internal System.Windows.Forms.BindingNavigator BindingNavigator1;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
        /// <summary>
        /// Enabled state doubles as a mode flag: the F4 shortcut checks it, and the lookups and
        /// edits toggle it.
        /// </summary>
        internal System.Windows.Forms.ToolStripButton SaveButton;
        internal System.Windows.Forms.ToolStripButton EditButton;
        internal System.Windows.Forms.ToolStripButton DeleteButton;
        internal System.Windows.Forms.ToolStripButton NewButton;
        internal System.Windows.Forms.ToolStripButton PrintToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
        internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
        internal DevComponents.DotNetBar.PanelEx PanelEx1;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel1;
        /// <summary>
        /// Block grid. Its first cell holds the block Id, which row clicks copy into TId and a
        /// double-click turns into Codeboluk.
        /// </summary>
        internal Janus.Windows.GridEX.GridEX Dg;
        private DevComponents.DotNetBar.TabItem tabItem1;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel2;
        /// <summary>
        /// Sub-block grid, filled only with rows whose CodeBoluk equals Codeboluk.
        /// </summary>
        internal Janus.Windows.GridEX.GridEX Dgsub;
        private DevComponents.DotNetBar.TabItem tabItem2;
        private DevComponents.DotNetBar.TabControl tabControl2;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel3;
        internal DevComponents.DotNetBar.Controls.CheckBoxX ChGheyrefaal;
        internal fensaro.TextboxX_chekadAll TBolukName;
        internal DevComponents.DotNetBar.LabelX labelX5;
        /// <summary>
        /// Numeric box limited to 9 characters. Being disabled means a block edit is open, and Save
        /// and FormClosing test that state.
        /// </summary>
        internal fensaro.TextboxX_chekadAll TId;
        internal DevComponents.DotNetBar.LabelX LabelX1;
        private DevComponents.DotNetBar.TabItem tabItem3;
        internal fensaro.TextboxX_chekadAll TGharb;
        internal fensaro.TextboxX_chekadAll TJonub;
        internal fensaro.TextboxX_chekadAll TShomal;
        internal fensaro.TextboxX_chekadAll TSharg;
        internal DevComponents.DotNetBar.LabelX labelX12;
        internal DevComponents.DotNetBar.LabelX labelX13;
        internal DevComponents.DotNetBar.LabelX labelX14;
        internal DevComponents.DotNetBar.LabelX labelX15;
        internal fensaro.TextboxX_chekadAll TSharh;
        internal DevComponents.DotNetBar.LabelX labelX3;
        private DevComponents.DotNetBar.TabControl tabControl3;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel4;
        internal fensaro.TextboxX_chekadAll TSharhsub;
        internal DevComponents.DotNetBar.LabelX labelX2;
        internal DevComponents.DotNetBar.Controls.CheckBoxX Chgheyrefaalsub;
        internal fensaro.TextboxX_chekadAll TNamesub;
        internal DevComponents.DotNetBar.LabelX labelX9;
        /// <summary>
        /// Sub-block key box. Being disabled means a sub-block edit is open.
        /// </summary>
        internal fensaro.TextboxX_chekadAll TIdsub;
        internal DevComponents.DotNetBar.LabelX labelX10;
        private DevComponents.DotNetBar.TabItem tabItem4;
        private System.Windows.Forms.ToolStripLabel TitleLabel;
        internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
        private System.Windows.Forms.ToolStripButton ExportExcelButton;
        /// <summary>
        /// Index 0 is the block tab and index 1 the sub-block tab. Buttons, F-keys and export all
        /// branch on SelectedTabIndex.
        /// </summary>
        public DevComponents.DotNetBar.TabControl Tab1;
    }
}
