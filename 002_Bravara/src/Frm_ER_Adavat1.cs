/*
 * Lists the Table_ER_Adavat rows of the current ClsFunction.code_dy in the grid Dg and edits one
 * row at a time through the fields below it. Showing the form logs a view and calls Reset, which
 * clears the fields and reloads the grid through dgshow. Picking a grid row copies its Id into
 * TId, and TId_TextChanged loads that row into the field dtr and the inputs. TId.Enabled is the
 * mode switch: enabled means Save inserts a new row, disabled means Edit has locked an existing
 * row with Flag='1' and Save updates it. The Tag of TLastName, TName and TNoe holds the key
 * written to the database, while Text holds only the name shown.
 */
#define TRACE
#define DEBUG

using System;
using System.Collections.Generic;

using System.Data;
using System.Diagnostics;
using System.Resources ;
using System.Windows.Forms ;
using Janus.Windows.GridEX.EditControls;
using System.Linq;
using DevComponents.DotNetBar;

namespace Bravara
{
    public partial class Frm_ER_Adavat1 : Form
    {
        /// <summary>
        /// Picks where dgshow puts the grid cursor after a reload: 1 moves to the last row, which
        /// Save sets after an insert; 0 is used everywhere else.
        /// </summary>
        public int dgcount = 0;
        /// <summary>
        /// The three number boxes joined with commas, e.g. "12", "A", "345" gives "12,A,345". With
        /// all boxes empty it is ",", so it is never an empty string.
        /// </summary>
        public string TShomare = "";
        /// <summary>
        /// Log text built by Sharh_Save_Delete, passed to Amalkard after an insert or delete, then
        /// cleared.
        /// </summary>
        public string Sharh_save_delete = "";
        /// <summary>
        /// Id reserved and inserted by CreateCodeForZamayem before the record is saved normally.
        /// </summary>
        private string idafradForZamayem;
        /// <summary>
        /// Holds the row last loaded by TId_TextChanged; Save compares the edited fields against
        /// its last row to list what changed.
        /// </summary>
        DataTable dtr = new DataTable();

        /// <summary>
        /// Returns the form to new-entry mode and reloads the grid; every action that finishes
        /// (save, delete, new, close, changing TDeh) ends here.
        /// </summary>
        public void Reset()
        {
            TDeh.Text = ClsFunction.Name_dy;
           
            // Any exception from clearing the filter is swallowed so the rest of the reset still
            // runs.
            try
            {
                Dg.RootTable.FilterCondition = null;
            }
            catch { }

            // Setting a space first makes sure TId_TextChanged fires even when TId is already
            // empty; both values trim to "", so the lookup for a blank Id runs and, when it finds
            // no row, clears and enables every input.
            TId.Text = " ";
            TId.Text = "";
            // Tags must be "" rather than null because Save and TNoe_Leave call Tag.ToString().
            TLastName.Tag = "";
            TNoe.Tag = "";
            TName.Tag = "";
            
            // An enabled TId puts Save on its insert branch.
            TId.Enabled = true;
            Dg.Enabled = true;
            TLastName.Focus();
            SaveButton.Enabled = true;
            // Edit and Delete need a loaded row, so both stay off until TId_TextChanged or Edit
            // turns them on.
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            NewButton.Enabled = true;
            dgshow();
           
        }
        /// <summary>
        /// Rebinds Dg to every row of the current code_dy with display names looked up alongside
        /// the stored keys.
        /// </summary>
        public void dgshow()
        {
            // This local table is separate from the field dtr; Save never sees it.
            DataTable dtr = new DataTable();
            // Shomarea is Shomare with its commas removed, e.g. "12,A,345" becomes "12A345".
            // NoeTag comes from Table_EP_Tarif rows of that FormName whose Id equals Noe; NameTag,
            // LastNameTag and CodeMelliTag come from the Table_ER_Khanevar_Afrad row whose
            // CodeKhanevar equals the stored LastName and whose Id equals the stored Name.
            dtr = ClsFunction.FunQry(false, "select * ,replace(Shomare,',','') as Shomarea,(select Name from Table_EP_Tarif where (FormName='انواع ادوات' and Id=Table_ER_Adavat.Noe and code_dy='" + ClsFunction.code_dy.Trim() + "'))As NoeTag,(select Name from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Adavat.LastName and Id= Table_ER_Adavat.Name and code_dy='" + ClsFunction.code_dy.Trim() + "') )As NameTag,(select LastName from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Adavat.LastName and Id= Table_ER_Adavat.Name and code_dy='" + ClsFunction.code_dy.Trim() + "'))As LastNameTag,(select CodeMelli from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Adavat.LastName and Id= Table_ER_Adavat.Name and code_dy='" + ClsFunction.code_dy.Trim() + "'))As CodeMelliTag from Table_ER_Adavat where code_dy='" + ClsFunction.code_dy.Trim() + "' order by Id");
            try
            {
                // Clearing the source first forces the grid to bind the new table afresh; a
                // failure here is ignored.
                Dg.DataSource = null;
            }
            catch { }
            Dg.DataSource = dtr;
            // The grid is read-only; all changes go through the fields and Save.
            Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            // After an insert the cursor moves to the last row; rows come ordered by Id, so that
            // is the row with the highest Id.
            if (dgcount == 1)
            {
                try
                {
                    Dg.Row = Dg.RowCount - 1;
                }
                catch { }
            }
            if (dgcount == 0)
            {
                try
                {
                    Dg.Row = -3;
                }
                catch { }
            }
            // Empties each filter-row cell and the filter condition so the freshly loaded rows are
            // all visible; errors are ignored.
            try
            {
                for (int i = 0; i < Dg.RootTable.Columns.Count; i++)
                    Dg.FilterRow.Cells[i].Value = null;
                Dg.RootTable.FilterCondition = null;
            }
            catch { }
      }
        public Frm_ER_Adavat1()
        {
            InitializeComponent();
        }
      /// <summary>
      /// Logs a view through Amalkard with the Shamsi date of Classfrm.dRemoteDate and a time built
      /// from unpadded parts, e.g. 9:05:07 is written as "9:5:7", then resets with the cursor rule
      /// for dgcount 0.
      /// </summary>
      private void Form_ER_Adavat_Shown(object sender, System.EventArgs e)
        {
              ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(),Classfrm.dRemoteDate.Month.ToString(),Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "مشاهده","دهیاری", this.Text.Trim(), "", "");
              dgcount = 0;
              Reset();
        }
        /// <summary>
        /// Moving focus to the toolbar first makes the active text box lose focus, so
        /// TLastName_Leave or TNoe_Leave resolves typed text into its Tag before Save reads the
        /// Tags.
        /// </summary>
        private void SaveButton_Click(object sender, System.EventArgs e)
        {
            this.ActiveControl = BindingNavigator1;
            SaveButton.Select();
            Save();
        }
        /// <summary>
        /// Validates the fields, asks for confirmation, then inserts when TId is enabled or updates
        /// the locked row when it is disabled, logging the action and resetting.
        /// </summary>
        public void Save()
        {
         
            DataTable h = new DataTable();
            // With an empty TId the Id comes from MaxId; once a row with Id 999999999, the largest
            // value TId's nine-character limit can hold, exists, such an insert is refused.
            h = ClsFunction.FunQry(false, "select Id from Table_ER_Adavat where Id ='999999999' and code_dy='"+ClsFunction.code_dy+"' ");
            if (h.Rows.Count > 0 && string.IsNullOrEmpty(TId.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage((int)FarsiMessageBox.MsgBox.Buttons.OK, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
              
                return;
            }
            // TNoe.Tag must be non-empty as well as TNoe.Text, so a type that was typed but never
            // resolved by TNoe_Leave or the F1 picker fails here.
            if (string.IsNullOrEmpty(TLastName.Text.Trim()) || TNoe.Tag.ToString()=="" || string.IsNullOrEmpty(TName.Text.Trim()) || string.IsNullOrEmpty(TCodeMelli.Text.Trim()) || string.IsNullOrEmpty(TNoe.Text.Trim()))
            {
              
                    FarsiMessageBox.MsgBox.ShowMessage((int)FarsiMessageBox.MsgBox.Buttons.OK, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
      
            return;
            }
            // SelectedIndex is -1 when no fuel item is chosen; the insert and update below call
            // SelectedItem.ToString() and need a selection.
            if (CoSukht.SelectedIndex==-1 )
            {
                FarsiMessageBox.MsgBox.ShowMessage((int)FarsiMessageBox.MsgBox.Buttons.OK, "لطفا نوع سوخت  را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
               CoSukht.Focus();
 return;
            }


            DialogResult dr;
            dr = FarsiMessageBox.MsgBox.ShowMessage((int)FarsiMessageBox.MsgBox.Buttons.OK, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (dr != DialogResult.Yes)
            {
                TName.Focus();
                return;
            }
                // Insert branch: the Id is whatever ClsFunction.MaxId returns for this table and
                // the typed TId.
                if (TId.Enabled)
                {
                    TShomare = TShomare1.Text.Trim() + "," + TShomare2.Text.Trim() + "," + TShomare3.Text.Trim();
                    // Flag is written as '0', GheyreFaal as the bool's text "True" or "False",
                    // Name and LastName as the person Id and CodeKhanevar from the Tags, and Sukht
                    // as the chosen item's text.
                    ClsFunction.FunQry(false, " insert into Table_ER_Adavat(Id,code_dy,Sharh,Noe,Flag,GheyreFaal,Shomare,DateSakht,Name,Sukht,LastName)" +
                                             " values ('" + ClsFunction.MaxId("Table_ER_Adavat", TId.Text.Trim(), "") + "','" + ClsFunction.code_dy.Trim() + "',N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "','" + TNoe.Tag.ToString() + "','0',"
                                             + " '" + ChGheyreFaal.Checked + "',N'" + ClsFunction.toPersianSQL(TShomare.ToString()) + "',N'" + ClsFunction.toPersianSQL(TDate.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TName.Tag.ToString()) + "',"
                                             + "N'" + ClsFunction.toPersianSQL(CoSukht.SelectedItem.ToString()) + "',N'" + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "')");
                    // The log text is built now, before Reset clears the fields it reads.
                    Sharh_Save_Delete();
                    // The logged code is MaxId computed again after the insert minus one, e.g. if
                    // MaxId now returns 15 the log names code 14.
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), "کد:" + (Convert.ToInt32(ClsFunction.MaxId("Table_ER_Adavat", TId.Text.Trim(), ""))-1) + "," + Sharh_save_delete, "");
                    Sharh_save_delete = "";
                    // Makes dgshow select the last row so the new entry is shown.
                    dgcount = 1;
                    Reset();
                }
                // A separate check rather than else: Reset in the insert branch re-enables TId, so
                // this branch cannot also run after an insert.
                if (!TId.Enabled)
                {
                   string ss = "";
                    TShomare = TShomare1.Text.Trim() + "," + TShomare2.Text.Trim() + "," + TShomare3.Text.Trim();
                    // Rewrites every field of the row with this Id and code_dy; writing Flag='0'
                    // also releases the lock that Edit set.
                    ClsFunction.FunQry(false, "update Table_ER_Adavat set Sharh=N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "',Noe='" + TNoe.Tag.ToString() + "',Flag='0',GheyreFaal='" + ChGheyreFaal.Checked + "',Shomare=N'" + ClsFunction.toPersianSQL(TShomare.ToString()) + "',DateSakht=N'" + ClsFunction.toPersianSQL(TDate.Text.Trim())
                           + "',Name='" + ClsFunction.toPersianSQL(TName.Tag.ToString()) + "',Sukht=N'" + ClsFunction.toPersianSQL(CoSukht.SelectedItem.ToString()) + "',LastName='" + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "' where Id = '" + ClsFunction.toPersianSQL(TId.Text.Trim()) + "' and  code_dy='" + ClsFunction.code_dy + "' ");
                    // Builds ss from the fields that differ from the values loaded into dtr; if
                    // dtr has no rows, Rows[-1] throws and the exception leaves ss as built so
                    // far.
                    try
                    {
                        // The national code is compared with the looked-up CodeMelliTag, while
                        // name and last name are compared by their Tags against the stored key
                        // columns.
                        if (TCodeMelli.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["CodeMelliTag"].ToString())
                        {
                          ss = "کد ملی:" + TCodeMelli.Text.Trim() + ",";
                        }
                        if (TName.Tag.ToString() != dtr.Rows[dtr.Rows.Count - 1]["Name"].ToString())
                        {
                            ss = ss + "نام:" + TName.Text.Trim() + ",";
                        }
                        if (TLastName.Tag.ToString() != dtr.Rows[dtr.Rows.Count - 1]["LastName"].ToString())
                        {
                            ss = ss + "نام خانوادگی:" + TLastName.Text.Trim() + ",";
                        }
                        // The joined number is compared with the stored comma form, so "12,A,345"
                        // against "12,A,345" counts as unchanged.
                        if (TShomare.ToString() != dtr.Rows[dtr.Rows.Count - 1]["Shomare"].ToString())
                        {
                            ss = ss + "شماره:" + TShomare.ToString() + ",";
                        }

                        if (TSharh.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Sharh"].ToString())
                        {
                            ss = ss + "شرح:" + TSharh.Text.Trim() + ",";
                        }
                        if (TDate.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["DateSakht"].ToString())
                        {
                            ss = ss + "تاریخ ساخت:" + TDate.Text.Trim() + ",";
                        }
                        if (TNoe.Tag.ToString() != dtr.Rows[dtr.Rows.Count - 1]["Noe"].ToString())
                        {
                            ss = ss + "نوع :" + TNoe.Text.Trim() + ",";
                        }
                        // The stored GheyreFaal is converted back to bool, matching the
                        // "True"/"False" text written by Save.
                        if (ChGheyreFaal.Checked != Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["GheyreFaal"]))
                        {
                            ss = ss + "غیرفعال:" + ChGheyreFaal.Checked + ",";
                        }
                        if (CoSukht.Text != dtr.Rows[dtr.Rows.Count - 1]["Sukht"].ToString())
                        {
                            ss = ss + "سوخت:" + CoSukht.Text.Trim() + ",";
                        }
                    }
                    catch
                    {
                    }

                    // An edit log entry is written only when at least one field changed; the
                    // update itself has already run either way.
                    if (ss != "")
                    {
                        // Here the code and changes go in the last Amalkard argument, whereas
                        // insert and delete pass them in the one before.
                        ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", this.Text.Trim(), "", "کد:" + TId.Text + ss);
                    }
                    ss = "";
                    dgcount = 0;
                    Reset();
                }
        }
        /// <summary>
        /// Produces "label:value," pairs for each non-empty field in a fixed order. The number
        /// entry is always present because TShomare is at least ",,"; the GheyreFaal entry appears
        /// only when checked, e.g. only a last name set gives the last-name pair followed by the
        /// number pair ",,".
        /// </summary>
        public void Sharh_Save_Delete()
        {
            TShomare = TShomare1.Text.Trim() + "," + TShomare2.Text.Trim() + "," + TShomare3.Text.Trim();
             Sharh_save_delete = "";
            
                if (TLastName.Text.Trim() != "")
                    Sharh_save_delete = "نام خانوادگی:" + TLastName.Text.Trim() + ",";
                if (TName.Text.Trim() != "")
                    Sharh_save_delete = Sharh_save_delete + "نام:" + TName.Text.Trim() + ",";
                if (TCodeMelli.Text.Trim() != "")
                    Sharh_save_delete = Sharh_save_delete + "کد ملی:" + TCodeMelli.Text.Trim() + ",";

            if (TNoe.Text.Trim() != "")
                    Sharh_save_delete = Sharh_save_delete + "نوع :" + TNoe.Text.Trim() + ",";
                if (TSharh.Text.Trim() != "")
                    Sharh_save_delete = Sharh_save_delete + "شرح:" + TSharh.Text.Trim() + ",";
                if (TShomare.ToString() != "")
                    Sharh_save_delete = Sharh_save_delete + "شماره:" + TShomare.ToString() + ",";
                if (TDate.Text.Trim() != "")
                    Sharh_save_delete = Sharh_save_delete + "تاریخ:" + TDate.Text.Trim() + ",";
                if (CoSukht.SelectedIndex != -1)
                    Sharh_save_delete = Sharh_save_delete + "سوخت:" + CoSukht.SelectedItem + ",";
                if (ChGheyreFaal.Checked)
                    Sharh_save_delete = Sharh_save_delete + "غیر فعال:" + ChGheyreFaal.Checked + ",";
              }
        /// <summary>
        /// Copies the first cell of the current grid row into TId, which loads that row through
        /// TId_TextChanged; no current row or a null cell throws and is ignored.
        /// </summary>
        private void Dg_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[(0)].Value.ToString();
            }
            catch { }
        }
        /// <summary>
        /// Same as Dg_KeyUp, for mouse selection.
        /// </summary>
        private void Dg_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[(0)].Value.ToString();
            }
            catch { }
        }
        /// <summary>
        /// Loads the row whose Id matches TId, or clears the fields for a new entry when none
        /// matches.
        /// </summary>
        private void TId_TextChanged(object sender, System.EventArgs e)
        {
            if (TId.Text.Trim() == "0")
            {
                // "0" is not a usable code; clearing the text raises this handler again with an
                // empty value.
                TId.Text = "";
            }
            else
            {
                // Same lookup as dgshow without Shomarea; the result stays in the field dtr for
                // Save's change comparison.
                dtr = ClsFunction.FunQry(false, "select * ,(select Name from Table_EP_Tarif where (FormName='انواع ادوات' and Id=Table_ER_Adavat.Noe and code_dy='" + ClsFunction.code_dy.Trim() + "'))As NoeTag,(select Name from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Adavat.LastName and Id= Table_ER_Adavat.Name and code_dy='" + ClsFunction.code_dy + "') )As NameTag,(select LastName from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Adavat.LastName and Id= Table_ER_Adavat.Name and code_dy='" + ClsFunction.code_dy + "'))As LastNameTag,(select CodeMelli from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Adavat.LastName and Id= Table_ER_Adavat.Name and code_dy='" + ClsFunction.code_dy + "')) As CodeMelliTag from Table_ER_Adavat where   Id='" + ClsFunction.toPersianSQL(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dtr.Rows.Count > 0)
                {
                    TCodeMelli.Text = dtr.Rows[dtr.Rows.Count - 1]["CodeMelliTag"].ToString();
                    TName.Text = dtr.Rows[dtr.Rows.Count - 1]["NameTag"].ToString();
                    TName.Tag = dtr.Rows[dtr.Rows.Count - 1]["Name"].ToString();
                    TLastName.Text = dtr.Rows[dtr.Rows.Count - 1]["LastNameTag"].ToString();
                    TLastName.Tag = dtr.Rows[dtr.Rows.Count - 1]["LastName"].ToString();
                    TShomare =dtr.Rows[dtr.Rows.Count - 1]["Shomare"].ToString();
                    // Shomare is expected in the "a,b,c" form Save writes; "12,A,345" fills the
                    // boxes with "12", "A" and "345".
                    string[] TSH = TShomare.Split(',');
                    TShomare1.Text = TSH[0].ToString();
                    TShomare2.Text = TSH[1].ToString();
                    TShomare3.Text = TSH[2].ToString();
                    TSharh.Text = dtr.Rows[dtr.Rows.Count - 1]["Sharh"].ToString();
                    TDate.Text = dtr.Rows[dtr.Rows.Count - 1]["DateSakht"].ToString();
                    TNoe.Text = dtr.Rows[dtr.Rows.Count - 1]["NoeTag"].ToString();
                    TNoe.Tag = dtr.Rows[dtr.Rows.Count - 1]["Noe"].ToString();
                    // Setting the text of the drop-down list selects the item with that text.
                    CoSukht.Text = dtr.Rows[dtr.Rows.Count - 1]["Sukht"].ToString();
                    ChGheyreFaal.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["GheyreFaal"]);

                    // A loaded row is view-only until Edit; TId stays enabled so another code can
                    // be typed, and Delete stays off until Edit turns it on.
                    TId.Enabled = true;
                    TLastName.Enabled = false;
                    TSharh.Enabled = false;
                    TShomare1.Enabled = false;
                    TShomare2.Enabled = false;
                    TShomare3.Enabled = false;
                    CoSukht.Enabled = false;
                    ChGheyreFaal.Enabled = false;
                    TDate.Enabled = false;
                    TNoe.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                }
                else
                {
                    // No row for this code: every input is cleared and enabled so the code can be
                    // entered as a new record.
                    TCodeMelli.Text = "";
                    TName.Text = "";
                    TName.Tag = "";
                    TLastName.Text = "";
                    TLastName.Tag = "";
                    TShomare1.Text = "";
                    TShomare2.Text = "";
                    TShomare3.Text = "";
                    TSharh.Text = "";
                    TDate.Text = "";
                    TNoe.Text = "";
                    TNoe.Tag = "";
                    CoSukht.SelectedIndex = -1;
                    ChGheyreFaal.Checked = false;

                    TId.Enabled = true;
                    TLastName.Enabled = true;
                    TSharh.Enabled = true;
                    TShomare1.Enabled = true;
                    TShomare2.Enabled = true;
                    TShomare3.Enabled = true;
                    CoSukht.Enabled = true;
                    ChGheyreFaal.Enabled = true;
                    TDate.Enabled = true;
                    TNoe.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                }
            }
        }
        /// <summary>
        /// The form has KeyPreview set, so these keys arrive here before the focused control
        /// handles them.
        /// </summary>
        private void Form_ER_Adavat_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Up)
            {
                // Up from the type field jumps back to the last-name field.
                if (TNoe.Focused)
                {
                    e.Handled = true ;
                    TLastName.Focus();
                    return;
                }
            }
            // Down or Return in TId moves on to the last-name field.
            if (e.KeyCode == Keys.Down || e.KeyCode == Keys.Return)
            {
                if (TId.Focused)
                {
                    e.Handled = true ;
                    TLastName.Focus();
                    return;
                }
            }
            // Close runs Form_ER_Adavat_FormClosing, which may hide the form instead; only when it
            // ended up hidden is its tab removed from the main form and its entries dropped from
            // Articles by title.
            if (e.KeyCode == Keys.Escape)
            {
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
            // Each shortcut acts only when the matching toolbar button is enabled, so keys follow
            // the same mode rules as the buttons.
            if (e.KeyCode == Keys.F2)
            {
                if (NewButton.Enabled)
                {
                    dgcount = 0;
                    Reset();
                }
                else
                {
                    return;
                }
            }
            if (e.KeyCode == Keys.F8)
            {
                if (EditButton.Enabled)
                {
                    Edit();
                }
                else
                {
                    return;
                }
            }
            // Same focus move as SaveButton_Click so Leave handlers fill the Tags first.
            if (e.KeyCode == Keys.F4)
            {
                if (SaveButton.Enabled)
                {
                    this.ActiveControl = BindingNavigator1;
                    SaveButton.Select();
                    Save();
                }
                else
                {
                    return;
                }
            }
            if (e.KeyCode == Keys.F5)
            {
                if (DeleteButton.Enabled)
                {
                    Delete();
                }
                else
                {
                    return;
                }
            }

        }
        /// <summary>
        /// F1 opens the shared family lookup form with Dgtype 9.
        /// </summary>
        private void TLastName_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.SForm_ER_Khanevar_F1.Dgtype = 9;
                Classfrm.SForm_ER_Khanevar_F1.ShowDialog();   
            }
        }


        /// <summary>
        /// Resolves a typed last name with a LIKE search inside this code_dy: one match fills the
        /// person fields and Tags, several open the lookup form with Dgtype 10, none shows an error
        /// and clears the field.
        /// </summary>
        private void TLastName_Leave(object sender, System.EventArgs e)
        {
            if (TLastName.Text.Trim() != "")
            {
                DataTable dt = new DataTable();
                dt = ClsFunction.FunQry(false, " select CodeMelli,Name,Id,LastName,CodeKhanevar from Table_ER_Khanevar_Afrad where LastName like N'%" + ClsFunction.toPersianSQL(TLastName.Text.Trim()) + "%' and code_dy='"+ClsFunction.code_dy+"'");
                if (dt.Rows.Count == 1)
                {
                    TCodeMelli.Text = dt.Rows[dt.Rows.Count - 1]["CodeMelli"].ToString();
                    TName.Text = dt.Rows[dt.Rows.Count - 1]["Name"].ToString();
                    // CodeKhanevar and the person Id go into the Tags; these are what Save writes
                    // to the LastName and Name columns.
                    TLastName.Tag = dt.Rows[dt.Rows.Count - 1]["CodeKhanevar"].ToString();
                    TLastName.Text = dt.Rows[dt.Rows.Count - 1]["LastName"].ToString();
                    TName.Tag = dt.Rows[dt.Rows.Count - 1]["Id"].ToString();
                }
                if (dt.Rows.Count > 1)
                {
                    // The picker is skipped when name and national code are already filled;
                    // TLastName_KeyUp clears them whenever the user types, so a fresh entry always
                    // reaches this check empty.
                    if (string.IsNullOrEmpty(TCodeMelli.Text.Trim()) || string.IsNullOrEmpty(TName.Text.Trim()))
                    {
                        Classfrm.SForm_ER_Khanevar_F1.Dgtype = 10;
                        Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
                        TLastName.Focus();
                    }
                }
                if (dt.Rows.Count < 1)
                {
                    if (TLastName.Text.Trim() != "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage((int)FarsiMessageBox.MsgBox.Buttons.OK, "لطفا نام خانوادگی را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        TLastName.Text = "";
                        TLastName.Focus();
                    }
                }
            }
        }

        /// <summary>
        /// Runs only when text was typed but no Id resolved, searching active types
        /// (Gheyrefaal='0') of this FormName and code_dy by LIKE: one match sets Text and Tag,
        /// several open the picker with formtype 9, none shows an error.
        /// </summary>
        private void TNoe_Leave(object sender, System.EventArgs e)
        {
            if (TNoe.Text.Trim() != "" && TNoe.Tag.ToString().Trim()=="")
            {
                DataTable dt = new DataTable();
                dt = ClsFunction.FunQry(false, " select Name,Id from Table_EP_Tarif where FormName =N'انواع ادوات' and Gheyrefaal='0' and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(TNoe.Text.Trim()) + "%' ");
                if (dt.Rows.Count == 1)
                {
                    TNoe.Text = dt.Rows[dt.Rows.Count - 1]["Name"].ToString();
                    TNoe.Tag = dt.Rows[dt.Rows.Count - 1]["Id"].ToString();
                }
                if (dt.Rows.Count > 1)
                {
                    Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "                                       انتخاب انواع ادوات";
                    Classfrm.SForm_EP_F1.Text = "انتخاب انواع ادوات";
                    Classfrm.SForm_EP_F1.formtype = 9;
                    Classfrm.SForm_EP_F1.ShowDialog();
                    TNoe.Focus();
                }
                if (dt.Rows.Count < 1)
                {
                    if (TNoe.Text.Trim() != "")
                    {

                        FarsiMessageBox.MsgBox.ShowMessage((int)FarsiMessageBox.MsgBox.Buttons.OK, "لطفا نوع ادوات را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        TNoe.Focus();
                        return;
                    }
                }
                if (TNoe.Text.Trim() == "")
                {
                    TNoe.Tag = "";
                }
                
            }
        }

        /// <summary>
        /// F1 opens the same picker with formtype 8 instead of the 9 used by TNoe_Leave.
        /// </summary>
        private void TNoe_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "                                         انتخاب انواع ادوات";
                Classfrm.SForm_EP_F1.Text = "انتخاب انواع ادوات";
                Classfrm.SForm_EP_F1.formtype = 8;
                Classfrm.SForm_EP_F1.ShowDialog();
            }
        }

        /// <summary>
        /// Closing has three outcomes: new-entry mode with unsaved input asks first; edit mode (TId
        /// disabled) refuses to close; otherwise the form resets and hides instead of closing.
        /// </summary>
        private void Form_ER_Adavat_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
        {
            if (TId.Enabled && SaveButton.Enabled)
            {
                // Of the three number boxes only TShomare1 is checked for unsaved input.
                if (TCodeMelli.Text.Trim() != "" || TName.Text.Trim() != "" || TLastName.Text.Trim() != "" || TNoe.Text.Trim() != "" || TSharh.Text.Trim() != "" || TShomare1.Text.Trim() != "" || TDate.Text.Trim() != "" || CoSukht.SelectedIndex !=-1)
                {
                    DialogResult dr;
                    dr = FarsiMessageBox.MsgBox.ShowMessage((int)FarsiMessageBox.MsgBox.Buttons.OK, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (dr != DialogResult .Yes)
                    {
                        e.Cancel = true;
                        return;
                    }
                }
            }
            // After a Yes on the prompt above control falls through here; TId is enabled in that
            // case, so the else branch hides the form.
            if (TId.Enabled==false)
            {
                FarsiMessageBox.MsgBox.ShowMessage((int)FarsiMessageBox.MsgBox.Buttons.OK, "کد " + TId.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
            }
            else
            {
                try
                {
                    for (int i = 0; i < Dg.RootTable.Columns.Count; i++)
                        Dg.FilterRow.Cells[i].Value = null;
                    Dg.RootTable.FilterCondition = null;
                }
                catch { }
                dgcount = 0;
                Reset();
                // The close is cancelled and the form hidden, so the same instance is reused the
                // next time it is shown.
                e.Cancel = true;
                this.Hide();
            }
        }
        private void NewButton_Click(object sender, System.EventArgs e)
        {
            dgcount = 0;
            Reset();
        }
        private void EditButton_Click(object sender, System.EventArgs e)
        {
            Edit();
        }
        /// <summary>
        /// Locks the loaded row for editing: a row already carrying Flag='1' is refused, otherwise
        /// Flag is set to '1' and the form switches to edit mode.
        /// </summary>
        public void Edit()
        {
            DataTable TestDataKhanevar = new DataTable();
            TestDataKhanevar = ClsFunction.FunQry(false, "select * from Table_ER_Adavat where  Id='" + ClsFunction.toPersianSQL(TId.Text.Trim()) + "' and Flag = '1' and code_dy='"+ClsFunction.code_dy+"'");
            if (TestDataKhanevar.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage((int)FarsiMessageBox.MsgBox.Buttons.OK, "کد  " + TId.Text.Trim() + " توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            DialogResult dr;
            dr = FarsiMessageBox.MsgBox.ShowMessage((int)FarsiMessageBox.MsgBox.Buttons.OK, "آیا می خواهید کد " + TId.Text.Trim() + "اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (dr != DialogResult.Yes)
            {
                return;
            }
            // The lock stays until Save's update writes Flag='0' or Delete removes the row; while
            // TId is disabled the form cannot be closed.
            ClsFunction.FunQry(false, "update Table_ER_Adavat set Flag='1' where Id='" + ClsFunction.toPersianSQL(TId.Text.Trim()) + "' and  code_dy='"+ClsFunction.code_dy+"'");
           
            // Disabling TId sends Save to its update branch, and disabling Dg stops grid clicks
            // from changing TId mid-edit.
            TId.Enabled = false;
            TNoe.Enabled = true;
            TShomare1.Enabled = true;
            TShomare2.Enabled = true;
            TShomare3.Enabled = true;
            TSharh.Enabled = true;
            ChGheyreFaal.Enabled = true;
            CoSukht.Enabled = true;
            Dg.Enabled = false;
            TDate.Enabled = true;
            TLastName.Enabled = true;
            TLastName.Focus();
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false ;
            EditButton.Enabled = false;
         
        }

        private void DeleteButton_Click(object sender, System.EventArgs e)
        {
            Delete();
        }
        /// <summary>
        /// Deletes the current code unless Table_AR_Mohasebe_ZirList has a row with CodeZamin '-1'
        /// and CodeAmOm equal to it, then removes its attachments and logs the deletion.
        /// </summary>
        public void Delete()
        {

            DataTable TestMohasebeZirList = new DataTable();
            TestMohasebeZirList= ClsFunction.FunQry(false, " select Id from Table_AR_Mohasebe_ZirList where CodeZamin='-1' and CodeAmOm='" + ClsFunction.toPersianSQL(TId.Text.Trim()) + "' and code_dy='"+ClsFunction.code_dy+"'");
 
            if (TestMohasebeZirList.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage((int)FarsiMessageBox.MsgBox.Buttons.OK, "کد " + TId.Text.Trim() + " در فرم های دیگر استفاده شده است و قابل حذف نمیباشد ", "خطا",  "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                
                return;
            }

            DialogResult dr;
            dr = FarsiMessageBox.MsgBox.ShowMessage((int)FarsiMessageBox.MsgBox.Buttons.OK, " آیا می خواهید کد" + TId.Text.Trim() + "حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (dr != DialogResult.Yes)
            {
                TLastName.Focus();
                return;
            }
            ClsFunction.FunQry(false, "delete from Table_ER_Adavat  where Id='" + ClsFunction.toPersianSQL(TId.Text.Trim()) + "' and  code_dy='"+ClsFunction.code_dy+"'");
            // Attachments are found by this form's title and the code as CodeRadif, the same
            // values toolStripButton1_Click passes to Miritor.set_data.
            ClsFunction.FunQry(false, "delete from Table_P_zamayem where code_dy='" + ClsFunction.code_dy + "' and FrmName=N'" + ClsFunction.toPersianSQL(this.Text.Trim()) + "' and CodeRadif='" + ClsFunction.toPersianSQL(TId.Text.Trim()) + "'");
            // The log text is built after the delete from the values still on the form, before
            // Reset clears them.
            Sharh_Save_Delete();
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), "کد:" + TId.Text.Trim() + "," + Sharh_save_delete, "");
            Sharh_save_delete = "";
            dgcount = 0;
            Reset();
        }
        /// <summary>
        /// Any key other than Return, arrows, F12 or F2 means the last name was edited, so the
        /// resolved person and its Tags are cleared and TLastName_Leave resolves it again.
        /// </summary>
        private void TLastName_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return && e.KeyCode != Keys.Down && e.KeyCode != Keys.Up && e.KeyCode != Keys.Right && e.KeyCode != Keys.Left && e.KeyCode != Keys.F12 && e.KeyCode != Keys.F2)
            {

                TName.Text = "";
                TName.Tag = "";
                TCodeMelli.Text = "";
                TLastName.Tag = "";
            }
        }

        /// <summary>
        /// Same rule for the type field: editing clears the Tag so TNoe_Leave looks the text up
        /// again.
        /// </summary>
        private void TNoe_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
             
        if (e.KeyCode != Keys.Return && e.KeyCode != Keys.Down && e.KeyCode != Keys.Up && e.KeyCode != Keys.Right && e.KeyCode != Keys.Left && e.KeyCode != Keys.F12 && e.KeyCode != Keys.F2)
            {

                TNoe.Tag = "";
            }

        }



        /// <summary>
        /// Return or Down in the last field leaves for the toolbar, which also fires any pending
        /// Leave handler.
        /// </summary>
        private void TSharh_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)                             
                this.ActiveControl = BindingNavigator1;
        }

        /// <summary>
        /// Return or Down moves on to the date; Up goes back to the type field.
        /// </summary>
        private void CoSukht_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)                             
                TDate.Focus();
            if (e.KeyCode == Keys.Up)
                TNoe.Focus();
        }
       

    

        /// <summary>
        /// Writes the grid's contents to the chosen .xlsx file; creation errors show a message and
        /// stop, and the file is opened afterwards only when Table_TanZimat_deh has a row with
        /// ShowExcel='1'.
        /// </summary>
        private void ExportExcelButton_Click(object sender, EventArgs e)
        {
            string savelocation = string.Empty;
            SaveFileDialog savefil = new SaveFileDialog();
            savefil.Filter = "Excel files |*.xlsx";
            savefil.FilterIndex = 2;
            savefil.RestoreDirectory = true;
            savefil.FileName = this.Text;
            if (savefil.ShowDialog() == DialogResult.OK)
            {
                savelocation = savefil.FileName;
                try
                {
                    CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), savelocation);
                }
                catch (Exception ex)
                {
                    FarsiMessageBox.MsgBox.ShowMessage((int)FarsiMessageBox.MsgBox.Buttons.OK, "خطا در ایجاد فایل اکسل: " + ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
   

                try
                {
                    DataTable dt = new DataTable();
                    dt = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (dt.Rows.Count > 0)
                    {
                        // Failures from the settings query or from opening the file are ignored;
                        // the file has already been written.
                        System.Diagnostics.Process.Start(savelocation);
                    }
                }
                catch
                { 
                }
            }
        }

        /// <summary>
        /// Puts the cursor on the last-name field each time the form is shown or hidden.
        /// </summary>
        private void Frm_ER_Adavat_VisibleChanged(object sender, EventArgs e)
        {
            
                TLastName.Focus();
                
        }

        /// <summary>
        /// Fills Miritor.set_data for the attachments dialog: no code means HasId false; with a
        /// code, OnlyShow is true while a row is only viewed (Edit enabled), and HasRecordInDb is
        /// true only in edit mode when TId is disabled.
        /// </summary>
        private void toolStripButton1_Click(object sender, EventArgs e)
        {
            Miritor.set_data.code_dy = ClsFunction.code_dy.Trim();
            Miritor.set_data.FrmName = this.Text.Trim();
            if (TId.Text.Trim() == "")
            {
                Miritor.set_data.CodeRadif = "";
                Miritor.set_data.HasId = false;
                Miritor.set_data.OnlyShow = false;
            }
            else
            {
                Miritor.set_data.CodeRadif = TId.Text.Trim();
                Miritor.set_data.HasId = true;

                if (EditButton.Enabled)
                {
                    Miritor.set_data.OnlyShow = true;
                }
                else
                {
                    Miritor.set_data.OnlyShow = false;
                }

                if (TId.Enabled)
                {
                    Miritor.set_data.HasRecordInDb = false;
                }
                else
                {
                    Miritor.set_data.HasRecordInDb = true;
                }
            }
            Miritor.set_data.sharh = "";
            Miritor.set_data.SFormZamayem.ShowDialog();
        }

        /// <summary>
        /// Inserts a row under the next MaxId from the current fields with an empty Sukht, then
        /// puts the form in edit mode on that Id; the later Save therefore updates this row rather
        /// than inserting another. Flag stays '0' here.
        /// </summary>
        public void CreateCodeForZamayem()
        {
            idafradForZamayem = ClsFunction.MaxId("Table_ER_Adavat", TId.Text.Trim(), "");
            TShomare = TShomare1.Text.Trim() + "," + TShomare2.Text.Trim() + "," + TShomare3.Text.Trim();
            ClsFunction.FunQry(false, " insert into Table_ER_Adavat(Id,code_dy,Sharh,Noe,Flag,GheyreFaal,Shomare,DateSakht,Name,Sukht,LastName)" +
                                             " values ('" + idafradForZamayem + "','" + ClsFunction.code_dy.Trim() + "',N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "','" + TNoe.Tag.ToString() + "','0',"
                                             + " '" + ChGheyreFaal.Checked + "',N'" + ClsFunction.toPersianSQL(TShomare.ToString()) + "',N'" + ClsFunction.toPersianSQL(TDate.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TName.Tag.ToString()) + "',"
                                             + "N'',N'" + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "')");
            // Setting TId raises TId_TextChanged, which loads the new row and disables the inputs;
            // the lines after it must come later to re-enable them and disable TId.
            TId.Text = idafradForZamayem;

            TId.Enabled = false;
            TNoe.Enabled = true;
            TShomare1.Enabled = true;
            TShomare2.Enabled = true;
            TShomare3.Enabled = true;
            TSharh.Enabled = true;
            ChGheyreFaal.Enabled = true;
            CoSukht.Enabled = true;
            Dg.Enabled = false;
            TDate.Enabled = true;
            TLastName.Enabled = true;
            TLastName.Focus();
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            Miritor.set_data.CodeRadif = TId.Text.Trim();
            Miritor.set_data.HasId = true;
            Miritor.set_data.HasRecordInDb = true;
        }
        /// <summary>
        /// F1 sets the calriro settings and calls Lode, then Reset refreshes TDeh and the grid from
        /// the ClsFunction values current after Lode returns.
        /// </summary>
        private void TDeh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                calriro.set_narmafzar.NoeMali = 3;
                calriro.set_data.NoeBarname = "Dehyari";
                calriro.set_data.Lode();
                Reset();
            }
        }

        /// <summary>
        /// Same as F1 in TDeh.
        /// </summary>
        private void ButtonX5_Click(object sender, EventArgs e)
        {
            calriro.set_narmafzar.NoeMali = 3;
            calriro.set_data.NoeBarname = "Dehyari";
            calriro.set_data.Lode();
            Reset();
        }

    }
}
