/*
 * Drives a household entry screen for the current ClsFunction.code_dy. The grid lists each
 * household's head row from View_Khanevar with a live-member count, and the lower panel edits one
 * Table_ER_Khanevar row chosen by the id in TId. Typing or picking an id runs TId_TextChanged,
 * which loads the row into the fields and into dtr; the toolbar buttons, F-keys and ButtonX5 then
 * insert, edit, save and delete through ClsFunction.FunQry, with SQL built from the fields and
 * quoted by SqlText. Edit sets Flag '1' and Save sets it back to '0', while ButtonX5, Save and
 * Delete pass a change description to ClsFunction.Amalkard. A disabled TId marks an insert or edit
 * in progress and blocks closing; other handlers import households and members from Excel and
 * export to Excel.
 */
using System;
using System.Timers;
using System.Collections.Generic;
using System.IO;
using System.Net.NetworkInformation;
using System.Windows.Forms;
using System.Diagnostics;
using System.Media;
using System.Data;
using System.Drawing.Printing;
using System.Security.Cryptography;
using System.Security.Principal;
using DevComponents.DotNetBar.Rendering;
using ZXing;
using ZXing.Common;
using System.Linq;
using ZXing.QrCode.Internal;
using System.Drawing.Drawing2D;
using System.Data.OleDb;

namespace Bravara
{ 
    public partial class Frm_ER_Khanevar
    {
        /// <summary>
        /// Chooses which grid row dgShow selects after a reload: Save sets 1 so the last row is
        /// selected, while New, Delete, F2 and closing set 0 before calling Reset.
        /// </summary>
        public int dgcount = 0;
        /// <summary>
        /// Holds the last Table_ER_Khanevar query made by TId_TextChanged for the current id. Save
        /// compares the edited fields with its last row to build the change description, so it must
        /// have been loaded for the same id before Save reaches that comparison.
        /// </summary>
        DataTable dtr = new DataTable();
        /// <summary>
        /// Description text built by Sharh_Save_Delete from the current field values. Each caller
        /// passes it to Amalkard and then clears it, so an old description is not appended to a
        /// later entry.
        /// </summary>
        string ShartHazf = "";
        public Frm_ER_Khanevar()
        {
            InitializeComponent();
         
        }

        /// <summary>
        /// Opens the member dialog for the household in TId. If the household row is not stored
        /// yet, it is inserted first so that the members have a household to belong to. Three cases
        /// are handled: id present and found, id present but not found, and id empty.
        /// </summary>
        private void ButtonX5_Click(object sender, EventArgs e)
        {
            if (TId.Text.Trim() != "")
            {
                DataTable dt1 = new DataTable();
                // The lookup is limited to the current code_dy; the same Id stored under another
                // code_dy does not count here.
                dt1 = ClsFunction.FunQry(false, "select Id from  Table_ER_Khanevar where Id='" + SqlText(TId.Text.Trim()) + "' and code_dy ='"+ClsFunction.code_dy.Trim()+"'");

                if (dt1.Rows.Count > 0)
                {
                    // Existing household: the dialog only needs the household code, so nothing is
                    // written and the screen's button states stay as they are.
                    Classfrm.SForm_ER_Khanevar_Afrad.CodeKhanevar = Convert.ToInt32(TId.Text.Trim());
                    Classfrm.SForm_ER_Khanevar_Afrad.ShowDialog();
                }
                else
                {

                    // The new row's Id comes from ClsFunction.MaxId rather than from TId, and Flag
                    // starts at '0' so Edit will not refuse it. The Saken value is the text of the
                    // bool, True or False.
                    ClsFunction.FunQry(false, "insert into Table_ER_Khanevar(Id,code_dy,Saken,Phone,Khiaban,Kuche,Pelak,CodePosti,Address,Flag) values('" + ClsFunction.MaxId("Table_ER_Khanevar", TId.Text.Trim(), "") + "','" + ClsFunction.code_dy.Trim() + "','" + ChSaken.Checked + "','" + SqlText(TPhone.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TKhiaban.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TKuche.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TPelak.Text.Trim()) + "',N'" +ClsFunction.toPersianSQL( TCodePosti.Text.Trim()) + "',N'" +ClsFunction.toPersianSQL( TAddress.Text.Trim()) + "','0')");
                    // Builds the description from the fields before anything is cleared, so the
                    // Amalkard entry below holds the inserted values.
                    Sharh_Save_Delete();

                    // Records the insert. The time part is built from unpadded numbers, so
                    // 09:05:03 becomes 9:5:3. The code passed is MaxId minus one, which the code
                    // takes as the Id just inserted, so this call has to come after the insert.
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), "کد" + (Convert.ToInt32(ClsFunction.MaxId("Table_ER_Khanevar", TId.Text.Trim(), "")) - 1) + "," + ShartHazf, "");
                    ShartHazf = "";

                    // A disabled TId is the in-progress state: FormClosing refuses to close and
                    // TId_TextChanged stops reloading the fields, until Reset enables it again.
                    TId.Enabled = false;
                    Classfrm.SForm_ER_Khanevar_Afrad.CodeKhanevar = Convert.ToInt32(TId.Text.Trim());

                    // Locks the grid and New/Edit so another household cannot be picked while this
                    // one is pending; Delete stays enabled so the new household can be removed.
                    Dg.Enabled = false;
                    EditButton.Enabled = false;
                    NewButton.Enabled = false;
                    DeleteButton.Enabled = true;
                    Classfrm.SForm_ER_Khanevar_Afrad.ShowDialog();
                }
            }
            else if (TId.Text.Trim() == "")
            {
                // Empty id: the same insert as above, with the Id taken from MaxId.
                ClsFunction.FunQry(false, "insert into Table_ER_Khanevar(Id,code_dy,Saken,Phone,Khiaban,Kuche,Pelak,CodePosti,Address,Flag) values('" + ClsFunction.MaxId("Table_ER_Khanevar", TId.Text.Trim(), "") + "','" + ClsFunction.code_dy.Trim() + "','" + ChSaken.Checked + "','" + SqlText(TPhone.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TKhiaban.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TKuche.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TPelak.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TCodePosti.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TAddress.Text.Trim()) + "','0')");
                Sharh_Save_Delete();

                ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), "کد" + (Convert.ToInt32(ClsFunction.MaxId("Table_ER_Khanevar", TId.Text.Trim(), "")) - 1) + "," + ShartHazf, "");
                ShartHazf = "";
                TId.Enabled = false;
                // Writes the new Id back into TId. Example: if MaxId now gives 42, TId shows 41.
                // Because TId is already disabled, the TextChanged handler refreshes dtr but
                // leaves the typed fields untouched.
                TId.Text = (Convert.ToInt32(ClsFunction.MaxId("Table_ER_Khanevar", TId.Text.Trim(), "")) - 1).ToString();
               
                Classfrm.SForm_ER_Khanevar_Afrad.CodeKhanevar =Convert.ToInt32( TId.Text.Trim());

                Dg.Enabled = false;
                EditButton.Enabled = false;
                NewButton.Enabled = false;
                DeleteButton.Enabled = true;
                Classfrm.SForm_ER_Khanevar_Afrad.ShowDialog();
            }
        }

        /// <summary>
        /// Keyboard movement from the check box: Enter or Down goes to the phone box, Up goes back
        /// to the id box.
        /// </summary>
        private void ChSaken_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Down)
            {
                TPhone.Focus();
            }
            if (e.KeyCode == Keys.Up)
            {
                TId.Focus();
            }
               

        }
        /// <summary>
        /// Each time the form is shown, a view entry with an empty description goes to Amalkard and
        /// the screen is reset to an empty new entry.
        /// </summary>
        private void Form_ER_Khanevar_Shown(object sender, EventArgs e)
        {
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", this.Text.Trim(), "", "");
            
            Reset();
        }

        /// <summary>
        /// Returns the screen to new-entry mode: clears the grid filter and every field, sets the
        /// button states and reloads the grid. Callers set dgcount beforehand to pick the row
        /// dgShow selects.
        /// </summary>
        public void Reset()
        {
            // Shows ClsFunction.Name_dy, so after a selection through TDeh or buttonX1 the box
            // follows the current value.
            TDeh.Text = ClsFunction.Name_dy;
            try
            {
                // Any exception from clearing the filter is ignored so the reset still continues.
                Dg.RootTable.FilterCondition  = null;

            }
            catch
            { }

            // Setting TId to empty runs TId_TextChanged with an empty id. Reset does not enable
            // the address fields itself; they become editable again only through that handler's
            // no-match branch or through Edit.
            TId.Text = "";
            ChSaken.Checked = true;
            TPhone.Text = "";
            TKhiaban.Text = "";
            TKuche.Text = "";
            TPelak.Text = "";
            TAddress.Text = "";
            TCodePosti.Text = "";
          
                // New-entry state: id, New and Save are on, Edit and Delete are off, and ButtonX5
                // stays off until one of the address fields gets text.
                TId.Enabled = true;
                NewButton.Enabled = true;
                EditButton.Enabled = false;
                SaveButton.Enabled = true;
                DeleteButton.Enabled = false;
                ButtonX5.Enabled = false;

            Dg.Enabled = true;
            dgShow();
            TPhone.Focus();
           
        }
        /// <summary>
        /// Reloads the grid from View_Khanevar for the current code_dy, one row per household head
        /// (Sarparast '1'), with an extra count column.
        /// </summary>
        public void dgShow()
        {
         

            DataTable dt = new DataTable();
            // The count subquery counts members with the same CodeKhanevar and code_dy whose Fot
            // is '0'. Example: a household with four members, one of them with Fot '1', shows 3.
            dt = ClsFunction.FunQry(false, "select *, (SELECT  COUNT(CodeMelli) AS Expr1 FROM Table_ER_Khanevar_Afrad  WHERE (CodeKhanevar = View_Khanevar.CodeKhanevar and Fot='0' and code_dy='" + ClsFunction.code_dy + "')) AS count from View_Khanevar where code_dy ='" + ClsFunction.code_dy.Trim() + "'  and Sarparast='1'");
            try
            {
                // The old source is detached first; any exception from this is ignored.
                Dg.DataSource = null;
            }
            catch
            { }
            Dg.DataSource = dt;
            // The grid is read-only; all changes go through the panel below it.
            Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;

            // After Save (dgcount 1) the last row is selected; any exception, for example with no
            // rows, is ignored.
            if (dgcount == 1)
            {               
               
                    try
                    {
                        Dg.Row = Dg.RowCount - 1;           

                    }
                    catch { }
            }
            // After New, Delete or closing (dgcount 0) the row is set to -3, again ignoring any
            // exception.
            if (dgcount == 0)
            {
                try
                {
                    Dg.Row = -3;

                }
                catch { }

            }
        }

        private void SaveButton_Click(object sender, EventArgs e)
        {
            Save();
        }
        /// <summary>
        /// Validates and saves the household in TId. Three checks run in order: a 9-digit limit
        /// guard, at least one address field filled, and a head member stored for the household.
        /// Only after these does it ask for confirmation and update the row.
        /// </summary>
        public void Save()
        {
          

            DataTable dt = new DataTable();

            // A blank id cannot be saved when a member row with Id 999999999, the largest 9-digit
            // value, exists for this code_dy.
            dt = ClsFunction.FunQry(false, "select Id from Table_ER_Khanevar_Afrad where  Id ='999999999' and code_dy='"+ClsFunction.code_dy+"' ");
            if ( dt.Rows.Count > 0 && string.IsNullOrEmpty(TId.Text.Trim()))
            {

                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error);

            }
            else if (string.IsNullOrEmpty(TPhone.Text.Trim()) && string.IsNullOrEmpty(TPelak.Text.Trim()) && string.IsNullOrEmpty(TKhiaban.Text.Trim()) && string.IsNullOrEmpty(TKuche.Text.Trim()) && string.IsNullOrEmpty(TCodePosti.Text.Trim()) && string.IsNullOrEmpty(TAddress.Text.Trim()))
            {
                // All six address fields are empty: the save is refused and focus goes to the full
                // address box.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا آدرس را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error);
                TAddress.Focus();
            }
            else
            {




                DataTable dt1 = new DataTable();
                // A household can be saved only after a member with Sarparast '1' has been entered
                // through the member dialog, which is why focus is sent to ButtonX5 on failure.
                dt1 = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where code_dy ='" + ClsFunction.code_dy.Trim() + "' and CodeKhanevar='" + SqlText(TId.Text.Trim()) + "' and Sarparast ='1'");
                if (dt1.Rows.Count < 1)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "برای این خانوار سرپرست ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    ButtonX5.Focus();
                }
                else
                {


                    // Answering No leaves the fields, the Flag and the button states unchanged.
                    DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                    if (result == DialogResult.Yes)
                    {

                        DataTable dtt = new DataTable();

                        // This query runs before the update on purpose. The update sets Flag to
                        // '0', so querying afterwards would find the row whenever it exists. A
                        // match means the row is not marked by Edit, for example a row just
                        // inserted by ButtonX5; no match means Edit set Flag '1'.
                        dtt = ClsFunction.FunQry(false, "select Id from Table_ER_Khanevar where Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy.Trim() + "' and Flag='0'");

                        // Writes every field back and sets Flag to '0', which lets a later Edit
                        // open the row again.
                        ClsFunction.FunQry(false, " update Table_ER_Khanevar set Saken = '" + ChSaken.Checked + "', Phone = '" + SqlText(TPhone.Text.Trim()) + "', Flag = '0', Khiaban = N'" + ClsFunction.toPersianSQL(TKhiaban.Text.Trim()) + "', Kuche = N'" + ClsFunction.toPersianSQL(TKuche.Text.Trim()) + "' ,Pelak=N'" + ClsFunction.toPersianSQL(TPelak.Text.Trim()) + "', CodePosti='" + SqlText(TCodePosti.Text.Trim()) + "' ,Address = N'" + ClsFunction.toPersianSQL(TAddress.Text.Trim()) + "' where Id = '" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy.Trim() + "' ");
                        if (dtt.Rows.Count > 0)
                        {
                            // Row not opened through Edit: the full field list from
                            // Sharh_Save_Delete goes to Amalkard.
                            Sharh_Save_Delete();
                            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), "کد:" + TId.Text + "," + ShartHazf, "");
                            ShartHazf = "";
                        }
                        else
                        {
                            // Row opened through Edit: only fields that differ from dtr, the
                            // values read when the id was loaded, are listed. Example: if only the
                            // phone changed from 1111 to 2222, the phone label with :2222 is
                            // passed to Amalkard; if nothing differs, no entry is made.
                            string s1 = "";

                            if (TPhone.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Phone"].ToString())
                            {
                                s1 = "تلفن:" + TPhone.Text.Trim() + ",";
                            }

                            if (TKhiaban.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Khiaban"].ToString())
                            {
                                s1 = s1 + "خیابان:" + TKhiaban.Text.Trim() + ",";
                            }

                            if (TPelak.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Pelak"].ToString())
                            {
                                s1 = s1 + "پلاک:" + TPelak.Text.Trim() + ",";
                            }

                            if (TCodePosti.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["CodePosti"].ToString())
                            {
                                s1 = s1 + "کدپستی:" + TCodePosti.Text.Trim() + ",";
                            }

                            if (TKuche.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Kuche"].ToString())
                            {
                                s1 = s1 + "کوچه:" + TKuche.Text.Trim() + ",";
                            }

                            if (TAddress.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Address"].ToString())
                            {
                                s1 = s1 + "آدرس:" + TAddress.Text.Trim() + ",";
                            }

                            if (ChSaken.Checked != Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["Saken"]))
                            {
                                s1 = ChSaken.Checked.ToString();
                            }
                          
                            if (s1.Trim() != "")
                            {
                                ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), "", "کد" + TId.Text + "," + s1);
                            }
                            s1 = "";
                        }
                        // Save sets dgcount to 1 so that the reload inside Reset selects the last
                        // grid row.
                        dgcount = 1;

                        Reset();
                    }
                }

          
            }
        }
        /// <summary>
        /// Moving with the keyboard copies the first cell of the current row into TId, and
        /// TId_TextChanged then loads that household. Errors when no row is current are ignored.
        /// </summary>
        private void Dg_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }

        }

        /// <summary>
        /// Clicking the grid does the same as the key handler: the first cell of the current row
        /// goes into TId.
        /// </summary>
        private void Dg_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            { }

        }

        /// <summary>
        /// Loads the household for the typed or selected id. A value of 0 is cleared, which runs
        /// this handler again with an empty id.
        /// </summary>
        private void TId_TextChanged(object sender, EventArgs e)
        {

            if (TId.Text.Trim() == "0")
            {
                TId.Text = "";
            }
            else
            {
             
                  // The result stays in dtr for Save's comparison; when several rows match, the
                  // last one is used everywhere.
                  dtr = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar where  Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy.Trim() + "'");
                    if (dtr.Rows.Count > 0)
                    {
                        // Fields are filled only while TId is enabled. During an insert or edit
                        // TId is disabled, so changing its text does not overwrite what the user
                        // typed.
                        if (TId.Enabled == true)
                        {
                           
                            TKhiaban.Text = dtr.Rows[dtr.Rows.Count - 1]["Khiaban"].ToString();
                            TKuche.Text = dtr.Rows[dtr.Rows.Count - 1]["Kuche"].ToString();
                            TPelak.Text = dtr.Rows[dtr.Rows.Count - 1]["Pelak"].ToString();
                            TPhone.Text = dtr.Rows[dtr.Rows.Count - 1]["Phone"].ToString();
                            TCodePosti.Text = dtr.Rows[dtr.Rows.Count - 1]["CodePosti"].ToString();
                            ChSaken.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["Saken"]);
                            TAddress.Text = dtr.Rows[dtr.Rows.Count - 1]["Address"].ToString();
                          
                                // A loaded household is shown read-only. Editing needs Edit, which
                                // unlocks these fields again, while ButtonX5 opens its members.
                                TKhiaban.Enabled = false;
                                TKuche.Enabled = false;
                                TPelak.Enabled = false;
                                TPhone.Enabled = false;
                                TCodePosti.Enabled = false;
                                ChSaken.Enabled = false;
                                TAddress.Enabled = false;
                                SaveButton.Enabled = false;
                                EditButton.Enabled = true;
                                ButtonX5.Enabled = true;
                           
                        }
                    }
                    else
                    {
                        // Unknown id: the panel becomes a blank, editable new entry. Clearing the
                        // fields fires their TextChanged handlers, and the explicit ButtonX5
                        // setting below is what finally applies.
                        TKhiaban.Text = "";
                        TKuche.Text = "";
                        TPelak.Text = "";
                        TPhone.Text = "";
                        TCodePosti.Text = "";
                        ChSaken.Checked =true ;
                        TAddress.Text = "";
                      
                            TKhiaban.Enabled = true;
                            TKuche.Enabled = true;
                            TPelak.Enabled = true;
                            TPhone.Enabled = true;
                            TCodePosti.Enabled = true;
                            ChSaken.Enabled = true;
                            TAddress.Enabled = true;
                            SaveButton.Enabled = true;
                            EditButton.Enabled = false;
                            ButtonX5.Enabled = false;
                        
                    }
            }

        }

        /// <summary>
        /// New resets with dgcount 0, so the grid does not jump to its last row.
        /// </summary>
        private void NewButton_Click(object sender, EventArgs e)
        {
            dgcount = 0;
            Reset();
        }

        private void EditButton_Click(object sender, EventArgs e)
        {
            Edit();
        }
        /// <summary>
        /// Opens the household in TId for editing. A stored Flag of '1' means the row is already
        /// open for editing, so the request is refused. Otherwise Flag is set to '1' before the
        /// fields are unlocked, and only Save sets it back to '0'.
        /// </summary>
        public void Edit()
        {

            DataTable dt1 = new DataTable();
            dt1 = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar where Id='" + SqlText(TId.Text.Trim()) + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy.Trim() + "'");
            if (dt1.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد  " + TId.Text.Trim() + " توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {

                DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد " + TId.Text.Trim() + "اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (result == DialogResult.Yes)
                {

                    ClsFunction.FunQry(false, "update Table_ER_Khanevar set Flag='1' where Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy.Trim() + "'");
                    // TId is disabled for the edit, so FormClosing refuses to close until Save or
                    // Delete runs Reset.
                    TId.Enabled = false;
                    TKhiaban.Enabled = true;
                    TKuche.Enabled = true;
                    TPelak.Enabled = true;
                    TPhone.Enabled = true;
                    TCodePosti.Enabled = true;
                    ChSaken.Enabled = true;
                    TAddress.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    DeleteButton.Enabled = true;
                    NewButton.Enabled = false;

                    // The grid is locked so that picking another row cannot change TId during the
                    // edit.
                    Dg.Enabled = false;
                    TPhone.Focus();
                }
            }
        }

        private void DeleteButton_Click(object sender, EventArgs e)
        {
            Delete();
        }
        /// <summary>
        /// Deletes the household in TId together with its members and related rows, unless the id
        /// is used in another table.
        /// </summary>
        public void Delete()
        {

            DataTable dt1 = new DataTable();
            // The UNION looks for the id in one column of each of six other tables within this
            // code_dy; any match blocks the delete.
            dt1 = ClsFunction.FunQry(false, "select Id from Table_ER_Zamin where code_dy='" + ClsFunction.code_dy + "' and LastName='" + SqlText(TId.Text.Trim()) + "' UNION select Id from Table_ER_Amaken_Om where code_dy='" + ClsFunction.code_dy + "' and LastNameMasul='" + SqlText(TId.Text.Trim()) + "' UNION select Id from Table_ER_Amaken_Kh where code_dy='" + ClsFunction.code_dy + "' and LastNameMalekM='" + SqlText(TId.Text.Trim()) + "' UNION select Id from Table_ER_Zamin_Sanad where code_dy='" + ClsFunction.code_dy + "' and LastName='" + SqlText(TId.Text.Trim()) + "'   UNION select Id from Table_ER_Adavat where code_dy='" + ClsFunction.code_dy + "' and LastName='" + SqlText(TId.Text.Trim()) + "'  UNION select Id from Table_ER_Parvane where code_dy='" + ClsFunction.code_dy + "' and LastName='" + SqlText(TId.Text.Trim()) + "' ");
            if (dt1.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + TId.Text.Trim() + " در فرم های دیگر استفاده شده است و قابل حذف نمیباشد ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {



                DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "درصورت حذف این خانوار اطلاعات افراد خانوار نیز حذف خواهد شد آیا می خواهید کد " + TId.Text.Trim() + " حذف شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (result == DialogResult.Yes)
                {
                    // The member form's household code is set to 0 first, so it no longer points
                    // at the household being removed.
                    Classfrm.SForm_ER_Khanevar_Afrad.CodeKhanevar = 0;
                    // Members are removed before the household row.
                    ClsFunction.FunQry(false, "delete from Table_ER_Khanevar_Afrad where CodeKhanevar='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy.Trim() + "'");
                    ClsFunction.FunQry(false, "delete from Table_ER_Khanevar where Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy.Trim() + "'");
                    // Also removes Table_P_zamayem rows of the member form for this household.
                    // CodeRadif LIKE 'id/%' matches codes that start with the id and a slash, so
                    // id 15 matches 15/1 and 15/20 but not 150/1.
                    ClsFunction.FunQry(false, "delete from Table_P_zamayem where code_dy='" + ClsFunction.code_dy + "' and FrmName=N'" + ClsFunction.toPersianSQL("مشخصات افراد خانواده")+"' and CodeRadif like N'"+SqlText(TId.Text.Trim())+"/%'");
                    // The description is built before Reset clears the fields, so the Amalkard
                    // entry holds the deleted values.
                    Sharh_Save_Delete();

                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), "کد:" + TId.Text.Trim()+","+ShartHazf, "");
                    ShartHazf = "";
                    dgcount = 0;
                    Reset();
                    
                }
            }
        }
        /// <summary>
        /// Closing never disposes this form. After the checks it cancels the close and hides the
        /// form, so the same instance can be shown again.
        /// </summary>
        private void Form_ER_Khanevar_FormClosing(object sender, FormClosingEventArgs e)
        {
            // New-entry mode with unsaved text: the user is asked, and any answer other than Yes
            // cancels the close.
            if (TId.Enabled == true && SaveButton.Enabled == true)
            {
                if (TPhone.Text.Trim() != "" || TKhiaban.Text.Trim() != "" || TKuche.Text.Trim() != "" || TCodePosti.Text.Trim() != "" || TPelak.Text.Trim() != "" || TAddress.Text.Trim() != "")
                {
                    DialogResult result1 = FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                    if (result1 != DialogResult.Yes)
                    {
                        e.Cancel = true;
                        return;
                    }
                }
            }
            // A disabled TId means an insert from ButtonX5 or an Edit is still open, so closing is
            // refused until it is saved or deleted.
            if (TId.Enabled == false)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + TId.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error);
                e.Cancel = true;
            }
            else
            {
                try
                {
                    // Clears every filter-row cell and the filter so the grid opens unfiltered
                    // next time; errors are ignored.
                    for (int i = 0; i < Dg.RootTable.Columns.Count; i++)
                        Dg.FilterRow.Cells[i].Value = null;
                    Dg.RootTable.FilterCondition = null;	

                }
                catch
                { }

                dgcount = 0;
                Reset();
                // If the form held in Classfrm.SForm_ER_Khanevar_F1 is visible, its grid is
                // reloaded through Dgshow.
                if (Classfrm.SForm_ER_Khanevar_F1.Visible == true)
                {
                    Classfrm.SForm_ER_Khanevar_F1.Dgshow();
                }
                e.Cancel = true;
                Hide();
            }
        }

        /// <summary>
        /// Form-level shortcuts, received first because KeyPreview is set: Escape closes, F2 starts
        /// a new entry, F8 edits, F4 saves and F5 deletes. Each function key acts only when the
        /// matching button is enabled.
        /// </summary>
        private void Form_ER_Khanevar_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape)
            {
                // Escape first closes the Classfrm.F1Form_ER_Khanevar window if it is visible,
                // leaving this form open.
                if (Classfrm.F1Form_ER_Khanevar.Visible)
                {
                    Classfrm.F1Form_ER_Khanevar.Close();
                }
                else
                {
                    // Close passes through FormClosing, which may cancel. The main window's tab
                    // page and the Articles entries with this title are removed only if the form
                    // really became hidden.
                    this.Close();
                    try
                    {
                        if (this.Visible != true)
                        {

                            Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[this.Text.Trim()]);
                            Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == this.Text.Trim());
                        }
                    }
                    catch { }

                }

            }
            if (e.KeyCode == Keys.F2)
            {
                if (NewButton.Enabled)
                {
                    dgcount = 0;
                    Reset();
                }
                else
                { return; }

            }
            if (e.KeyCode == Keys.F8)
            {
                if (EditButton.Enabled)
                {
                    Edit();
                }
                else
                { return; }

            }
            if (e.KeyCode == Keys.F4)
            {
                if (SaveButton.Enabled)
                {
                    Save();
                }
                else
                { return; }
            }
            if (e.KeyCode == Keys.F5)
            {
                if (DeleteButton.Enabled)
                {
                    Delete();
                }
                else
                { return; }
            }

        }

        /// <summary>
        /// Each of the four address parts rebuilds TAddress when it loses focus.
        /// </summary>
        private void TKhiaban_Leave(object sender, EventArgs e)
        {
            AddressMaker();
        }

        /// <summary>
        /// Rebuilds TAddress from TKhiaban, TKuche, TPelak and TCodePosti. The sixteen ifs cover
        /// every filled or empty combination of the four, and exactly one matches any input, so
        /// TAddress is always replaced, including text typed into it directly. Example: only
        /// TKhiaban A and TPelak 7 filled selects the branch that joins the street label with A, a
        /// dash and the plate label with 7.
        /// </summary>
        public void AddressMaker()
        {
            if(string.IsNullOrEmpty(TKhiaban.Text.Trim()) && string.IsNullOrEmpty(TKuche.Text.Trim()) &&  string.IsNullOrEmpty(TPelak.Text.Trim()) && string.IsNullOrEmpty(TCodePosti.Text.Trim()))

                TAddress.Text ="";

            if (TKhiaban.Text.Trim() != "" && string.IsNullOrEmpty(TKuche.Text.Trim()) && string.IsNullOrEmpty(TPelak.Text.Trim()) && string.IsNullOrEmpty(TCodePosti.Text.Trim()))

                TAddress.Text = "خیابان  " + TKhiaban.Text.Trim();

            if (string.IsNullOrEmpty(TKhiaban.Text.Trim()) && TKuche.Text.Trim() != "" && string.IsNullOrEmpty(TPelak.Text.Trim()) && string.IsNullOrEmpty(TCodePosti.Text.Trim()))

                TAddress.Text ="کوچه  " + TKuche.Text.Trim();

            if (string.IsNullOrEmpty(TKhiaban.Text.Trim()) && string.IsNullOrEmpty(TKuche.Text.Trim()) && TPelak.Text.Trim() != "" && string.IsNullOrEmpty(TCodePosti.Text.Trim()))

                TAddress.Text ="پلاک " + TPelak.Text.Trim();

            if (string.IsNullOrEmpty(TKhiaban.Text.Trim()) && string.IsNullOrEmpty(TKuche.Text.Trim()) && string.IsNullOrEmpty(TPelak.Text.Trim()) && TCodePosti.Text.Trim() != "")

                TAddress.Text = " کد پستی"+ TCodePosti.Text.Trim() ;

            // All four filled: the parts are joined with dashes in TKhiaban, TKuche, TPelak,
            // TCodePosti order. The spacing around labels differs from branch to branch and the
            // import uses the same strings.
            if (TKhiaban.Text.Trim() != "" && TKuche.Text.Trim() != "" && TPelak.Text.Trim() != "" && TCodePosti.Text.Trim() != ""  )
                                                                   

                TAddress.Text = "خیابان  " + TKhiaban.Text.Trim() + " - کوچه    " + TKuche.Text.Trim() + " -  پلاک " + TPelak.Text.Trim() + " - کد پستی" + TCodePosti.Text.Trim();

            if (string.IsNullOrEmpty(TKhiaban.Text.Trim()) && TKuche.Text.Trim() != "" && TPelak.Text.Trim() != "" && TCodePosti.Text.Trim() != "")

                TAddress.Text = "کوچه  "+ TKuche.Text.Trim() + " - پلاک"+ TPelak.Text.Trim()+" -کد پستی "+TCodePosti.Text.Trim();
            
            if (TKhiaban.Text.Trim() != "" && string.IsNullOrEmpty(TKuche.Text.Trim()) && TPelak.Text.Trim() != "" && TCodePosti.Text.Trim() != "")
                
                TAddress.Text = "خیابان  " + TKhiaban.Text.Trim() + " -پلاک " + TPelak.Text.Trim() + " - کد پستی" + TCodePosti.Text.Trim();
            
            if (TKhiaban.Text.Trim() != "" && TKuche.Text.Trim() != "" && string.IsNullOrEmpty(TPelak.Text.Trim()) && TCodePosti.Text.Trim() != "")

                TAddress.Text = "خیابان  " + TKhiaban.Text.Trim() + " -کوچه  " + TKuche.Text.Trim() + " -کد پستی " + TCodePosti.Text.Trim();
            
            if (TKhiaban.Text.Trim() != "" && TKuche.Text.Trim() != "" && TPelak.Text.Trim() != "" && string.IsNullOrEmpty(TCodePosti.Text.Trim()))

                TAddress.Text = "خیابان  " + TKhiaban.Text.Trim() + " -کوچه  " + TKuche.Text.Trim() + " - پلاک" + TPelak.Text.Trim();
            
 if (string.IsNullOrEmpty(TKhiaban.Text.Trim()) && string.IsNullOrEmpty(TKuche.Text.Trim()) && TPelak.Text.Trim() != "" && TCodePosti.Text.Trim() != "")

                TAddress.Text = " پلاک " + TPelak.Text.Trim() +" -کد پستی " + TCodePosti.Text.Trim();
            
            if (TKhiaban.Text.Trim() != "" && TKuche.Text.Trim() != "" && string.IsNullOrEmpty(TPelak.Text.Trim()) && string.IsNullOrEmpty(TCodePosti.Text.Trim()))

                TAddress.Text = "خیابان  " + TKhiaban.Text.Trim() + " -کوچه  " + TKuche.Text.Trim() ;
            
            if (TKhiaban.Text.Trim() != "" && string.IsNullOrEmpty(TKuche.Text.Trim()) && string.IsNullOrEmpty(TPelak.Text.Trim()) && TCodePosti.Text.Trim() != "")

                TAddress.Text = "خیابان  " + TKhiaban.Text.Trim() + " -کد پستی  " + TCodePosti.Text.Trim();

            if (string.IsNullOrEmpty(TKhiaban.Text.Trim()) && TKuche.Text.Trim() != "" && TPelak.Text.Trim() != "" && string.IsNullOrEmpty(TCodePosti.Text.Trim()))

                TAddress.Text = "کوچه  " + TKuche.Text.Trim() + " - پلاک" + TPelak.Text.Trim();
            
            if (TKhiaban.Text.Trim() != "" && string.IsNullOrEmpty(TKuche.Text.Trim()) && TPelak.Text.Trim() != "" && string.IsNullOrEmpty(TCodePosti.Text.Trim()))

                TAddress.Text = "خیابان  " + TKhiaban.Text.Trim() + " - پلاک" + TPelak.Text.Trim();
            
            if (string.IsNullOrEmpty(TKhiaban.Text.Trim()) && TKuche.Text.Trim() != "" && string.IsNullOrEmpty(TPelak.Text.Trim()) && TCodePosti.Text.Trim() != "")

                TAddress.Text = "کوچه  " + TKuche.Text.Trim() + " -کد پستی " + TCodePosti.Text.Trim();


        }

        private void TKuche_Leave(object sender, EventArgs e)
        {
            AddressMaker();
        }

        private void TPelak_Leave(object sender, EventArgs e)
        {
            AddressMaker();
        }

        private void TCodePosti_Leave(object sender, EventArgs e)
        {
            AddressMaker();
        }

        private void Form_ER_Khanevar_VisibleChanged(object sender, EventArgs e)
        {
            try
            {
                Dg.RootTable.FilterCondition = null;	

            }
            catch
            { }
            TPhone.Focus();
        }
     
        private void Form_ER_Khanevar_Load(object sender, EventArgs e)
        {

        }
        /// <summary>
        /// Builds ShartHazf from the non-empty fields as label:value pairs, each followed by a
        /// comma, in TPhone, TKhiaban, TKuche, TPelak, TCodePosti, TAddress order. A resident
        /// marker is added last when ChSaken is checked. Example: TPhone 1111 and TPelak 7 with
        /// ChSaken unchecked give the phone pair with 1111 and then the plate pair with 7.
        /// </summary>
        public void Sharh_Save_Delete()
        {
            string s1 = "";
            if (TPhone.Text.Trim() != "")
                s1 = "تلفن:" + TPhone.Text.Trim() + ",";
            if (TKhiaban.Text.Trim() != "")
                s1 = s1 + "خیابان:" + TKhiaban.Text.Trim() + ",";
            if (TKuche.Text.Trim() != "")
                s1 = s1 + "کوچه:" + TKuche.Text.Trim() + ",";
            if (TPelak.Text.Trim() != "")
                s1 = s1 + "پلاک:" + TPelak.Text.Trim() + ",";
            if (TCodePosti.Text.Trim() != "")
                s1 = s1 + "کدپستی:" + TCodePosti.Text.Trim() + ",";
            if (TAddress.Text.Trim() != "")
                s1 = s1 + "آدرس:" + TAddress.Text.Trim() + ",";
            if (ChSaken.Checked == true)
                s1 = s1 + "ساکن روستا:بله";           
            ShartHazf = s1;
        }

        /// <summary>
        /// ButtonX5 is enabled as soon as any of the six address fields has non-blank text and
        /// disabled when all are blank. The same test runs in each field's TextChanged handler, so
        /// the result does not depend on which field changed.
        /// </summary>
        private void TPhone_TextChanged(object sender, EventArgs e)
        {
           

            if (string.IsNullOrEmpty(TPhone.Text.Trim()) && string.IsNullOrEmpty(TPelak.Text.Trim()) && string.IsNullOrEmpty(TCodePosti.Text.Trim()) && string.IsNullOrEmpty(TKuche.Text.Trim()) && string.IsNullOrEmpty(TKhiaban.Text.Trim()) && string.IsNullOrEmpty(TAddress.Text.Trim()))
                ButtonX5.Enabled = false;
            else
            { ButtonX5.Enabled = true; }
          
        }

        private void TKhiaban_TextChanged(object sender, EventArgs e)
        {
            

            if (string.IsNullOrEmpty(TPhone.Text.Trim()) && string.IsNullOrEmpty(TPelak.Text.Trim()) && string.IsNullOrEmpty(TCodePosti.Text.Trim()) && string.IsNullOrEmpty(TKuche.Text.Trim()) && string.IsNullOrEmpty(TKhiaban.Text.Trim()) && string.IsNullOrEmpty(TAddress.Text.Trim()))
                ButtonX5.Enabled = false;
            else
            { ButtonX5.Enabled = true; }
          
        }

        private void TKuche_TextChanged(object sender, EventArgs e)
        {
            

            if (string.IsNullOrEmpty(TPhone.Text.Trim()) && string.IsNullOrEmpty(TPelak.Text.Trim()) && string.IsNullOrEmpty(TCodePosti.Text.Trim()) && string.IsNullOrEmpty(TKuche.Text.Trim()) && string.IsNullOrEmpty(TKhiaban.Text.Trim()) && string.IsNullOrEmpty(TAddress.Text.Trim()))
                ButtonX5.Enabled = false;
            else
            { ButtonX5.Enabled = true; }
          
        }

        private void TPelak_TextChanged(object sender, EventArgs e)
        {
            

            if (string.IsNullOrEmpty(TPhone.Text.Trim()) && string.IsNullOrEmpty(TPelak.Text.Trim()) && string.IsNullOrEmpty(TCodePosti.Text.Trim()) && string.IsNullOrEmpty(TKuche.Text.Trim()) && string.IsNullOrEmpty(TKhiaban.Text.Trim()) && string.IsNullOrEmpty(TAddress.Text.Trim()))
                ButtonX5.Enabled = false;
            else
            { ButtonX5.Enabled = true; }
          
        }

        private void TCodePosti_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrEmpty(TPhone.Text.Trim()) && string.IsNullOrEmpty(TPelak.Text.Trim()) && string.IsNullOrEmpty(TCodePosti.Text.Trim()) && string.IsNullOrEmpty(TKuche.Text.Trim()) && string.IsNullOrEmpty(TKhiaban.Text.Trim()) && string.IsNullOrEmpty(TAddress.Text.Trim()))
                ButtonX5.Enabled = false;
            else
            { ButtonX5.Enabled = true; }
        }

        private void TAddress_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrEmpty(TPhone.Text.Trim()) && string.IsNullOrEmpty(TPelak.Text.Trim()) && string.IsNullOrEmpty(TCodePosti.Text.Trim()) && string.IsNullOrEmpty(TKuche.Text.Trim()) && string.IsNullOrEmpty(TKhiaban.Text.Trim()) && string.IsNullOrEmpty(TAddress.Text.Trim()))
                ButtonX5.Enabled = false;
            else
            { ButtonX5.Enabled = true; }
        }
        
        /// <summary>
        /// Exports the grid's data, as ClsFunction.GetDataSetFromJanusGridEx returns it, to an
        /// .xlsx file chosen by the user, named after the form title by default.
        /// </summary>
        private void ExportExcelButton_Click(object sender, EventArgs e)
        {
            #region اکسل
            String Path = String.Empty;
            SaveFileDialog Saving = new SaveFileDialog();
            Saving.Filter = "Excel files |*.xlsx";
            Saving.FilterIndex = 2;
            Saving.RestoreDirectory = true;
            Saving.FileName = this.Text;
            if (Saving.ShowDialog() == DialogResult.OK)
            {
                Path = Saving.FileName;
                try
                {
                    // Any exception while writing ends the handler without a message.
                    CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), Path);
                }
                catch (Exception)
                {
                    
                    return;
                }
                try
                {
                    DataTable dtEx = new DataTable();
                    // The written file is opened only when Table_TanZimat_deh has a row with
                    // ShowExcel '1'; errors while opening are ignored.
                    dtEx = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (dtEx.Rows.Count > 0)
                    {
                        System.Diagnostics.Process.Start(Path);
                    }
                }
                catch
                {
                }
            }
            #endregion
        }

        private void Dg_FormattingRow(object sender, Janus.Windows.GridEX.RowLoadEventArgs e)
        {

        }

        private void PrintToolStripButton_Click(object sender, EventArgs e)
        {
            
        }

        private void TDeh_KeyDown(object sender, KeyEventArgs e)
        {
           

               

            // F1 in TDeh runs the same steps as buttonX1: sets calriro.set_narmafzar.NoeMali and
            // calriro.set_data.NoeBarname, calls Lode, then Reset re-reads ClsFunction.Name_dy and
            // code_dy into TDeh and the grid.
            if (e.KeyCode == Keys.F1)
            {
                calriro.set_narmafzar.NoeMali = 3;
                calriro.set_data.NoeBarname = "Dehyari";
                calriro.set_data.Lode();
                Reset();
            }





        }

        private void buttonX1_Click(object sender, EventArgs e)
        {
                 calriro.set_narmafzar.NoeMali = 3;
                calriro.set_data.NoeBarname = "Dehyari";
                calriro.set_data.Lode();
                Reset();
        }

        /// <summary>
        /// Imports households and members from the first sheet of a chosen Excel file. Rows must be
        /// grouped by household id in column 0: a household row is inserted each time column 0
        /// differs from the previous row, and every row is inserted as a member of the current
        /// household.
        /// </summary>
        private void toolStripButton1_Click(object sender, EventArgs e)
        {
            try
            {
                OpenFileDialog1.FileName = "";
            }
            catch
            {
            }
            OpenFileDialog1.Filter = "Microsoft Excel(*.xls,*.xlsx)| *.xls;*.xlsx; ";
            OpenFileDialog1.FilterIndex = 1;
            if (OpenFileDialog1.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                string connectionstring;
                // HDR=YES reads the first sheet row as column headers, and IMEX=1 reads mixed-type
                // columns as text. The provider format is Excel 12.0 Xml for .xlsx, compared
                // without case, and Excel 8.0 otherwise.
                connectionstring = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + OpenFileDialog1.FileName + "; Extended Properties='" + (OpenFileDialog1.FileName.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase) ? "Excel 12.0 Xml" : "Excel 8.0") + "; IMEX=1; HDR=YES'";
                DataTable dt = new DataTable();
                // Data is read from the sheet named Sheet1, so the workbook must keep that sheet
                // name.
                OleDbDataAdapter ex = new OleDbDataAdapter("Select * From [Sheet1$]", connectionstring);
                try
                {
                    // A failed read is ignored and leaves dt empty, which leads to the wrong-file
                    // message below.
                    ex.Fill(dt);
                }
                catch
                {
                   
                }
                if (dt.Rows.Count > 0)
                {
                    // dblast holds the last household id seen. Starting at 0 makes the first row
                    // start a household unless its id is 0.
                    string dblast = "0";
                    string addresskol = "";
                    for (int i = 0; i < dt.Rows.Count; i++)
                    {
                        // Same id as the previous row: no household insert, only the member insert
                        // below. Example: ids 5,5,7 insert households 5 and 7 and three members,
                        // while ids 5,7,5 attempt to insert household 5 a second time.
                        if (dblast != dt.Rows[i][0].ToString().Trim())
                        {
                            dblast = dt.Rows[i][0].ToString().Trim();
                            // Column 25 sets ChSaken, which carries the household's Saken value
                            // into the insert; only the exact text in the comparison checks it.
                            if (dt.Rows[i][25].ToString().Trim() == "بلی")
                                ChSaken.Checked = true;
                            else
                                ChSaken.Checked = false;


                            // Column 24 is the full address. When it is blank, the address is
                            // assembled from columns 20 to 23 with the same sixteen branches and
                            // labels as AddressMaker.
                            if (dt.Rows[i][24].ToString().Trim() == "")
                            {
                                if (string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()))
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()))
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()))
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim())))

                                    addresskol = "";
                                
                                if (ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()) != ""
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()))
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()))
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim())))

                                    addresskol = "خیابان  " + ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim());
                                
                                if (string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()))
                                    && ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()) != ""
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()))
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim())))

                                    addresskol = "کوچه  " + ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim());
                                
                                if (string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()))
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()))
                                    && ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()) != ""
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim())))

                                    addresskol = "پلاک " + ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim());
                                
                                if (string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()))
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()))
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()))
                                    && ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim()) != "") addresskol = " کد پستی" + ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim());
                                
                                if (ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()) != ""
                                    && ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()) != ""
                                    && ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()) != ""
                                    && ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim()) != "")

                                    addresskol = "خیابان  " + ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim())
                                        + " - کوچه    " + ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim())
                                        + " -  پلاک " + ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()) + " - کد پستی"
                                    + ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim());
                                
                                if (string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()))
                                    && ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()) != ""
                                    && ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()) != ""
                                    && ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim()) != "")

                                    addresskol = "کوچه  " + ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()) + " - پلاک" 
                                        + ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()) + " -کد پستی " 
                                        + ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim());
                                
                                if (ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()) != ""
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()))
                                    && ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()) != ""
                                    && ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim()) != "")

                                    addresskol = "خیابان  " + ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()) 
                                        + " -پلاک " +ClsFunction.toPersianSQL( dt.Rows[i][22].ToString().Trim()) + " - کد پستی" 
                                        + ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim());
                                
                                if (ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()) != ""
                                    && ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()) != ""
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()))
                                    && ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim()) != "")

                                    addresskol = "خیابان  " + ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()) 
                                        + " -کوچه  " + ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()) 
                                        + " -کد پستی " + ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim());
                                
                                if (ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()) != ""
                                    && ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()) != ""
                                    && ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()) != ""
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim())))

                                    addresskol = "خیابان  " + ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()) 
                                        + " -کوچه  " + ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()) + " - پلاک"
                                        + ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim());
                                
                                if (string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim())) 
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim())) 
                                    && ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()) != "" 
                                    && ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim()) != "") 
                                    addresskol = " پلاک " + ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()) 
                                        +" -کد پستی " + ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim());
                                
                                if (ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()) != "" 
                                    && ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()) != "" 
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim())) 
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim()))) 
                                    addresskol = "خیابان  " + ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()) 
                                        + " -کوچه  " + ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim());
                                
                                if (ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()) != "" 
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim())) 
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim())) 
                                    && ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim()) != "") 
                                    addresskol = "خیابان  " + ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()) 
                                        + " -کد پستی  " + ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim());
                                
                                if (string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim())) 
                                    && ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()) != "" 
                                    && ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()) != "" 
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim()))) 
                                    addresskol = "کوچه  " + ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()) 
                                        + " - پلاک" + ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim());
                                
                                if (ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()) != "" 
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()))
                                    && ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()) != "" 
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim()))) 
                                    addresskol = "خیابان  " + ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()) 
                                        + " - پلاک" + ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim());
                                
                                if (string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim())) 
                                    && ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()) != "" 
                                    && string.IsNullOrEmpty(ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim())) 
                                    && ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim()) != "") 
                                    addresskol = "کوچه  " + ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()) 
                                        + " -کد پستی " + ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim());
                            }
                            else
                            {
                                addresskol = ClsFunction.toPersianSQL(dt.Rows[i][24].ToString().Trim());
                            }
                            // The household Id is column 0 as given, not a MaxId value. Column 19
                            // goes to Phone, and columns 20 to 23 go to Khiaban, Kuche, Pelak and
                            // CodePosti.
                            ClsFunction.FunQry(false, "insert into Table_ER_Khanevar(Id,code_dy,Saken,Phone,Khiaban,Kuche,Pelak,CodePosti,Address,Flag) values('" + SqlText(dblast) + "','" + ClsFunction.code_dy.Trim() + "','" + ChSaken.Checked + "',N'" + ClsFunction.toPersianSQL(dt.Rows[i][19].ToString().Trim()) + "',N'" + ClsFunction.toPersianSQL(dt.Rows[i][20].ToString().Trim()) + "',N'" + ClsFunction.toPersianSQL(dt.Rows[i][21].ToString().Trim()) + "',N'" + ClsFunction.toPersianSQL(dt.Rows[i][22].ToString().Trim()) + "',N'" + ClsFunction.toPersianSQL(dt.Rows[i][23].ToString().Trim()) + "',N'" + addresskol + "','0')");
                        }
                        // Each member column read into a local here is placed by position in the
                        // insert below; the insert, not the variable name, decides the target
                        // field.
                        string Ttavallod = dt.Rows[i][8].ToString().Trim();
                        string TLastname = dt.Rows[i][18].ToString().Trim();

                        string Tno=dt.Rows[i][6].ToString().Trim();

                        String Tarikhtamans = "";
                        // Column 13 text is mapped to codes 0 to 8 for Tahsilat; a value that is
                        // not in the list leaves the code empty.
                        if (dt.Rows[i][13].ToString().Trim() == "")
                            Tarikhtamans = "0";
                        if (dt.Rows[i][13].ToString().Trim() == "بی سواد")
                            Tarikhtamans = "1";
                        if (dt.Rows[i][13].ToString().Trim() == "زیر دیپلم")
                            Tarikhtamans = "2";
                        if (dt.Rows[i][13].ToString().Trim() == "دیپلم")
                            Tarikhtamans = "3";
                        if (dt.Rows[i][13].ToString().Trim() == "فوق دیپلم")
                            Tarikhtamans = "4";
                        if (dt.Rows[i][13].ToString().Trim() == "لیسانس")
                            Tarikhtamans = "5";
                        if (dt.Rows[i][13].ToString().Trim() == "فوق لیسانس")
                            Tarikhtamans = "6";
                        if (dt.Rows[i][13].ToString().Trim() == "دکترا")
                            Tarikhtamans = "7";
                        if (dt.Rows[i][13].ToString().Trim() == "فوق دکترا")
                            Tarikhtamans = "8";


                        String Tjendist = "";
                        // Column 9: only the exact text in the comparison gives the first value,
                        // and anything else, including blank, gives the second.
                        if (dt.Rows[i][9].ToString().Trim() == "مرد")
                            Tjendist = "مذکر";
                        else
                            Tjendist = "مونث";




                        String Tshoql = "";
                        if (dt.Rows[i][15].ToString().Trim() == "")
                            Tshoql = "0";
                        if (dt.Rows[i][15].ToString().Trim() == "کشاورز")
                            Tshoql = "1";
                        if (dt.Rows[i][15].ToString().Trim() == "دامپرور")
                            Tshoql = "2";
                        if (dt.Rows[i][15].ToString().Trim() == "کارمند")
                            Tshoql = "3";
                        if (dt.Rows[i][15].ToString().Trim() == "کارگر")
                            Tshoql = "4";
                        if (dt.Rows[i][15].ToString().Trim() == "بیکار")
                            Tshoql = "5";
                        if (dt.Rows[i][15].ToString().Trim() == "آزاد")
                            Tshoql = "6";
                        if (dt.Rows[i][15].ToString().Trim() == "قالی باف")
                            Tshoql = "7";
                        if (dt.Rows[i][15].ToString().Trim() == "خانه دار")
                            Tshoql = "8";

                        DataTable dt1 = new DataTable();
                        // The value stored in Shoghl is the Id of the Table_EP_Tarif row with the
                        // FormName in the query and a Name equal to column 15. When no such row
                        // exists, one is added with an Id from MaxId, so every name in the sheet
                        // becomes a lookup entry. Example: a name already stored with Id 12 stores
                        // 12.
                        dt1 = ClsFunction.FunQry(false, "select Id from Table_EP_Tarif where code_dy='" + ClsFunction.code_dy + "' and FormName=N'انواع شغل' and Name=N'" + SqlText(dt.Rows[i][15].ToString().Trim()) + "'  ");
                        if (dt1.Rows.Count == 0)
                        {
                            Tshoql = ClsFunction.MaxId("Table_EP_Tarif", TId.Text.Trim(), "");
                            ClsFunction.FunQry(false, "insert into Table_EP_Tarif(  Id, FormName, code_dy, Name, Sharh, Flag, Gheyrefaal) values('" + Tshoql.ToString() + "',N'انواع شغل','" + ClsFunction.code_dy.Trim() + "',N'" + SqlText(dt.Rows[i][15].ToString().Trim()) + "',N'',N'0',N'0')");
                        }
                        else
                        {
                            Tshoql = dt1.Rows[0][0].ToString();
                        }

                        
                        string sardate = dt.Rows[i][7].ToString().Trim();

                        string hojresh = dt.Rows[i][14].ToString().Trim();
                        string Tphone=dt.Rows[i][3].ToString().Trim();

                        string Tsaken = dt.Rows[i][4].ToString().Trim();
                       
                        string Tshshname=dt.Rows[i][12].ToString().Trim();
                       
                        String NesbatKh = "";
                        if (dt.Rows[i][10].ToString().Trim() == "")
                            NesbatKh ="0";
                        if (dt.Rows[i][10].ToString().Trim() == "پدربزرگ")
                            NesbatKh ="1";
                        if (dt.Rows[i][10].ToString().Trim() == "مادربزرگ")
                            NesbatKh ="2";
                        if (dt.Rows[i][10].ToString().Trim() == "پدر")
                            NesbatKh ="3";
                        if (dt.Rows[i][10].ToString().Trim() == "مادر")
                            NesbatKh ="4";
                        if (dt.Rows[i][10].ToString().Trim() == "برادر")
                            NesbatKh ="5";
                        if (dt.Rows[i][10].ToString().Trim() == "خواهر")
                            NesbatKh ="6";
                        if (dt.Rows[i][10].ToString().Trim() == "دختر")
                            NesbatKh ="7";
                        if (dt.Rows[i][10].ToString().Trim() == "پسر")
                            NesbatKh ="8";

                        DataTable dt2 = new DataTable();
                        // Column 10 is resolved the same way against Table_EP_Tarif under its own
                        // FormName, giving the Nesbat value.
                        dt2 = ClsFunction.FunQry(false, "select Id from Table_EP_Tarif where code_dy='" + ClsFunction.code_dy + "' and FormName=N'نسبت خانوادگی' and Name=N'" + SqlText(dt.Rows[i][10].ToString().Trim()) + "'  ");
                        if (dt2.Rows.Count == 0)
                        {
                            NesbatKh = ClsFunction.MaxId("Table_EP_Tarif", TId.Text.Trim(), "");
                            ClsFunction.FunQry(false, "insert into Table_EP_Tarif(  Id, FormName, code_dy, Name, Sharh, Flag, Gheyrefaal) values('" + NesbatKh.ToString() + "',N'نسبت خانوادگی','" + ClsFunction.code_dy.Trim() + "',N'" + SqlText(dt.Rows[i][10].ToString().Trim()) + "',N'',N'0',N'0')");
                        }
                        else
                        {
                            NesbatKh = dt2.Rows[0][0].ToString();
                        }

                        string Tpedar=dt.Rows[i][16].ToString().Trim();
                        
                        string Tmadar=dt.Rows[i][17].ToString().Trim();
                        // Column 11 with the same yes-text as column 25 makes the member a head
                        // (Sarparast '1'); anything else gives '0'.
                        string tsarp="0";
                        if(dt.Rows[i][11].ToString().Trim() ==  "بلی")
                            tsarp="1";
                        
                       
                        DataTable dt3 = new DataTable();
                        // When the imported member is a head and the household already has a head,
                        // the first head found is set to '0' before the insert.
                        dt3 = ClsFunction.FunQry(false, " select Id from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' and Sarparast='1' and CodeKhanevar='" + SqlText(dblast.ToString().Trim()) + "' ");
                        if (dt3.Rows.Count > 0 & tsarp=="1")
                        {
                            ClsFunction.FunQry(false, "update Table_ER_Khanevar_Afrad set Sarparast='0' where Id='" + SqlText(dt3.Rows[0][0].ToString().Trim()) + "' and Sarparast='1' and code_dy='" + ClsFunction.code_dy + "' and CodeKhanevar='" + SqlText(dblast.ToString().Trim()) + "'");
                       
                        }                        


                      
                        
                        // Column mapping: NameKol is columns 1 and 2 joined by a space, Name 1,
                        // LastName 2, CodeMelli 5, ShShenasname 6, SerialShenasname 7,
                        // DateTavallod 8, Reshteyetahsili 14, Mobile 18, NamePedar 3, NameMadar 4,
                        // VaziatTahol 12, Fot 16, DateFot 17. The member Id comes from MaxId with
                        // a condition on this CodeKhanevar.
                        ClsFunction.FunQry(false, "insert into Table_ER_Khanevar_Afrad" +
            "  (NameKol,Id,CodeMelli,CodeKhanevar,code_dy,DateTavallod,Mobile,Nesbat,ShShenasname,Tahsilat,"+
            " Jensiat,SerialShenasname,Reshteyetahsili,Name,NamePedar,Shoghl,LastName,NameMadar,VaziatTahol,Fot,DateFot,Sarparast)" 
            +" values(N'" + SqlText(dt.Rows[i][1].ToString().Trim()) + 
            " " + SqlText(dt.Rows[i][2].ToString().Trim()) + "','" + 
            ClsFunction.MaxId("Table_ER_Khanevar_Afrad",TId.Text.Trim(),"and CodeKhanevar='"+SqlText(dblast.ToString().Trim())+"'") + 
            "',N'" + SqlText(dt.Rows[i][5].ToString().Trim()) + "',N'" + 
            SqlText(dblast) + "',N'" + ClsFunction.code_dy + 
            "','" + SqlText(Ttavallod) + "','" + SqlText(TLastname) + "',N'" + 
            NesbatKh + "','" + SqlText(Tno) + "',N'" + Tarikhtamans + 
            "',N'" + Tjendist + "',N'" + SqlText(sardate) + 
            "',N'" + SqlText(hojresh) + "',N'" + SqlText(dt.Rows[i][1].ToString().Trim()) + 
            "',N'" + SqlText(Tphone) + "',N'" + Tshoql + 
            "',N'" + SqlText(dt.Rows[i][2].ToString().Trim()) + "',N'" + 
            SqlText(Tsaken) + "',N'" + SqlText(Tshshname) + "','" + SqlText(Tpedar) + 
            "','" + SqlText(Tmadar) + "','" + tsarp + "')");

                    }
                    // One success message is shown after all rows, then Reset reloads the grid
                    // with the imported households.
                    FarsiMessageBox.MsgBox.ShowMessage(0, "ثبت انجام شد", "پیغام", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    Reset();
                }
                else
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا فایل مورد نظر را صحیح انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            
        }

        /// <summary>
        /// Opens the template Khanevar.xltx from the File folder under
        /// Environment.CurrentDirectory, the process working directory, with its associated
        /// program; any failure is ignored.
        /// </summary>
        private void Exel_Nemone_Click(object sender, EventArgs e)
        {
            string Path = Environment.CurrentDirectory + "\\File\\Khanevar.xltx";
            try
            {
                System.Diagnostics.Process.Start(Path);
            }
            catch
            {
            }

        }

        /// <summary>
        /// Opens Rahnema.xlsx from the same File folder in the same way.
        /// </summary>
        private void toolStripButton2_Click(object sender, EventArgs e)
        {
            string Path = Environment.CurrentDirectory + "\\File\\Rahnema.xlsx";
            try
            {
                System.Diagnostics.Process.Start(Path);
            }
            catch
            {
            }

        }

        /// <summary>
        /// Same export as ExportExcelButton_Click, reached from the drop-down menu.
        /// </summary>
        private void ارسالبهاکسلخانوارToolStripMenuItem_Click(object sender, EventArgs e)
        {
            #region اکسل
            String Path = String.Empty;
            SaveFileDialog Saving = new SaveFileDialog();
            Saving.Filter = "Excel files |*.xlsx";
            Saving.FilterIndex = 2;
            Saving.RestoreDirectory = true;
            Saving.FileName = this.Text;
            if (Saving.ShowDialog() == DialogResult.OK)
            {
                Path = Saving.FileName;
                try
                {
                    CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), Path);
                }
                catch (Exception)
                {

                    return;
                }
                try
                {
                    DataTable dtEx = new DataTable();
                    dtEx = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (dtEx.Rows.Count > 0)
                    {
                        System.Diagnostics.Process.Start(Path);
                    }
                }
                catch
                {
                }
            }
            #endregion
        }

        /// <summary>
        /// Exports every member of the current code_dy, not just what the grid shows, with Persian
        /// column headings. Lookup fields are resolved to names from Table_EP_Tarif, and address
        /// fields are pulled for each member from their household row in Table_ER_Khanevar.
        /// </summary>
        private void ارسالبهاکسلکلاعضایخانوارهاToolStripMenuItem_Click(object sender, EventArgs e)
        {
            #region اکسل
            String Path = String.Empty;
            SaveFileDialog Saving = new SaveFileDialog();
            Saving.Filter = "Excel files |*.xlsx";
            Saving.FilterIndex = 2;
            Saving.RestoreDirectory = true;
            Saving.FileName = this.Text;
            if (Saving.ShowDialog() == DialogResult.OK)
            {
                Path = Saving.FileName;
                try
                {
                    var Filename = Path;
                    DataTable dt = new DataTable();
                    dt = ClsFunction.FunQry(false, "select CodeKhanevar as 'کد خانوار',Name as 'نام',LastName as 'نام خانوادگی', CodeMelli as 'کد ملی', DateTavallod as 'تاریخ تولد',Jensiat as 'جنسیت',ShShenasname as 'شماره شناسنامه',SerialShenasname as 'سریال شناسنامه',NamePedar as 'نام پدر',NameMadar as 'نام مادر',VaziatTahol as 'وضعیت تاهل',Mobile as 'موبایل',Sarparast as 'سرپرست', (select Name from Table_EP_Tarif where (FormName=N'نسبت خانوادگی' and Id= Table_ER_Khanevar_Afrad.Nesbat and code_dy='"+ClsFunction.code_dy+"'))As 'نسبت',(select Name from Table_EP_Tarif where (FormName=N'مدارک تحصیلی' and Id= Table_ER_Khanevar_Afrad.Tahsilat and code_dy='" + ClsFunction.code_dy + "')) As 'مدرک تحصیلی',Reshteyetahsili as 'رشته تحصیلی',(select Name from Table_EP_Tarif where (FormName=N'انواع شغل' and Id= Table_ER_Khanevar_Afrad.Shoghl and code_dy='" + ClsFunction.code_dy + "'))As 'شغل',(select Khiaban from Table_ER_Khanevar where code_dy ='" + ClsFunction.code_dy.Trim() + "'and Id=Table_ER_Khanevar_Afrad.CodeKhanevar )As 'خیابان',(select Kuche from Table_ER_Khanevar where code_dy ='" + ClsFunction.code_dy.Trim() + "'and Id=Table_ER_Khanevar_Afrad.CodeKhanevar )As 'کوچه',(select Phone from Table_ER_Khanevar where code_dy ='" + ClsFunction.code_dy.Trim() + "'and Id=Table_ER_Khanevar_Afrad.CodeKhanevar )As 'تلفن ثابت',(select Pelak from Table_ER_Khanevar where code_dy ='" + ClsFunction.code_dy.Trim() + "'and Id=Table_ER_Khanevar_Afrad.CodeKhanevar )As 'پلاک',(select CodePosti from Table_ER_Khanevar where code_dy ='" + ClsFunction.code_dy.Trim() + "'and Id=Table_ER_Khanevar_Afrad.CodeKhanevar )As 'کدپستی',(select Address from Table_ER_Khanevar where code_dy ='" + ClsFunction.code_dy.Trim() + "'and Id=Table_ER_Khanevar_Afrad.CodeKhanevar )As 'آدرس',(select Saken from Table_ER_Khanevar where code_dy ='" + ClsFunction.code_dy.Trim() + "'and Id=Table_ER_Khanevar_Afrad.CodeKhanevar )As 'ساکن روستا',Fot as 'فوت شده' ,DateFot as 'تاریخ فوت' from Table_ER_Khanevar_Afrad where  code_dy='" + ClsFunction.code_dy.Trim() + "' ");

                  
                    // The single table is wrapped in a new DataSet because CreateExcelDocument
                    // takes a DataSet, as in the other exports.
                    CreateExcelFile.CreateExcelDocument(new DataSet { Tables = { dt } }, Filename);
                }
                catch (Exception)
                {
                    
                    return;
                }
                try
                {
                    DataTable dtEx = new DataTable();
                    dtEx = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (dtEx.Rows.Count > 0)
                    {
                        System.Diagnostics.Process.Start(Path);
                    }
                }
                catch
                {
                }
            }
            #endregion
        }

        /// <summary>
        /// Doubles each single quote so the value can sit inside a quoted SQL literal; null becomes
        /// empty. Example: O'Hara becomes O''Hara.
        /// </summary>
        private static string SqlText(string value)
        {
            if (value == null)
                return "";
            return value.Replace("'", "''");
        }


    }
}
