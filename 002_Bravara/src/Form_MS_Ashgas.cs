/*
 * Maintains the records of table H_Table_JalaseAshkhas (name, family name, national code, phone,
 * address and a flag) through a grid and a bottom edit panel, and can also act as a picker that
 * hands a selected row back. Selecting a grid row writes column 0 into Id, and Id_TextChanged then
 * loads that record and locks the inputs; Edit unlocks them and disables Id, and that disabled Id
 * is what makes Save update instead of insert. Reset and dgshow reload the grid after every
 * change, with dgcount choosing where the grid cursor lands. Closing only hides the form, so one
 * instance is reused and Shown resets it each time.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Windows.Forms;
using System.Drawing.Printing;
using System.Drawing.Imaging;

namespace Bravara
{
    public partial class Form_MS_Ashgas : Form
    {
        public Form_MS_Ashgas()
        {
            InitializeComponent();
        }

        #region Textbox

        /// <summary>
        /// Attached to the Address box only; Enter or Down arrow moves focus to the toolbar so the
        /// save button is next.
        /// </summary>
        private void Sharh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Down)
            {
                this.ActiveControl = BindingNavigator1;
            }
        }

        #endregion

        #region Resete Kardan Fielde Vorodi


        /// <summary>
        /// Set just before Reset by the caller: 1 after a save puts the grid cursor on the last
        /// row, 0 clears the row at position -2 instead.
        /// </summary>
        public int dgcount = 0;
        private String GabliName = "";
        private String GabliSharh = "";

        /// <summary>
        /// Filled from grid columns 1 to 4 by BtnE_Click in picker mode; they are public, so they
        /// can still be read from the hidden instance after it closes.
        /// </summary>
        public String TName = "", TFamili = "", TCodeMeli = "", TTelhon = "";

        /// <summary>
        /// Returns the form to entry mode: reloads the grid, empties and enables every input, and
        /// leaves only Save active among Save, Edit and Delete.
        /// </summary>
        public void Reset()
        {
            try
            {
                // Clearing the filter can throw before the grid has a layout, so the error is
                // ignored.
                Dg.RootTable.FilterCondition = null;                
            }
            catch
            {
            }

            dgshow();

            Name.Text = "";
            Address.Text = "";
            Famili.Text = "";
            CodeMeli.Text = "";
            Telphon.Text = "";
            checkBox1.Checked = false;

            Famili.Enabled = true;
            CodeMeli.Enabled = true;
            Telphon.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            SaveToolStripButton.Enabled = true;
            Name.Enabled = true;
            checkBox1.Enabled = true;
            checkBox1.Enabled = true;
            Address.Enabled = true;
            // Emptying Id fires Id_TextChanged; with no matching row it re-enables the inputs,
            // consistent with the settings above.
            Id.Text = "";
            // Re-enables the grid that Edit disabled.
            Dg.Enabled = true;
            Name.Focus();

            try
            {
               
                // Clears the cells of the grid row at position -2 (columns 0 to 5 as text, column
                // 6 as false) and then moves to position -3; any failure is swallowed.
                Dg.Row = -2;

                Dg.SetValue(0,"");
                Dg.SetValue(1,"");
                Dg.SetValue(2,"");
                Dg.SetValue(3,"");
                Dg.SetValue(4,"");
                Dg.SetValue(5,"");
                Dg.SetValue(6, false);

                Dg.Row = -3;
            }
            catch
            {
            }
        }

        /// <summary>
        /// When true the form works as a picker: Load shows BtnE, and Enter or double-click in the
        /// grid returns the current row.
        /// </summary>
        public bool BtnEsho = false;

        /// <summary>
        /// Rebinds the grid to a fresh read of the whole table ordered by Id and makes it
        /// read-only; dgcount then decides the cursor position.
        /// </summary>
        public void dgshow()
        {
            Dg.RootTable.RemoveFilter();
            DataTable DT = new DataTable();

            DT = ClsFunction.FunQry(false,"select * from H_Table_JalaseAshkhas   order by Id");
            try
            {
                // Unbinding first forces the grid to rebuild from the new table.
                Dg.DataSource = null;
            }
            catch
            {
            }
            Dg.DataSource = DT; 
            Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;

            if (dgcount == 1)
            {
                try
                {
                    // After a save the cursor goes to the last row; for a new record ordered by Id
                    // that is normally the row just added.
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


                    Dg.Row = -2;

                    Dg.SetValue(0,"");
                    Dg.SetValue(1,"");
                    Dg.SetValue(2,"");
                    Dg.SetValue(3,"");
                    Dg.SetValue(4,"");
                    Dg.SetValue(5,"");
                    Dg.SetValue(6, false);

                    Dg.Row = -3;
                }
                catch
                {
                }
            }
        }

        #endregion

        #region Save Kardan Etelaat

        private void SaveToolStripButton_Click(object sender, EventArgs e)
        {
            Save();
        }

        /// <summary>
        /// Validates the inputs, checks the national code for duplicates, asks for confirmation,
        /// then inserts when no row has this Id or updates when Edit has disabled Id.
        /// </summary>
        public void Save()
        {
            DataTable TDT = new DataTable();

           

            // Refuses a new record (empty Id) once a row with Id 999999 exists, since the
            // six-character Id box cannot hold a larger code.
            TDT = ClsFunction.FunQry(false, "select Id from H_Table_JalaseAshkhas where  Id ='999999'  ");
            if (TDT.Rows.Count > 0 && string.IsNullOrEmpty(Id.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 6 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (string.IsNullOrEmpty(Name.Text.Trim())) { FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نام را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign); Name.Focus(); return; }
            else if (string.IsNullOrEmpty(Famili.Text.Trim())) { FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نام خانوادگی را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign); Famili.Focus(); return; }
            else if (string.IsNullOrEmpty(CodeMeli.Text.Trim())) { FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا کد ملی را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign); CodeMeli.Focus(); return; }
            else
            {
                try
                {
                    // Validations.IsValidNationalCode both rejecting the code and throwing lead to
                    // the same message and focus move.
                    if (!Validations.IsValidNationalCode(CodeMeli.Text.Trim()))
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا کد ملی را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        CodeMeli.Focus();
                        return;
                    }
                }
                catch (Exception)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا کد ملی را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    CodeMeli.Focus();
                    return;
                }


                DataTable CDT = new DataTable();

                // Excludes the current Id so an edited record does not collide with itself; e.g.
                // editing Id 12 with an unchanged code finds no row, but a code already stored
                // under Id 7 reports 7.
                CDT = ClsFunction.FunQry(false, "select Id from H_Table_JalaseAshkhas where  CodeMeli = N'" + CodeMeli.Text.Trim().Replace("'", "''") + "' and Id <>'" + Id.Text.Trim().Replace("'", "''") + "' ");
                if (CDT.Rows.Count > 0)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "ملی فوق  قبلا با کد " + CDT.Rows[0][0] + " ثبت شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign); CodeMeli.Focus(); return;
                    }
                else
                {

                    DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (dr != DialogResult.Yes) { Name.Focus(); return; }
                    else
                    {

                       
                        

                        // Passes the Id text through ClsFunction.Val, so an empty box is looked up
                        // as whatever Val returns for it.
                        TDT = ClsFunction.FunQry(false," select * from H_Table_JalaseAshkhas where Id='" + ClsFunction.Val(Id.Text.Trim()).ToString() + "' ");
                        if (TDT.Rows.Count < 1)
                        {


                            // The Id comes from ClsFunction.MaxIdBedomDeh, given the typed Id; the
                            // flag is written as the text of checkBox1.Checked, "True" or "False".
                            ClsFunction.FunQry(false, " insert into H_Table_JalaseAshkhas( Id, Name, Famili, CodeMeli, Telphon, Address,Gfaal)values('" + ClsFunction.MaxIdBedomDeh("H_Table_JalaseAshkhas", Id.Text.Trim(), "") + "',N'" + ClsFunction.toPersianSQL(Name.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Famili.Text.Trim()) + "','" + CodeMeli.Text.Trim().Replace("'", "''") + "','" + Telphon.Text.Trim().Replace("'", "''") + "',N'" + ClsFunction.toPersianSQL(Address.Text.Trim()) + "',N'" + checkBox1.Checked + "')  ");   
                            // dgcount 1 makes the reload inside Reset jump to the last grid row.
                            dgcount = 1;
                            Reset();
                        }
                        else if (Id.Enabled == false)
                        {

                            ClsFunction.FunQry(false, "update H_Table_JalaseAshkhas set Gfaal='" + checkBox1.Checked + "',Name = N'" + ClsFunction.toPersianSQL(Name.Text.Trim()) + "', Famili= N'" + ClsFunction.toPersianSQL(Famili.Text.Trim()) + "', CodeMeli= '" + CodeMeli.Text.Trim().Replace("'", "''") + "', Telphon= '" + Telphon.Text.Trim().Replace("'", "''") + "', Address = N'" + ClsFunction.toPersianSQL(Address.Text.Trim()) + "' where Id = '" + Id.Text.Trim().Replace("'", "''") + "'   ");                                                       
                            dgcount = 1;
                            Reset();
                        }
                    }
                }
                
            }
        }       

        #endregion

        /// <summary>
        /// Copying column 0 into Id triggers Id_TextChanged, which loads the full record into the
        /// panel; a click outside any row throws and is ignored.
        /// </summary>
        private void Dg_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                Id.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Same as the mouse handler, so moving through rows by keyboard also loads each record.
        /// </summary>
        private void Dg_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                Id.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Runs on every change of Id, including typing and Reset; a match fills the panel from the
        /// last returned row and locks it read-only with Edit enabled, otherwise it clears and
        /// unlocks the inputs for a new entry.
        /// </summary>
        private void Id_TextChanged(object sender, EventArgs e)
        {
            DataTable TDT = new DataTable();
            TDT = ClsFunction.FunQry(false,"select * from H_Table_JalaseAshkhas where Id='" + ClsFunction.Val(Id.Text.Trim()).ToString() + "' ");


            if (TDT.Rows.Count > 0)
            {
                Name.Text = TDT.Rows[TDT.Rows.Count - 1]["Name"].ToString();
                Address.Text = TDT.Rows[TDT.Rows.Count - 1]["Address"].ToString();
                // Convert.ToBoolean throws if the stored flag is null or not a boolean text.
                checkBox1.Checked =Convert.ToBoolean( TDT.Rows[TDT.Rows.Count - 1]["Gfaal"]);

                Name.Enabled = false;
                checkBox1.Enabled = false;
                Id.Enabled = true;
                Address.Enabled = false;

                Famili.Text = TDT.Rows[TDT.Rows.Count - 1]["Famili"].ToString();
                CodeMeli.Text = TDT.Rows[TDT.Rows.Count - 1]["CodeMeli"].ToString();
                Telphon.Text = TDT.Rows[TDT.Rows.Count - 1]["Telphon"].ToString();

                Famili.Enabled = false;
                CodeMeli.Enabled = false;
                Telphon.Enabled = false;

                SaveToolStripButton.Enabled = false;
                EditButton.Enabled = true;
                NewButton.Enabled = true;
            }
            if (TDT.Rows.Count < 1)
            {
                Id.Enabled = true;
                Name.Text = "";
                Address.Text = "";
                Famili.Text = "";
                CodeMeli.Text = "";
                Telphon.Text = "";

                Famili.Enabled = true;
                CodeMeli.Enabled = true;
                Telphon.Enabled = true;

                Name.Enabled = true;
                checkBox1.Enabled = true;
                Address.Enabled = true;
                checkBox1.Enabled = true;
                SaveToolStripButton.Enabled = true;
                NewButton.Enabled = true;
                EditButton.Enabled = false;
            }
        }

        #region New Kardan Etelaat

        /// <summary>
        /// dgcount 0 keeps the grid cursor off the last row after the reload.
        /// </summary>
        private void NewButton_Click(object sender, EventArgs e)
        {
            dgcount = 0;
            Reset();
        }
        #endregion

        #region Edit Kardan etela's

        private void EditButton_Click(object sender, EventArgs e)
        {
            Edit();
        }

        /// <summary>
        /// After confirmation puts the form in edit mode: Id is disabled, which Save reads as
        /// "update", and the grid is disabled so a click cannot replace the Id being edited.
        /// </summary>
        public void Edit()
        {
            DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد " + Id.Text.Trim() + "اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (dr != DialogResult.Yes) { Name.Focus(); return; }
            else
            {
                // The current name and address are kept in GabliName and GabliSharh before the
                // user changes them.
                GabliName = Name.Text.Trim();
                GabliSharh = Address.Text.Trim();
                
                Id.Enabled = false;
                Name.Enabled = true;
                checkBox1.Enabled = true;
                 Address.Enabled = true;
                checkBox1.Enabled = true;
                 Famili.Enabled = true;
                CodeMeli.Enabled = true;
                Telphon.Enabled = true;
                NewButton.Enabled = false;
                SaveToolStripButton.Enabled = true;
                DeleteButton.Enabled = true;
                EditButton.Enabled = false;
                Dg.Enabled = false;
                Name.Focus();
            }
        }

        #endregion

        /// <summary>
        /// KeyPreview is on, so this sees keys before the focused control; each function key runs
        /// its action only when the matching button is enabled.
        /// </summary>
        private void Form_EP_Adavat_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape) 
            {
                // If the form held in Classfrm.F1Form_EP_Adavat is visible, Escape closes that
                // form and this one stays open.
                if (Classfrm.F1Form_EP_Adavat.Visible == true)
                {
                    Classfrm.F1Form_EP_Adavat.Close();
                }
                else
                {
                    // Close is cancelled by Form_MS_Ashgas_FormClosing and the form only hides;
                    // once hidden, its tab in Classfrm.SForm_main1.uiTab1 and the Articles entries
                    // with this title are removed, and errors there are ignored.
                    Close();
                    try
                    {
                        if (!this.Visible)
                        {
                            Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[this.Text.Trim()]);
                            Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == this.Text.Trim());
                        }
                    }
                    catch
                    {

                    }
                }
            }
            if (Keys.F2 == e.KeyCode) { if (NewButton.Enabled == true) { dgcount = 0; Reset(); } else return; }
            if (Keys.F8 == e.KeyCode) { if (EditButton.Enabled == true) Edit(); else return; }
            if (Keys.F4 == e.KeyCode) { if (SaveToolStripButton.Enabled == true) Save(); else return; }
            if (Keys.F5 == e.KeyCode) { if (DeleteButton.Enabled == true) Delete(); else return; }
        }

        private void Form_EP_Adavat_FormClosing(object sender, FormClosingEventArgs e)
        {            
            if (Id.Enabled == false)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + Id.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true;
            }
            else if (BtnE.Visible == false)
            {
                if (Classfrm.F1Form_EP_Adavat.Visible == true) { Classfrm.SForm_EP_F1.DgShowNesbat(); }
                e.Cancel = true;
                this.Hide();
                dgcount = 0; 
                Reset();
            }
        }

        private void DeleteButton_Click(object sender, EventArgs e)
        {
            Delete();
        }

        /// <summary>
        /// Deletes by the Id in the box after confirmation, then reloads with dgcount 0; no check
        /// is made that the Id exists.
        /// </summary>
        public void Delete()
        {
         

            DataTable TDT = new DataTable();
            DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد" + Id.Text.Trim() + "حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (dr != DialogResult.Yes) { Name.Focus(); return; }
            else
            {                        
                ClsFunction.FunQry(false, "delete from   H_Table_JalaseAshkhas  where      Id='" + Id.Text.Trim().Replace("'", "''") + "' ");
                dgcount = 0; 
                Reset();
            }
        }

        /// <summary>
        /// Logs the viewing through ClsFunction.Amalkard with Classfrm.dRemoteDate: the date goes
        /// through ClsFunction.MiladiToShamsi and the time is joined without zero padding, e.g.
        /// 9:05:03 becomes "9:5:3".
        /// </summary>
        private void Form_EP_Adavat_Shown(object sender, EventArgs e)
        {
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", this.Text.Trim(), "", "");
            dgcount = 0;
            Reset();

            // Clears the values returned by an earlier pick so a caller never reads a stale
            // selection.
            TName = "";TFamili="";TCodeMeli="";TTelhon="";
            Name.Focus();

            // In picker mode focus starts in the grid at position -2, on column 1.
            if (BtnEsho)
            {
                Dg.Focus();
                Dg.Row = -2;
                Dg.CurrentColumn = Dg.RootTable.Columns[1];
            }
        }

        /// <summary>
        /// Runs on every show and hide of the reused instance, repeating the focus setup from
        /// Shown.
        /// </summary>
        private void Frm_EP_Adavat_VisibleChanged(object sender, EventArgs e)
        {
            Name.Focus();


            if (BtnEsho)
            {
                Dg.Focus();
                Dg.Row = -2;
                Dg.CurrentColumn = Dg.RootTable.Columns[1];
            }
        }

        /// <summary>
        /// Copies columns 1 to 4 of the current row and closes, which only hides the form; with no
        /// current row the copy throws, the fields stay empty and the form stays open.
        /// </summary>
        private void BtnE_Click(object sender, EventArgs e)
        {
            TName = ""; TFamili = ""; TCodeMeli = ""; TTelhon = "";
            try
            {
               
                TName = Dg.CurrentRow.Cells[1].Value.ToString().Trim();
                TFamili = Dg.CurrentRow.Cells[2].Value.ToString().Trim(); 
                TCodeMeli = Dg.CurrentRow.Cells[3].Value.ToString().Trim(); 
                TTelhon = Dg.CurrentRow.Cells[4].Value.ToString().Trim();
                Close();
            }
            catch
            {
            }
        }

        /// <summary>
        /// BtnE mirrors BtnEsho, and picker mode gets a fixed dialog border while normal mode stays
        /// borderless.
        /// </summary>
        private void Form_MS_Ashgas_Load(object sender, EventArgs e)
        {
            if (BtnEsho == false) { BtnE.Visible = false; }
            else { BtnE.Visible = true; }

            if (BtnE.Visible == true)
            {
                FormBorderStyle = FormBorderStyle.FixedDialog;
            }
            else
                FormBorderStyle = FormBorderStyle.None;
        }

        /// <summary>
        /// A double-click returns the row only in picker mode.
        /// </summary>
        private void Dg_DoubleClick(object sender, EventArgs e)
        {
            if (BtnE.Visible == true)
            {
                BtnE_Click(null, null);
            }
           
        }

        /// <summary>
        /// Every close is cancelled and the form hidden, so the same instance and its grid survive
        /// to the next show.
        /// </summary>
        private void Form_MS_Ashgas_FormClosing(object sender, FormClosingEventArgs e)
        {
           
                e.Cancel = true;
                this.Hide();
       
        }

        /// <summary>
        /// Enter in the grid returns the current row in picker mode; otherwise the key is left to
        /// the grid.
        /// </summary>
        private void Dg_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter)
            {
                if (BtnE.Visible == true)
                {
                    BtnE_Click(null, null);
                }
                
            }
        }        
    }
}
