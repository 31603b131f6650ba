/*
 * Lists, creates, edits and deletes land rows in Table_ER_Zamin for the current
 * ClsFunction.code_dy, and opens the well, deed, lookup and attachment forms that hang off a land
 * row. TId drives the form: each change of its text runs TId_TextChanged, which reloads dtr and
 * either fills and locks the fields (row found) or clears and unlocks them (no row), and clicks or
 * keys in the grid copy the row's first cell into TId. Lookup boxes keep the shown text in Text
 * and the stored key in Tag; KeyUp clears the Tag on editing keys and Leave resolves it again by a
 * LIKE query or a picker. Save inserts while TId is enabled and updates once Edit or a detail
 * button has disabled it, then Reset reloads the grid, with dgcount choosing the row to select.
 * Save and Delete log an audit entry through ClsFunction.Amalkard with text built by
 * Sharh_Save_Delete.
 */
using System;
using System.Data;
using System.Diagnostics;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_ER_Zamin
    {
        /// <summary>
        /// Id taken from ClsFunction.MaxId by CreateCodeForZamayem just before its insert; the same
        /// value is then written into TId and handed to Miritor.set_data.CodeRadif.
        /// </summary>
        private string idafradForZamayem;
        /// <summary>
        /// Rows loaded by TId_TextChanged for the Id now in TId, including the joined name columns.
        /// Save's edit branch compares the form with its last row to build the change log. While it
        /// is empty, indexing Rows[Count - 1] throws inside Save's try, so no change entry is
        /// written but the update still runs.
        /// </summary>
        private DataTable dtr = new DataTable();
        /// <summary>
        /// Summary text for the audit log. Sharh_Save_Delete fills it, the caller passes it to
        /// Amalkard and then sets it back to "". Sharh_Save_Delete appends whenever the last name
        /// is empty, so this reset keeps one entry's text out of the next.
        /// </summary>
        public string Sharh_save_delete = "";

        public Frm_ER_Zamin()
        {
            // Only builds the designer controls; records and grid data are first loaded when
            // Form_ER_Zamin_Shown calls Reset.
            InitializeComponent();
        }

        /// <summary>
        /// Doubles each single quote so the value can sit inside a '...' literal in the SQL strings
        /// built by hand below, e.g. ab'c becomes ab''c; null is returned unchanged.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? value : value.Replace("'", "''");
        }

        /// <summary>
        /// Passes the year, month and day of Classfrm.dRemoteDate as strings to
        /// ClsFunction.MiladiToShamsi; the result is the date written with each audit entry.
        /// </summary>
        private static string ShamsiDate()
        {
            return ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
        }

        private static string RemoteTime()
        {
            // Builds H:M:S without zero padding, so 09:05:07 becomes "9:5:7"; this is the time
            // written with each audit entry.
            return Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second;
        }

        /// <summary>
        /// Blank or whitespace area gives 0. Otherwise the untrimmed text goes to Convert.ToDecimal
        /// under the current culture, e.g. "120.5" gives 120.5; TMasahat_KeyPress limits typing to
        /// digits and one dot.
        /// </summary>
        private decimal ReadMasahat()
        {
            if (TMasahat.Text.Trim() != "")
                return Convert.ToDecimal(TMasahat.Text);
            return 0;
        }

        /// <summary>
        /// Adds a land row with only the first sixteen columns: block, sub-block, plate, section,
        /// piece and district are not written, so they stay at their database defaults until Save's
        /// update. Flag is stored as '0', and the two check boxes go in as the strings "True" or
        /// "False". The Tags of TNoeZamin, TKarbari, TName and TLastName must be non-null, which
        /// Reset guarantees by setting them to "".
        /// </summary>
        private void InsertZaminForDetails(decimal masahat)
        {
            ClsFunction.FunQry(false, "insert into Table_ER_Zamin(Id,code_dy,Sharh,Masahat,Address,Shomal,Jonub,Sharg,Gharb,NoeZamin,Karbari,Chah,Sanad,Flag,Name,LastName) values ('"
                + ClsFunction.MaxId("Table_ER_Zamin", TId.Text.Trim(), "") + "','"
                + ClsFunction.code_dy.Trim() + "',N'"
                + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "','"
                + masahat + "',N'"
                + ClsFunction.toPersianSQL(TAddress.Text.Trim()) + "',N'"
                + ClsFunction.toPersianSQL(TShomal.Text.Trim()) + "',N'"
                + ClsFunction.toPersianSQL(TJonub.Text.Trim()) + "',N'"
                + ClsFunction.toPersianSQL(TSharg.Text.Trim()) + "',N'"
                + ClsFunction.toPersianSQL(TGharb.Text.Trim()) + "',N'"
                + ClsFunction.toPersianSQL(TNoeZamin.Tag.ToString()) + "',N'"
                + ClsFunction.toPersianSQL(TKarbari.Tag.ToString()) + "','"
                + Chchah.Checked + "','"
                + ChSanad.Checked + "','0',N'"
                + ClsFunction.toPersianSQL(TName.Tag.ToString()) + "',N'"
                + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "')");
            // Builds the summary from the current fields before logging; the fields still hold
            // what was just inserted.
            Sharh_Save_Delete();
            // The stored Id is found by calling MaxId a second time and subtracting one, e.g.
            // insert with 15, next MaxId 16, log shows 15. This matches only when MaxId returns
            // one past the highest stored Id.
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ShamsiDate(), RemoteTime(), "ثبت", "دهیاری", this.Text.Trim(), (Convert.ToInt32(ClsFunction.MaxId("Table_ER_Zamin", TId.Text.Trim(), "")) - 1) + "," + Sharh_save_delete, "");
            Sharh_save_delete = "";
        }

        /// <summary>
        /// True when a row with the trimmed TId exists for the current code_dy; the detail buttons
        /// use it to decide whether a row must be inserted first.
        /// </summary>
        private bool ZaminExists()
        {
            DataTable found = ClsFunction.FunQry(false, "select Id from Table_ER_Zamin where Id='" + SqlText(TId.Text.Trim()) + "' and code_dy ='" + ClsFunction.code_dy + "'");
            return found.Rows.Count > 0;
        }

        /// <summary>
        /// Opens the well-details form for this land. The well form works on CodeZamin, so the land
        /// row must exist in the table before the form is shown. An empty TId inserts a new row and
        /// takes its Id, an existing Id is passed on as is, and a typed Id that is not stored is
        /// inserted first. After an insert the form is locked in edit mode (TId and grid disabled,
        /// Save and Delete on, New and Edit off), so the user has to finish with Save or Delete;
        /// FormClosing refuses to close while TId is disabled.
        /// </summary>
        private void ButtonX5_Click(object sender, EventArgs e)
        {
            decimal masahat = ReadMasahat();
            if (TId.Text.Trim() == "")
            {
                InsertZaminForDetails(masahat);
                // TId is disabled before its text is set, so the TextChanged this assignment
                // raises only refreshes dtr and does not overwrite or lock the fields the user has
                // typed.
                TId.Enabled = false;
                // The new Id is recovered as MaxId minus one, the same way as in the audit entry
                // made by InsertZaminForDetails.
                TId.Text = (Convert.ToInt32(ClsFunction.MaxId("Table_ER_Zamin", TId.Text.Trim(), "")) - 1).ToString();
                Dg.Enabled = false;
                Classfrm.SForm_ER_Zamin_Chah.CodeZamin = Convert.ToInt32(TId.Text.Trim());
                EditButton.Enabled = false;
                NewButton.Enabled = false;
                DeleteButton.Enabled = true;
                SaveButton.Enabled = true;
            }
            else
            {
                // A stored Id needs no insert; the well form just gets the code, and the form's
                // button state stays as TId_TextChanged or Edit left it.
                if (ZaminExists())
                {
                    Classfrm.SForm_ER_Zamin_Chah.CodeZamin = Convert.ToInt32(TId.Text.Trim());
                }
                else
                {
                    // A typed Id that has no row yet is inserted with the Id that MaxId returns
                    // for that text. CodeZamin below is then taken from TId as typed, not from the
                    // value that was inserted.
                    InsertZaminForDetails(masahat);
                    TId.Enabled = false;
                    Dg.Enabled = false;
                    Classfrm.SForm_ER_Zamin_Chah.CodeZamin = Convert.ToInt32(TId.Text.Trim());
                    EditButton.Enabled = false;
                    NewButton.Enabled = false;
                    DeleteButton.Enabled = true;
                    SaveButton.Enabled = true;
                }
            }
            // Loads the well grid for the CodeZamin set above, then titles the form with the
            // owner's name and last name when both are filled.
            Classfrm.SForm_ER_Zamin_Chah.Dgshow();
            if (TName.Text.Trim() != "" && TLastName.Text.Trim() != "")
                Classfrm.SForm_ER_Zamin_Chah.Text = "مشخصات چاه(" + TName.Text + "-" + TLastName.Text + ")";
            else
                Classfrm.SForm_ER_Zamin_Chah.Text = "مشخصات چاه ";
            // Modal; control comes back here only after the well form closes.
            Classfrm.SForm_ER_Zamin_Chah.ShowDialog();
        }

        /// <summary>
        /// Same flow as ButtonX5_Click, but for the deed form: make sure the land row exists, pass
        /// its Id as CodeZamin, load that form's grid, set its title and show it modally.
        /// </summary>
        private void buttonX1_Click(object sender, EventArgs e)
        {
            decimal masahat = ReadMasahat();
            if (TId.Text.Trim() == "")
            {
                InsertZaminForDetails(masahat);
                TId.Enabled = false;
                TId.Text = (Convert.ToInt32(ClsFunction.MaxId("Table_ER_Zamin", TId.Text.Trim(), "")) - 1).ToString();
                Dg.Enabled = false;
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
                NewButton.Enabled = false;
                DeleteButton.Enabled = true;
                Classfrm.SForm_ER_Zamin_Sanad.CodeZamin = Convert.ToInt32(TId.Text.Trim());
            }
            else
            {
                if (ZaminExists())
                {
                    Classfrm.SForm_ER_Zamin_Sanad.CodeZamin = Convert.ToInt32(TId.Text.Trim());
                }
                else
                {
                    InsertZaminForDetails(masahat);
                    TId.Enabled = false;
                    Dg.Enabled = false;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    NewButton.Enabled = false;
                    DeleteButton.Enabled = true;
                    Classfrm.SForm_ER_Zamin_Sanad.CodeZamin = Convert.ToInt32(TId.Text.Trim());
                }
            }
            // The deed form's loader is named dgshow in lower case, unlike the well form's Dgshow.
            Classfrm.SForm_ER_Zamin_Sanad.dgshow();
            if (TName.Text.Trim() != "" && TLastName.Text.Trim() != "")
                Classfrm.SForm_ER_Zamin_Sanad.Text = "اطلاعات سند(" + TName.Text + "-" + TLastName.Text + ")";
            else
                Classfrm.SForm_ER_Zamin_Sanad.Text = "اطلاعات سند";
            Classfrm.SForm_ER_Zamin_Sanad.ShowDialog();
        }

        private void Form_ER_Zamin_Shown(object sender, EventArgs e)
        {
            // Logs a view entry each time the form is shown, then starts from an empty new-entry
            // state with no grid row picked.
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ShamsiDate(), RemoteTime(), "مشاهده", "دهیاری", this.Text.Trim(), "", "");
            dgcount = 0;
            Reset();
        }

        /// <summary>
        /// Puts the form back into new-entry mode and reloads the grid. Save, Delete, New,
        /// FormClosing and the village selectors call it, so each of them ends in the same state.
        /// </summary>
        public void Reset()
        {
            // Shows the current village name; ClsFunction.code_dy, read by the queries below, is
            // the matching key.
            TDeh.Text = ClsFunction.Name_dy;
            try
            {
                Dg.RootTable.FilterCondition = null;
            }
            catch
            {
            }
            // A TextBox raises TextChanged only when its text really changes. Going through " "
            // first makes TId_TextChanged run even if TId was already empty, and with no matching
            // row it clears and enables every field.
            TId.Text = " ";
            TId.Text = "";
            // Tags must be "" and not null, because the insert, Save and the Leave handlers call
            // Tag.ToString(); "" also marks each lookup as not yet resolved.
            TCodeMelli.Tag = "";
            TName.Tag = "";
            TLastName.Tag = "";
            TKarbari.Tag = "";
            TNoeZamin.Tag = "";
            // The well and deed buttons stay disabled until their check boxes are ticked, and the
            // check boxes stay disabled until TLastName_Leave resolves an owner.
            BSanad.Enabled = false;
            BChah.Enabled = false;
            TId.Enabled = true;
            Chchah.Checked = false;
            ChSanad.Checked = false;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            NewButton.Enabled = true;
            SaveButton.Enabled = true;
            Dg.Enabled = true;
            // DgShow reads dgcount, which each caller sets just before calling Reset.
            DgShow();
            tabControl1.SelectedTabIndex = 0;
            TLastName.Focus();
        }

        /// <summary>
        /// Fills the grid with every land row of the current code_dy. Subqueries add the type and
        /// usage names from Table_EP_Tarif, the block and sub-block names from
        /// View_AR_Blok_ZirBlok, and the owner's name, last name and national code from
        /// Table_ER_Khanevar_Afrad. The owner join uses CodeKhanevar = LastName and Id = Name, so
        /// the stored Name and LastName columns hold a member Id and a household code, not text.
        /// TId_TextChanged runs the same query for a single Id.
        /// </summary>
        public void DgShow()
        {
            string codeDy = ClsFunction.code_dy;
            DataTable table = ClsFunction.FunQry(false, "select *,(select Name from Table_EP_Tarif where (FormName=N'انواع زمین' and Id= Table_ER_Zamin.NoeZamin and code_dy='" + codeDy + "'))As NoeZaminTag,(select Name from Table_EP_Tarif where (FormName=N'انواع کاربری' and Id= Table_ER_Zamin.Karbari and code_dy='" + codeDy + "'))As KarbariTag ,(select Name from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Zamin.LastName and Id= Table_ER_Zamin.Name and code_dy='" + codeDy + "')) As NameTag,(select LastName from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Zamin.LastName and Id= Table_ER_Zamin.Name and code_dy='" + codeDy + "')) As LastNameTag ,(select CodeMelli from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Zamin.LastName and Id= Table_ER_Zamin.Name and code_dy='" + codeDy + "')) As CodeMelliTag ,(select NameBoluk from View_AR_Blok_ZirBlok where CodeBoluk=Table_ER_Zamin.CodeBoluk and Id=Table_ER_Zamin.CodeZirBoluk and code_dy='" + codeDy + "') As NameBoluk,(select Name from View_AR_Blok_ZirBlok where CodeBoluk=Table_ER_Zamin.CodeBoluk and Id=Table_ER_Zamin.CodeZirBoluk and code_dy='" + codeDy + "') As NameZirBoluk  from Table_ER_Zamin  where code_dy ='" + codeDy + "'");
            try
            {
                // Detaches the old table first; any error from the grid here is ignored.
                Dg.DataSource = null;
            }
            catch
            {
            }
            Dg.DataSource = table;
            // The grid is only for picking rows; all edits go through the text boxes.
            Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            // dgcount 1 is set after a save and selects the last grid row; an out-of-range row is
            // ignored by the catch.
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
            // Empties every filter-row cell and the filter condition so the reloaded grid shows
            // all rows; any grid error is ignored.
            try
            {
                for (int column = 0; column < Dg.RootTable.Columns.Count; column++)
                    Dg.FilterRow.Cells[column].Value = null;
                Dg.RootTable.FilterCondition = null;
            }
            catch
            {
            }
        }

        private void SaveButton_Click(object sender, EventArgs e)
        {
            // Moving focus to the navigator first makes the focused text box raise Leave, so its
            // lookup resolves the Tag before Save reads it. The F4 key in Form_ER_Zamin_KeyDown
            // does the same.
            this.ActiveControl = BindingNavigator1;
            SaveButton.Select();
            Save();
        }

        /// <summary>
        /// Saves the form. Three checks come first in this order: the Id limit, the mandatory
        /// fields, and a yes/no question. Then it inserts a new row while TId is enabled, or
        /// updates the open row and releases its Flag lock when TId is disabled. Both paths end
        /// with Reset and dgcount 1, so the grid selects its last row.
        /// </summary>
        public void Save()
        {
            decimal masahat = ReadMasahat();
            // Only applies when no Id was typed: if Id 999999999, the largest nine-digit value TId
            // accepts, already exists, saving stops with an error.
            DataTable full = ClsFunction.FunQry(false, "select Id from Table_ER_Zamin where  Id ='999999999' and code_dy='" + ClsFunction.code_dy + "' ");
            if (full.Rows.Count > 0 && string.IsNullOrEmpty(TId.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            // Type must be resolved (text and Tag), and owner last name, name and national code
            // must be filled. Usage may stay empty; its Tag is then stored as "".
            if (string.IsNullOrEmpty(TNoeZamin.Text.Trim()) || string.IsNullOrEmpty(TLastName.Text.Trim()) || string.IsNullOrEmpty(TName.Text.Trim()) || string.IsNullOrEmpty(TCodeMelli.Text.Trim()) || TNoeZamin.Tag.ToString() == "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            DialogResult answer = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (answer != DialogResult.Yes)
            {
                // Declining leaves the form and database unchanged.
                TName.Focus();
                return;
            }

            // An enabled TId means no stored row is open for editing, so this is a new entry. This
            // insert writes all twenty-two columns, including block, plate, section, piece and
            // district.
            if (TId.Enabled)
            {
                ClsFunction.FunQry(false, "insert into Table_ER_Zamin(Id,code_dy,Sharh,Masahat,Address,Shomal,Jonub,Sharg,Gharb,NoeZamin,Karbari,Chah,Sanad,Flag,Name,LastName,CodeBoluk,CodeZirBoluk, ShPelak,Bakh,Gatae,Hoze) values ('"
                    + ClsFunction.MaxId("Table_ER_Zamin", TId.Text.Trim(), "") + "','"
                    + ClsFunction.code_dy.Trim() + "',N'"
                    + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "',N'"
                    + masahat + "',N'"
                    + ClsFunction.toPersianSQL(TAddress.Text.Trim()) + "',N'"
                    + ClsFunction.toPersianSQL(TShomal.Text.Trim()) + "',N'"
                    + ClsFunction.toPersianSQL(TJonub.Text.Trim()) + "',N'"
                    + ClsFunction.toPersianSQL(TSharg.Text.Trim()) + "',N'"
                    + ClsFunction.toPersianSQL(TGharb.Text.Trim()) + "',N'"
                    + ClsFunction.toPersianSQL(TNoeZamin.Tag.ToString()) + "',N'"
                    + ClsFunction.toPersianSQL(TKarbari.Tag.ToString()) + "','"
                    + Chchah.Checked + "','"
                    + ChSanad.Checked + "','0',N'"
                    + ClsFunction.toPersianSQL(TName.Tag.ToString()) + "',N'"
                    + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "','"
                    + SqlText(TIdboluk.Text.Trim()) + "','"
                    + SqlText(TIdZirBoluk.Text.Trim()) + "','"
                    + SqlText(ShPelak.Text.Trim()) + "','"
                    + SqlText(Bakh.Text.Trim()) + "','"
                    + SqlText(Gatae.Text.Trim()) + "','"
                    + SqlText(Hoze.Text.Trim()) + "')");
                Sharh_Save_Delete();
                // The logged Id is MaxId minus one, as in InsertZaminForDetails, with a code label
                // in front.
                ClsFunction.Amalkard(ClsFunction.IdKarbar, ShamsiDate(), RemoteTime(), "ثبت", "دهیاری", this.Text.Trim(), "کد:" + (Convert.ToInt32(ClsFunction.MaxId("Table_ER_Zamin", TId.Text.Trim(), "")) - 1) + "," + Sharh_save_delete, "");
                Sharh_save_delete = "";
                // Selects the last grid row after Reset reloads the grid.
                dgcount = 1;
                Reset();
            }
            else
            {
                // Audit of an edit: each field is compared with the last row of dtr, loaded when
                // this Id was set, and each difference adds "label:new value,". Example: with TId
                // "15" and only the area changed to 120, the detail becomes the code label, 15,
                // then the area label and "120,". Owner, usage and type are compared by Tag with
                // the stored keys. Any exception drops only this log entry.
                try
                {
                    DataRow old = dtr.Rows[dtr.Rows.Count - 1];
                    string changes = "";
                    if (TIdZirBoluk.Text.Trim() != old["CodeZirBoluk"].ToString())
                        changes = changes + "کد زیر بلوک:" + TIdZirBoluk.Text.Trim() + ",";
                    if (TNameZirBoluk.Text.Trim() != old["NameZirBoluk"].ToString())
                        changes = changes + "نام زیر بلوک:" + TNameZirBoluk.Text.Trim() + ",";
                    if (TIdboluk.Text.Trim() != old["CodeBoluk"].ToString())
                        changes = changes + "کد بلوک:" + TIdboluk.Text.Trim() + ",";
                    if (TNameBoluk.Text.Trim() != old["NameBoluk"].ToString())
                        changes = changes + "نام بلوک:" + TNameBoluk.Text.Trim() + ",";
                    if (TCodeMelli.Text.Trim() != old["CodeMelliTag"].ToString())
                        changes = changes + "کد ملی:" + TCodeMelli.Text.Trim() + ",";
                    if (TName.Tag.ToString() != old["Name"].ToString())
                        changes = changes + "نام:" + TName.Text.Trim() + ",";
                    if (TLastName.Tag.ToString() != old["LastName"].ToString())
                        changes = changes + "نام خانوادگی:" + TLastName.Text.Trim() + ",";
                    if (TKarbari.Tag.ToString() != old["Karbari"].ToString())
                        changes = changes + "کاربری:" + TKarbari.Text.Trim() + ",";
                    if (TNoeZamin.Tag.ToString() != old["NoeZamin"].ToString())
                        changes = changes + "نوع زمین:" + TNoeZamin.Text.Trim() + ",";
                    if (TSharh.Text.Trim() != old["Sharh"].ToString())
                        changes = changes + "شرح:" + TSharh.Text.Trim() + ",";
                    if (TMasahat.Text.Trim() != old["Masahat"].ToString())
                        changes = changes + "مساحت:" + TMasahat.Text.Trim() + ",";
                    if (TAddress.Text.Trim() != old["Address"].ToString())
                        changes = changes + "آدرس:" + TAddress.Text.Trim() + ",";
                    if (TShomal.Text.Trim() != old["Shomal"].ToString())
                        changes = changes + "شمال:" + TShomal.Text.Trim() + ",";
                    if (TJonub.Text.Trim() != old["Jonub"].ToString())
                        changes = changes + "جنوب:" + TJonub.Text.Trim() + ",";
                    if (TSharg.Text.Trim() != old["Sharg"].ToString())
                        changes = changes + "شرق:" + TSharg.Text.Trim() + ",";
                    if (TGharb.Text.Trim() != old["Gharb"].ToString())
                        changes = changes + "غرب:" + TGharb.Text.Trim() + ",";
                    if (Chchah.Checked != Convert.ToBoolean(old["Chah"]))
                        changes = changes + "چاه:" + Chchah.Checked.ToString() + ",";
                    if (ChSanad.Checked != Convert.ToBoolean(old["Sanad"]))
                        changes = changes + "سند:" + ChSanad.Checked.ToString() + ",";
                    // An edit that changed nothing writes no audit entry, but the update below
                    // still runs.
                    if (changes != "")
                        ClsFunction.Amalkard(ClsFunction.IdKarbar, ShamsiDate(), RemoteTime(), "اصلاح", "دهیاری", this.Text.Trim(), "", "کد:" + TId.Text + changes);
                }
                catch
                {
                }

                // Rewrites every editable column of the row with this Id and code_dy. Setting Flag
                // back to '0' releases the lock that Edit put on the row.
                ClsFunction.FunQry(false, "update Table_ER_Zamin set ShPelak='" + SqlText(ShPelak.Text.Trim())
                    + "',Bakh='" + SqlText(Bakh.Text.Trim())
                    + "',Gatae='" + SqlText(Gatae.Text.Trim())
                    + "',Hoze='" + SqlText(Hoze.Text.Trim())
                    + "',Sharh = N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim())
                    + "', Masahat = '" + masahat
                    + "' , Address = N'" + ClsFunction.toPersianSQL(TAddress.Text.Trim())
                    + "', Shomal=N'" + ClsFunction.toPersianSQL(TShomal.Text.Trim())
                    + "' , Jonub =N'" + ClsFunction.toPersianSQL(TJonub.Text.Trim())
                    + "',Sharg=N'" + ClsFunction.toPersianSQL(TSharg.Text.Trim())
                    + "' ,Gharb=N'" + ClsFunction.toPersianSQL(TGharb.Text.Trim())
                    + "', NoeZamin=N'" + ClsFunction.toPersianSQL(TNoeZamin.Tag.ToString())
                    + "' ,Karbari=N'" + ClsFunction.toPersianSQL(TKarbari.Tag.ToString())
                    + "' ,Chah='" + Chchah.Checked
                    + "' ,Sanad='" + ChSanad.Checked
                    + "' ,Flag='0' , Name=N'" + ClsFunction.toPersianSQL(TName.Tag.ToString())
                    + "' , LastName=N'" + ClsFunction.toPersianSQL(TLastName.Tag.ToString())
                    + "', CodeBoluk='" + SqlText(TIdboluk.Text.Trim())
                    + "', CodeZirBoluk='" + SqlText(TIdZirBoluk.Text.Trim())
                    + "'  where Id = '" + SqlText(TId.Text.Trim())
                    + "' and  code_dy='" + ClsFunction.code_dy + "' ");
                // Unticking a box removes the row's detail data: all well rows, and below all deed
                // rows, with this CodeZamin are deleted.
                if (!Chchah.Checked)
                {
                    ClsFunction.FunQry(false, "delete from Table_ER_Zamin_Chah where code_dy='" + ClsFunction.code_dy + "' and CodeZamin='" + SqlText(TId.Text.Trim()) + "'");
                }
                if (!ChSanad.Checked)
                {
                    ClsFunction.FunQry(false, "delete from Table_ER_Zamin_Sanad where code_dy='" + ClsFunction.code_dy + "' and CodeZamin='" + SqlText(TId.Text.Trim()) + "'");
                }
                // As after an insert, the last grid row is selected once Reset reloads.
                dgcount = 1;
                Reset();
            }
        }

        private void TLastName_KeyDown(object sender, KeyEventArgs e)
        {
            // F1 opens the household picker modally in its mode 1; TLastName_Leave uses mode 2
            // when a typed name matches several people.
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.SForm_ER_Khanevar_F1.Dgtype = 1;
                Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
            }
        }

        private void TNoeZamin_KeyDown(object sender, KeyEventArgs e)
        {
            // F1 opens the shared SForm_EP_F1 picker with the land-type caption and formtype 4;
            // TNoeZamin_Leave uses 13 for the same list when a typed value matches more than one
            // row.
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "                انتخاب انواع زمین ";
                Classfrm.SForm_EP_F1.Text = "انتخاب انواع زمین";
                Classfrm.SForm_EP_F1.formtype = 4;
                Classfrm.SForm_EP_F1.ShowDialog();
            }
        }

        private void TKarbari_KeyDown(object sender, KeyEventArgs e)
        {
            // Same picker with the usage caption and formtype 5; TKarbari_Leave uses 12 when a
            // typed value matches more than one row.
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "                   انتخاب انواع کاربری";
                Classfrm.SForm_EP_F1.Text = "انتخاب انواع کاربری";
                Classfrm.SForm_EP_F1.formtype = 5;
                Classfrm.SForm_EP_F1.ShowDialog();
            }
        }

        private void TGharb_KeyDown(object sender, KeyEventArgs e)
        {
            // Enter or Down in the west-boundary box, the last field of the second tab, moves
            // focus to the toolbar.
            if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)
                this.ActiveControl = BindingNavigator1;
        }

        /// <summary>
        /// The form is kept for reuse rather than closed. In every path e.Cancel is set, and the
        /// form is either kept open or reset and hidden. A new entry with any typed field asks
        /// before leaving. While TId is disabled (a row open for editing or inserted by a detail
        /// button) closing is refused until Save or Delete. Otherwise filters are cleared, the form
        /// is reset, the SForm_ER_Zamin_F1 grid is refreshed if that form is visible, and the form
        /// hides.
        /// </summary>
        private void Form_ER_Zamin_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (TId.Enabled && SaveButton.Enabled)
            {
                if (TCodeMelli.Text.Trim() != "" || TName.Text.Trim() != "" || TLastName.Text.Trim() != "" || TNoeZamin.Text.Trim() != "" || TKarbari.Text.Trim() != "" || TSharh.Text.Trim() != "" || TMasahat.Text.Trim() != "" || TAddress.Text.Trim() != "" || TSharg.Text.Trim() != "" || TGharb.Text.Trim() != "" || TShomal.Text.Trim() != "" || TJonub.Text.Trim() != "")
                {
                    DialogResult answer = FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    // Answering anything other than yes keeps the form open with its typed values.
                    if (answer != DialogResult.Yes)
                    {
                        e.Cancel = true;
                        return;
                    }
                }
            }
            // Reached after a yes too; with TId enabled that path goes on to reset and hide.
            if (!TId.Enabled)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + TId.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true;
            }
            else
            {
                try
                {
                    for (int column = 0; column < Dg.RootTable.Columns.Count; column++)
                        Dg.FilterRow.Cells[column].Value = null;
                    Dg.RootTable.FilterCondition = null;
                }
                catch
                {
                }
                dgcount = 0;
                Reset();
                // Refreshes the other land list so it shows changes made here.
                if (Classfrm.SForm_ER_Zamin_F1.Visible)
                {
                    Classfrm.SForm_ER_Zamin_F1.dgshow();
                }
                e.Cancel = true;
                this.Hide();
            }
        }

        private void EditButton_Click(object sender, EventArgs e)
        {
            Edit();
        }

        /// <summary>
        /// Opens the shown row for editing. Flag '1' on the row is the lock: if it is already set,
        /// the row is reported as opened by another user and nothing changes. Otherwise the flag is
        /// set, TId and the grid are disabled, and the editable fields are enabled. Save's update
        /// clears the flag; FormClosing will not close the form until Save or Delete ends the edit.
        /// </summary>
        public void Edit()
        {
            DataTable locked = ClsFunction.FunQry(false, "select * from Table_ER_Zamin where  Id='" + SqlText(TId.Text.Trim()) + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy + "'");
            if (locked.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد  " + TId.Text.Trim() + " توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            DialogResult answer = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد " + TId.Text.Trim() + "اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (answer != DialogResult.Yes)
            {
                return;
            }
            // The lock is taken only after the user confirms, so cancelling leaves Flag unchanged.
            ClsFunction.FunQry(false, "update Table_ER_Zamin set Flag='1' where Id='" + SqlText(TId.Text.Trim()) + "' and  code_dy='" + ClsFunction.code_dy + "'");
            TId.Enabled = false;
            Chchah.Enabled = true;
            ChSanad.Enabled = true;
            // Owner name and national code stay disabled; the owner changes only by typing a last
            // name and resolving it in TLastName_Leave.
            TLastName.Enabled = true;
            TKarbari.Enabled = true;
            TNoeZamin.Enabled = true;
            TAddress.Enabled = true;
            TIdZirBoluk.Enabled = true;
            TSharh.Enabled = true;
            TMasahat.Enabled = true;
            TShomal.Enabled = true;
            TJonub.Enabled = true;
            TSharg.Enabled = true;
            TGharb.Enabled = true;
            TLastName.Focus();
            Dg.Enabled = false;
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            ShPelak.Enabled = true;
            Bakh.Enabled = true;
            Gatae.Enabled = true;
            Hoze.Enabled = true;
        }

        private void DeleteButton_Click(object sender, EventArgs e)
        {
            Delete();
        }

        /// <summary>
        /// Deletes the shown land row with its dependent rows. It refuses when the Id is still
        /// referenced in Table_ER_Amaken_Kh or Table_ER_Amaken_Om (as LastNameMalek) or in
        /// Table_AR_Mohasebe_ZirList (as CodeZamin).
        /// </summary>
        public void Delete()
        {
            string id = SqlText(TId.Text.Trim());
            DataTable used = ClsFunction.FunQry(false, "select Id from Table_ER_Amaken_Kh where code_dy='" + ClsFunction.code_dy + "' and  LastNameMalek='" + id + "' UNION select Id from Table_ER_Amaken_Om where code_dy='" + ClsFunction.code_dy + "' and LastNameMalek='" + id + "'  union select Id from Table_AR_Mohasebe_ZirList where CodeZamin='" + id + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (used.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + TId.Text.Trim() + " در فرم های دیگر استفاده شده است و قابل حذف نمیباشد ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            DialogResult answer = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد" + TId.Text.Trim() + "حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (answer != DialogResult.Yes)
            {
                TLastName.Focus();
                return;
            }
            // Removes the land row, then its well and deed rows matched by CodeZamin.
            ClsFunction.FunQry(false, "delete from Table_ER_Zamin  where Id='" + id + "' and  code_dy='" + ClsFunction.code_dy + "'");
            ClsFunction.FunQry(false, "delete from Table_ER_Zamin_Chah  where CodeZamin='" + id + "' and  code_dy='" + ClsFunction.code_dy + "'");
            ClsFunction.FunQry(false, "delete from Table_ER_Zamin_Sanad  where CodeZamin='" + id + "' and  code_dy='" + ClsFunction.code_dy + "'");
            // Attachments are keyed by form title and CodeRadif: this form's own files use the
            // bare Id, and the well and deed forms' files use Id + "/1", e.g. 15 and 15/1.
            ClsFunction.FunQry(false, "delete from Table_P_zamayem where code_dy='" + ClsFunction.code_dy + "' and FrmName=N'" + ClsFunction.toPersianSQL(this.Text.Trim()) + "' and CodeRadif='" + id + "'");
            ClsFunction.FunQry(false, "delete from Table_P_zamayem where code_dy='" + ClsFunction.code_dy + "' and FrmName=N'" + ClsFunction.toPersianSQL("مشخصات چاه") + "' and CodeRadif='" + id + "/1'");
            ClsFunction.FunQry(false, "delete from Table_P_zamayem where code_dy='" + ClsFunction.code_dy + "' and FrmName=N'" + ClsFunction.toPersianSQL("اطلاعات سند") + "' and CodeRadif='" + id + "/1'");
            // The text boxes still show the deleted row here, so the summary describes what was
            // removed.
            Sharh_Save_Delete();
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ShamsiDate(), RemoteTime(), "حذف", "دهیاری", this.Text.Trim(), "کد:" + TId.Text.Trim() + "," + Sharh_save_delete, "");
            Sharh_save_delete = "";
            dgcount = 0;
            Reset();
        }

        private void TCodeMelli_TextChanged(object sender, EventArgs e)
        {
            // A yellow background marks the national code as mandatory while it is empty; it turns
            // white once filled.
            if (string.IsNullOrEmpty(TCodeMelli.Text.Trim()))
                TCodeMelli.BackColor = System.Drawing.Color.LemonChiffon;
            else
                TCodeMelli.BackColor = System.Drawing.Color.White;
        }

        private void Form_ER_Zamin_VisibleChanged(object sender, EventArgs e)
        {
            // Each show or hide returns focus to the owner last-name box, the first field used.
            TLastName.Focus();
        }

        private void Chchah_CheckValueChanged(object sender, EventArgs e)
        {
            // The well button follows its check box, and the deed handler below does the same for
            // its button; Reset and TId_TextChanged set the boxes and so drive both buttons.
            BChah.Enabled = Chchah.Checked;
        }

        private void ChSanad_CheckedChanged(object sender, EventArgs e)
        {
            BSanad.Enabled = ChSanad.Checked;
        }

        private void NewButton_Click(object sender, EventArgs e)
        {
            // Same as F2: start a new entry without selecting a grid row.
            dgcount = 0;
            Reset();
        }

        /// <summary>
        /// The designer sets KeyPreview, so this sees keys before the focused control. Up in the
        /// type box and Down or Enter in the code box go to the last-name box. Escape closes the
        /// zamin F1 form if it is open; otherwise it closes this form. Function keys act only when
        /// their toolbar button is enabled: F2 New, F8 Edit, F4 Save, F5 Delete.
        /// </summary>
        private void Form_ER_Zamin_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Up && TNoeZamin.Focused)
            {
                e.Handled = true;
                TLastName.Focus();
                return;
            }
            if ((e.KeyCode == Keys.Down || e.KeyCode == Keys.Return) && TId.Focused)
            {
                e.Handled = true;
                TLastName.Focus();
                return;
            }
            if (e.KeyCode == Keys.Escape)
            {
                if (Classfrm.f1Form_ER_Zamin.Visible)
                {
                    Classfrm.f1Form_ER_Zamin.Close();
                }
                else
                {
                    // Close goes through FormClosing, which hides the form unless closing is
                    // refused; the form's tab and article entries are removed only if it really
                    // became hidden.
                    Close();
                    try
                    {
                        if (!this.Visible)
                        {
                            // The tab and the Articles entries are found by the form's title; a
                            // missing tab throws and is ignored.
                            Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[this.Text.Trim()]);
                            Classfrm.SForm_main1.Articles.RemoveAll(article => article.FormTitle == this.Text.Trim());
                        }
                    }
                    catch
                    {
                    }
                }
            }
            if (e.KeyCode == Keys.F2 && NewButton.Enabled)
            {
                dgcount = 0;
                Reset();
            }
            if (e.KeyCode == Keys.F8 && EditButton.Enabled)
            {
                Edit();
            }
            if (e.KeyCode == Keys.F4 && SaveButton.Enabled)
            {
                // Focus leaves the current box first so its Leave lookup runs before Save, as in
                // SaveButton_Click.
                this.ActiveControl = BindingNavigator1;
                SaveButton.Select();
                Save();
            }
            if (e.KeyCode == Keys.F5 && DeleteButton.Enabled)
            {
                Delete();
            }
        }

        /// <summary>
        /// Resolves the owner from a typed last name, but only while no name is resolved yet
        /// (TLastName_KeyUp clears the name on every edit). Members of the current code_dy whose
        /// last name contains the text are looked up. One match fills national code, name and last
        /// name, sets TName.Tag to the member Id and TLastName.Tag to the household code, and
        /// enables the check boxes. Several matches open the picker in mode 2. No match clears the
        /// last name after an error.
        /// </summary>
        private void TLastName_Leave(object sender, EventArgs e)
        {
            if (TLastName.Text.Trim() != "" && TName.Text.Trim() == "")
            {
                DataTable found = ClsFunction.FunQry(false, " select CodeMelli,Name,LastName,Id,CodeKhanevar from Table_ER_Khanevar_Afrad where LastName like N'%" + ClsFunction.toPersianSQL(TLastName.Text.Trim()) + "%' and code_dy='" + ClsFunction.code_dy + "'");
                if (found.Rows.Count == 1)
                {
                    DataRow row = found.Rows[0];
                    TCodeMelli.Text = row["CodeMelli"].ToString();
                    TName.Tag = row["Id"].ToString();
                    TName.Text = row["Name"].ToString();
                    TLastName.Tag = row["CodeKhanevar"].ToString();
                    TLastName.Text = row["LastName"].ToString();
                    Chchah.Enabled = true;
                    ChSanad.Enabled = true;
                }
                // The picker is modal; focus returns to the last-name box and the check-box step
                // below is skipped.
                if (found.Rows.Count > 1 && (string.IsNullOrEmpty(TCodeMelli.Text.Trim()) || string.IsNullOrEmpty(TName.Text.Trim())))
                {
                    Classfrm.SForm_ER_Khanevar_F1.Dgtype = 2;
                    Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
                    TLastName.Focus();
                    return;
                }
                if (found.Rows.Count < 1 && TLastName.Text.Trim() != "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نام خانوادگی را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    TLastName.Text = "";
                    Chchah.Enabled = false;
                    ChSanad.Enabled = false;
                    TLastName.Focus();
                    return;
                }
            }
            // Well and deed can be ticked only when the last name is shown and resolved to a
            // household code.
            if (TLastName.Text.Trim() != "" && TLastName.Tag.ToString() != "")
            {
                Chchah.Enabled = true;
                ChSanad.Enabled = true;
            }
            else
            {
                Chchah.Enabled = false;
                ChSanad.Enabled = false;
            }
        }

        /// <summary>
        /// Keeps the area numeric with at most two decimals. Once the text contains a dot followed
        /// by two digits, every key except backspace is refused, wherever the cursor is; e.g. at
        /// "12.50" only backspace works. Other non-digit, non-control characters except the dot are
        /// refused, and so is a second dot. The designer's MaxLength of 9 caps the total length.
        /// </summary>
        private void TMasahat_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (Regex.IsMatch(TMasahat.Text, "\\.\\d\\d") && e.KeyChar != '\b')
            {
                e.Handled = true;
            }
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && e.KeyChar != '.' && e.KeyChar != '\b')
            {
                e.Handled = true;
            }
            if (e.KeyChar == '.' && (sender as TextBox).Text.IndexOf('.') > -1)
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Builds "label:value," for each non-empty field, in a fixed order, for the audit log. The
        /// last-name line assigns instead of appending, so with a last name any older text is
        /// replaced; without one the text is appended, which is why callers reset the field after
        /// use. "well: yes" ends with a comma, "deed: yes" does not.
        /// </summary>
        public void Sharh_Save_Delete()
        {
            if (TLastName.Text.Trim() != "") Sharh_save_delete = "نام خانوادگی:" + TLastName.Text.Trim() + ",";
            if (TName.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "نام:" + TName.Text.Trim() + ",";
            if (TCodeMelli.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "کد ملی:" + TCodeMelli.Text.Trim() + ",";
            if (TNoeZamin.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "نوع زمین:" + TNoeZamin.Text.Trim() + ",";
            if (TSharh.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "شرح:" + TSharh.Text.Trim() + ",";
            if (TMasahat.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "مساحت:" + TMasahat.Text.Trim() + ",";
            if (TAddress.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "آدرس:" + TAddress.Text.Trim() + ",";
            if (TKarbari.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "کاربری:" + TKarbari.Text.Trim() + ",";
            if (TShomal.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "شمال:" + TShomal.Text.Trim() + ",";
            if (TJonub.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "جنوب:" + TJonub.Text.Trim() + ",";
            if (TSharg.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "شرق:" + TSharg.Text.Trim() + ",";
            if (TGharb.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "غرب:" + TGharb.Text.Trim() + ",";
            if (TIdZirBoluk.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "کد زیر بلوک:" + TIdZirBoluk.Text.Trim() + ",";
            if (TIdboluk.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "کد  بلوک:" + TIdboluk.Text.Trim() + ",";
            if (TNameZirBoluk.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "  نام زیر بلوک:" + TNameZirBoluk.Text.Trim() + ",";
            if (TNameBoluk.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "نام  بلوک:" + TNameBoluk.Text.Trim() + ",";
            if (Chchah.Checked) Sharh_save_delete += "چاه دارد,";
            if (ChSanad.Checked) Sharh_save_delete += "سند دارد";
        }

        private void Dg_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                // Copies the first cell of the current grid row into TId; its TextChanged loads
                // that row. A click with no current row or a null cell throws and is ignored.
                // Dg_KeyUp below does the same after keyboard movement.
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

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
        /// Resolves a typed land type only when text is present and the Tag was cleared by
        /// TNoeZamin_KeyUp. Only active entries (Gheyrefaal = '0') of the current code_dy whose
        /// name contains the text are searched. One match sets the full name and Id, several open
        /// the picker, none shows an error and keeps focus here.
        /// </summary>
        private void TNoeZamin_Leave(object sender, EventArgs e)
        {
            if (TNoeZamin.Text.Trim() != "" && TNoeZamin.Tag.ToString().Trim() == "")
            {
                DataTable found = ClsFunction.FunQry(false, " select Name,Id from Table_EP_Tarif where FormName =N'انواع زمین' and Gheyrefaal='0' and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(TNoeZamin.Text.Trim()) + "%' ");
                if (found.Rows.Count == 1)
                {
                    TNoeZamin.Text = found.Rows[0]["Name"].ToString();
                    TNoeZamin.Tag = found.Rows[0]["Id"].ToString();
                }
                if (found.Rows.Count > 1)
                {
                    Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "               انتخاب انواع زمین";
                    Classfrm.SForm_EP_F1.Text = "انتخاب انواع زمین";
                    Classfrm.SForm_EP_F1.formtype = 13;
                    Classfrm.SForm_EP_F1.ShowDialog();
                    TNoeZamin.Focus();
                }
                if (found.Rows.Count < 1 && TNoeZamin.Text.Trim() != "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نوع زمین را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    TNoeZamin.Focus();
                    return;
                }
                if (TNoeZamin.Text.Trim() == "")
                {
                    TNoeZamin.Tag = "";
                }
            }
        }

        /// <summary>
        /// Same resolution as TNoeZamin_Leave for the usage list; TKarbari_KeyUp clears the Tag on
        /// edits so the lookup runs again.
        /// </summary>
        private void TKarbari_Leave(object sender, EventArgs e)
        {
            if (TKarbari.Text.Trim() != "" && TKarbari.Tag.ToString().Trim() == "")
            {
                DataTable found = ClsFunction.FunQry(false, " select Name,Id from Table_EP_Tarif where FormName =N'انواع کاربری' and Gheyrefaal='0' and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(TKarbari.Text.Trim()) + "%' ");
                if (found.Rows.Count == 1)
                {
                    TKarbari.Text = found.Rows[0]["Name"].ToString();
                    TKarbari.Tag = found.Rows[0]["Id"].ToString();
                }
                if (found.Rows.Count > 1)
                {
                    Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "                 انتخاب انواع کاربری";
                    Classfrm.SForm_EP_F1.Text = "انتخاب انواع کاربری";
                    Classfrm.SForm_EP_F1.formtype = 12;
                    Classfrm.SForm_EP_F1.ShowDialog();
                    TKarbari.Focus();
                }
                if (found.Rows.Count < 1 && TKarbari.Text.Trim() != "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نوع کاربری را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    TKarbari.Focus();
                    return;
                }
                if (TKarbari.Text.Trim() == "")
                {
                    TKarbari.Tag = "";
                }
            }
        }

        /// <summary>
        /// Runs for every change of TId, including each keystroke and each set from code, and
        /// always reloads dtr for the new Id. If the row exists and TId is enabled (browsing), the
        /// fields are filled with text from the joined columns and keys in the Tags, everything is
        /// locked, and only Edit and New are offered. If the row exists but TId is disabled (just
        /// set by a detail button or CreateCodeForZamayem), only dtr changes. If no row exists, all
        /// fields are cleared and unlocked for a new entry.
        /// </summary>
        private void TId_TextChanged(object sender, EventArgs e)
        {
            string codeDy = ClsFunction.code_dy;
            dtr = ClsFunction.FunQry(false, "select *,(select Name from Table_EP_Tarif where (FormName=N'انواع زمین' and Id= Table_ER_Zamin.NoeZamin and code_dy='" + codeDy + "'))As NoeZaminTag,(select Name from Table_EP_Tarif where (FormName=N'انواع کاربری' and Id= Table_ER_Zamin.Karbari and code_dy='" + codeDy + "'))As KarbariTag ,(select Name from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Zamin.LastName and Id= Table_ER_Zamin.Name and code_dy='" + codeDy + "')) As NameTag,(select LastName from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Zamin.LastName and Id= Table_ER_Zamin.Name and code_dy='" + codeDy + "')) As LastNameTag ,(select CodeMelli from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Zamin.LastName and Id= Table_ER_Zamin.Name and code_dy='" + codeDy + "')) As CodeMelliTag,(select NameBoluk from View_AR_Blok_ZirBlok where CodeBoluk=Table_ER_Zamin.CodeBoluk and Id=Table_ER_Zamin.CodeZirBoluk and code_dy='" + codeDy + "') As NameBoluk,(select Name from View_AR_Blok_ZirBlok where CodeBoluk=Table_ER_Zamin.CodeBoluk and Id=Table_ER_Zamin.CodeZirBoluk and code_dy='" + codeDy + "') As NameZirBoluk  from Table_ER_Zamin where  Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + codeDy + "'");
            if (dtr.Rows.Count > 0)
            {
                // A disabled TId means the user's typed values must stay; dtr alone is refreshed
                // for Save's change log.
                if (TId.Enabled)
                {
                    DataRow row = dtr.Rows[0];
                    TCodeMelli.Text = row["CodeMelliTag"].ToString();
                    TName.Text = row["NameTag"].ToString();
                    TName.Tag = row["Name"].ToString();
                    TLastName.Text = row["LastNameTag"].ToString();
                    TLastName.Tag = row["LastName"].ToString();
                    TKarbari.Text = row["KarbariTag"].ToString();
                    TKarbari.Tag = row["Karbari"].ToString();
                    TNoeZamin.Text = row["NoeZaminTag"].ToString();
                    TNoeZamin.Tag = row["NoeZamin"].ToString();
                    TSharh.Text = row["Sharh"].ToString();
                    TMasahat.Text = row["Masahat"].ToString();
                    TAddress.Text = row["Address"].ToString();
                    TShomal.Text = row["Shomal"].ToString();
                    TJonub.Text = row["Jonub"].ToString();
                    TSharg.Text = row["Sharg"].ToString();
                    TGharb.Text = row["Gharb"].ToString();
                    TIdZirBoluk.Text = row["CodeZirBoluk"].ToString();
                    TNameZirBoluk.Text = row["NameZirBoluk"].ToString();
                    TNameBoluk.Text = row["NameBoluk"].ToString();
                    TIdboluk.Text = row["CodeBoluk"].ToString();
                    // Chah and Sanad must hold values Convert.ToBoolean accepts, such as the
                    // "True"/"False" strings the inserts write.
                    Chchah.Checked = Convert.ToBoolean(row["Chah"]);
                    ChSanad.Checked = Convert.ToBoolean(row["Sanad"]);
                    ShPelak.Text = row["ShPelak"].ToString();
                    Bakh.Text = row["Bakh"].ToString();
                    Gatae.Text = row["Gatae"].ToString();
                    Hoze.Text = row["Hoze"].ToString();
                    ShPelak.Enabled = false;
                    Bakh.Enabled = false;
                    Gatae.Enabled = false;
                    Hoze.Enabled = false;
                    TName.Enabled = false;
                    TLastName.Enabled = false;
                    TKarbari.Enabled = false;
                    TNoeZamin.Enabled = false;
                    TAddress.Enabled = false;
                    TSharh.Enabled = false;
                    TIdZirBoluk.Enabled = false;
                    TMasahat.Enabled = false;
                    TShomal.Enabled = false;
                    TJonub.Enabled = false;
                    TSharg.Enabled = false;
                    TGharb.Enabled = false;
                    Chchah.Enabled = false;
                    ChSanad.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    NewButton.Enabled = true;
                }
            }
            else
            {
                // Block and sub-block names are cleared but not unlocked; they are filled only by
                // TIdZirBoluk_Leave or its picker.
                TIdZirBoluk.Text = "";
                TNameZirBoluk.Text = "";
                TNameBoluk.Text = "";
                TIdboluk.Text = "";
                TCodeMelli.Text = "";
                TName.Text = "";
                TLastName.Text = "";
                TKarbari.Text = "";
                TNoeZamin.Text = "";
                TSharh.Text = "";
                TMasahat.Text = "";
                TAddress.Text = "";
                TShomal.Text = "";
                TJonub.Text = "";
                TSharg.Text = "";
                TGharb.Text = "";
                TCodeMelli.Tag = "";
                TName.Tag = "";
                TLastName.Tag = "";
                ShPelak.Text = "";
                Bakh.Text = "";
                Gatae.Text = "";
                Hoze.Text = "";
                ShPelak.Enabled = true;
                Bakh.Enabled = true;
                Gatae.Enabled = true;
                Hoze.Enabled = true;
                TIdZirBoluk.Enabled = true;
                Chchah.Checked = false;
                ChSanad.Checked = false;
                TLastName.Enabled = true;
                TKarbari.Enabled = true;
                TNoeZamin.Enabled = true;
                TAddress.Enabled = true;
                TSharh.Enabled = true;
                TMasahat.Enabled = true;
                TShomal.Enabled = true;
                TJonub.Enabled = true;
                TSharg.Enabled = true;
                TGharb.Enabled = true;
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
                NewButton.Enabled = true;
                TKarbari.Tag = "";
                TNoeZamin.Tag = "";
            }
        }

        /// <summary>
        /// True for any key except Enter, the arrows, F2 and F12. KeyUp handlers use it so that
        /// typing invalidates a resolved lookup while moving on does not, e.g. a letter in the
        /// usage box clears its Tag, Down keeps it.
        /// </summary>
        private static bool IsEditingKey(Keys key)
        {
            return key != Keys.Return && key != Keys.Down && key != Keys.Up && key != Keys.Right && key != Keys.Left && key != Keys.F12 && key != Keys.F2;
        }

        /// <summary>
        /// Editing the last name drops the resolved owner (name, national code and all three Tags)
        /// and locks the check boxes until TLastName_Leave resolves it again.
        /// </summary>
        private void TLastName_KeyUp(object sender, KeyEventArgs e)
        {
            if (IsEditingKey(e.KeyCode))
            {
                TName.Text = "";
                TCodeMelli.Text = "";
                TLastName.Tag = "";
                TName.Tag = "";
                TCodeMelli.Tag = "";
                Chchah.Enabled = false;
                ChSanad.Enabled = false;
            }
        }

        private void TNoeZamin_KeyUp(object sender, KeyEventArgs e)
        {
            // Any edit makes the land type unresolved, so TNoeZamin_Leave looks it up again.
            if (IsEditingKey(e.KeyCode))
                TNoeZamin.Tag = "";
        }

        private void TIdboluk_KeyUp(object sender, KeyEventArgs e)
        {
        }

        /// <summary>
        /// Resolves a typed sub-block only while the block code is empty; TIdZirBoluk_KeyUp clears
        /// it on edits. Active sub-blocks of the current code_dy whose Id or name contains the text
        /// are searched. One match fills sub-block Id and name and block code and name, several
        /// open the block picker with formtype 2 (F1 uses 1), none shows an error.
        /// </summary>
        private void TIdZirBoluk_Leave(object sender, EventArgs e)
        {
            if (TIdboluk.Text.Trim() == "" && TIdZirBoluk.Text != "")
            {
                string search = SqlText(TIdZirBoluk.Text.Trim());
                DataTable found = ClsFunction.FunQry(false, " select Name,Id,CodeBoluk,NameBoluk from View_AR_Blok_ZirBlok where   GheyreFaal='0' and code_dy='" + ClsFunction.code_dy + "' and (Id like N'%" + search + "%' or  Name like '%" + search + "%')");
                if (found.Rows.Count == 1)
                {
                    TNameZirBoluk.Text = found.Rows[0]["Name"].ToString();
                    TIdZirBoluk.Text = found.Rows[0]["Id"].ToString();
                    TIdboluk.Text = found.Rows[0]["CodeBoluk"].ToString();
                    TNameBoluk.Text = found.Rows[0]["NameBoluk"].ToString();
                }
                if (found.Rows.Count > 1)
                {
                    Classfrm.Sform_AR_Blok_F1.formtype = 2;
                    Classfrm.Sform_AR_Blok_F1.ShowDialog();
                    TIdZirBoluk.Focus();
                }
                if (found.Rows.Count < 1 && TIdZirBoluk.Text.Trim() != "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا کد زیر بلوک را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    TIdZirBoluk.Focus();
                    return;
                }
                if (TIdZirBoluk.Text.Trim() == "")
                {
                    TIdboluk.Text = "";
                    TNameBoluk.Text = "";
                    TNameZirBoluk.Text = "";
                }
            }
        }

        private void TIdZirBoluk_KeyUp(object sender, KeyEventArgs e)
        {
            if (IsEditingKey(e.KeyCode))
            {
                // Clearing the block code reopens the lookup guard in TIdZirBoluk_Leave.
                TIdboluk.Text = "";
                TNameBoluk.Text = "";
                TNameZirBoluk.Text = "";
            }
        }

        private void TIdZirBoluk_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.Sform_AR_Blok_F1.formtype = 1;
                Classfrm.Sform_AR_Blok_F1.ShowDialog();
            }
            // Enter or Down moves focus to the toolbar, which also makes this box raise Leave and
            // run its lookup.
            if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)
            {
                SaveButton.Select();
                this.ActiveControl = BindingNavigator1;
            }
        }

        private void TKarbari_KeyUp(object sender, KeyEventArgs e)
        {
            // Any edit makes the usage unresolved, so TKarbari_Leave looks it up again.
            if (IsEditingKey(e.KeyCode))
                TKarbari.Tag = "";
        }

        /// <summary>
        /// Writes the grid's rows to an .xlsx file named after the form title by default. Any
        /// export error ends the method silently.
        /// </summary>
        private void ExportExcel_Click(object sender, EventArgs e)
        {
            string fileName = string.Empty;
            SaveFileDialog dialog = new SaveFileDialog();
            dialog.Filter = "Excel files |*.xlsx";
            dialog.FilterIndex = 2;
            dialog.RestoreDirectory = true;
            dialog.FileName = this.Text;
            if (dialog.ShowDialog() == DialogResult.OK)
            {
                fileName = dialog.FileName;
                try
                {
                    CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), fileName);
                }
                catch (Exception)
                {
                    return;
                }
                try
                {
                    // The file is opened with its default program only when Table_TanZimat_deh has
                    // some row with ShowExcel '1'; this query has no code_dy filter, and errors
                    // are ignored.
                    DataTable settings = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (settings.Rows.Count > 0)
                    {
                        Process.Start(fileName);
                    }
                }
                catch
                {
                }
            }
        }

        /// <summary>
        /// Opens the attachment form for this record. FrmName is the form title and CodeRadif the
        /// Id, the same keys Delete uses to remove rows from Table_P_zamayem. With an Id, OnlyShow
        /// is true while Edit is offered (a stored row being browsed), and HasRecordInDb is true
        /// while TId is disabled.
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
                Miritor.set_data.OnlyShow = EditButton.Enabled;
                Miritor.set_data.HasRecordInDb = !TId.Enabled;
            }
            Miritor.set_data.sharh = "";
            Miritor.set_data.SFormZamayem.ShowDialog();
        }

        /// <summary>
        /// Inserts a full row under a fresh MaxId and opens it for editing, leaving the attachment
        /// data pointing at it. TId is set while still enabled, so TextChanged fills the fields
        /// from the new row and locks them. The lines after it then disable TId and unlock the
        /// fields, ending in the same state as Edit without setting Flag.
        /// </summary>
        public void CreateCodeForZamayem()
        {
            decimal masahat = ReadMasahat();
            idafradForZamayem = ClsFunction.MaxId("Table_ER_Zamin", TId.Text.Trim(), "");
            ClsFunction.FunQry(false, "insert into Table_ER_Zamin(Id,code_dy,Sharh,Masahat,Address,Shomal,Jonub,Sharg,Gharb,NoeZamin,Karbari,Chah,Sanad,Flag,Name,LastName,CodeBoluk,CodeZirBoluk,ShPelak,Bakh,Gatae,Hoze) values ('"
                + idafradForZamayem + "','"
                + ClsFunction.code_dy.Trim() + "',N'"
                + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "',N'"
                + masahat + "',N'"
                + ClsFunction.toPersianSQL(TAddress.Text.Trim()) + "',N'"
                + ClsFunction.toPersianSQL(TShomal.Text.Trim()) + "',N'"
                + ClsFunction.toPersianSQL(TJonub.Text.Trim()) + "',N'"
                + ClsFunction.toPersianSQL(TSharg.Text.Trim()) + "',N'"
                + ClsFunction.toPersianSQL(TGharb.Text.Trim()) + "',N'"
                + ClsFunction.toPersianSQL(TNoeZamin.Tag.ToString()) + "',N'"
                + ClsFunction.toPersianSQL(TKarbari.Tag.ToString()) + "','"
                + Chchah.Checked + "','"
                + ChSanad.Checked + "','0',N'"
                + ClsFunction.toPersianSQL(TName.Tag.ToString()) + "',N'"
                + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "','"
                + SqlText(TIdboluk.Text.Trim()) + "','"
                + SqlText(TIdZirBoluk.Text.Trim()) + "','"
                + SqlText(ShPelak.Text.Trim()) + "','"
                + SqlText(Bakh.Text.Trim()) + "','"
                + SqlText(Gatae.Text.Trim()) + "','"
                + SqlText(Hoze.Text.Trim()) + "')");
            TId.Text = idafradForZamayem;
            TId.Enabled = false;
            Chchah.Enabled = true;
            ChSanad.Enabled = true;
            TLastName.Enabled = true;
            TKarbari.Enabled = true;
            TNoeZamin.Enabled = true;
            TAddress.Enabled = true;
            TIdZirBoluk.Enabled = true;
            TSharh.Enabled = true;
            TMasahat.Enabled = true;
            TShomal.Enabled = true;
            TJonub.Enabled = true;
            TSharg.Enabled = true;
            TGharb.Enabled = true;
            TLastName.Focus();
            Dg.Enabled = false;
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            ShPelak.Enabled = true;
            Bakh.Enabled = true;
            Gatae.Enabled = true;
            Hoze.Enabled = true;
            // Points the attachment data at the Id just inserted, marked as stored.
            Miritor.set_data.CodeRadif = TId.Text.Trim();
            Miritor.set_data.HasId = true;
            Miritor.set_data.HasRecordInDb = true;
        }

        private void TDeh_KeyDown(object sender, KeyEventArgs e)
        {
            // F1 sets calriro.set_narmafzar.NoeMali to 3 and NoeBarname, then calls Lode. Reset
            // then reads ClsFunction.Name_dy and code_dy again, so the name shown and the grid
            // follow whatever Lode leaves in them.
            if (e.KeyCode == Keys.F1)
            {
                calriro.set_narmafzar.NoeMali = 3;
                calriro.set_data.NoeBarname = "Dehyari";
                calriro.set_data.Lode();
                Reset();
            }
        }

        private void ButtonX5_Click_1(object sender, EventArgs e)
        {
            // The small button beside the village box does the same as F1 in that box.
            calriro.set_narmafzar.NoeMali = 3;
            calriro.set_data.NoeBarname = "Dehyari";
            calriro.set_data.Lode();
            Reset();
        }
    }
}
