/*
 * Shows, creates, edits and deletes the well details stored in Table_ER_Zamin_Chah for one land
 * code (CodeZamin) under the current ClsFunction.code_dy. The Enabled states of the three toolbar
 * buttons hold the form's mode: only Save enabled means new entry, only Edit enabled means a
 * locked view of a saved record, and Delete enabled together with Save means an existing record is
 * open for editing. Dgshow loads or clears the fields. Edit marks the rows with Flag='1' and
 * unlocks the fields. Save inserts or updates according to that mode and then calls Dgshow again.
 * Save, Delete and the Shown handler each pass a text summary to ClsFunction.Amalkard, along with
 * the server date and time.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Fensaro;
using Miritor;
using set_data = Miritor.set_data;
using FarsiMessageBox;

namespace Bravara
{
    public partial class Frm_ER_Zamin_Chah : Form
    {
        /// <summary>
        /// Land code whose well record is shown. At 0, Dgshow only clears the form and enables
        /// Save, and no query runs.
        /// </summary>
        public int CodeZamin = 0;
        /// <summary>
        /// Row Id that Save assigns before inserting. The Shown handler passes it, and whatever
        /// value it holds at that point, to Amalkard.
        /// </summary>
        public string Id;
        /// <summary>
        /// Rows loaded by Dgshow. In update mode, Save compares the edited fields with the last of
        /// these rows, so it must hold the values the user started editing from.
        /// </summary>
        DataTable dtr = new DataTable();
        /// <summary>
        /// Text built by Sharh_Save_Delete from the current fields. Save and Delete empty it again
        /// after passing it on.
        /// </summary>
        public string Sharh_save_delete = "";
        public Frm_ER_Zamin_Chah()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Doubles each single quote so the value can sit inside a '...' SQL literal. For example,
        /// ab'c becomes ab''c.
        /// </summary>
        private static string SqlText(string value)
        {
            return value.Replace("'", "''");
        }

        /// <summary>
        /// The time is built from unpadded parts, so 9:05:07 becomes "9:5:7". The view is reported
        /// before Dgshow fills the fields.
        /// </summary>
        private void Form_ER_Zamin_Chah_Shown(object sender, EventArgs e)
        {
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", Text.Trim(), Id+ "," + Sharh_save_delete, "");
            Dgshow();
        }
        /// <summary>
        /// Picks the mode from what the database holds. A nonzero code with rows gives a locked
        /// view with only Edit enabled. A nonzero code with no rows gives empty, editable fields
        /// with only Save enabled.
        /// </summary>
        public void Dgshow()
        {
            if (CodeZamin == 0)
            {
                Reset();
                SaveButton.Enabled = true;
            }
            if (CodeZamin != 0)
            {
                // Save can insert several rows for the same land code, each with a higher Id, so
                // more than one row can match. The fields below always read the last row returned.
                dtr = ClsFunction.FunQry(false, "select * from Table_ER_Zamin_Chah where CodeZamin='" + CodeZamin.ToString().Trim() + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dtr.Rows.Count>0)
                {
                    TDateHafr.Text = dtr.Rows[dtr.Rows.Count - 1]["DateHafr"].ToString();
                    TDateHafrP.Text = dtr.Rows[dtr.Rows.Count - 1]["DateHafrP"].ToString();
                    TOmg.Text = dtr.Rows[dtr.Rows.Count - 1]["Omg"].ToString();
                    TOmgP.Text = dtr.Rows[dtr.Rows.Count - 1]["OmgP"].ToString();
                    TMakan.Text = dtr.Rows[dtr.Rows.Count - 1]["Makan"].ToString();
                    TSharh.Text = dtr.Rows[dtr.Rows.Count - 1]["Sharh"].ToString();
                    TSharhP.Text = dtr.Rows[dtr.Rows.Count - 1]["SharhP"].ToString();
                    // Convert.ToBoolean throws InvalidCastException if the column holds DBNull.
                    // Nothing here catches it.
                    ChGheyrefaal.Checked =Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["GheyreFaal"]);
                    ChParvane.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["Parvane"]);
                    TShParvane.Text = dtr.Rows[dtr.Rows.Count - 1]["ShParvane"].ToString();
                    ChPayankar.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["PayanKar"]);
                    // PassiveControls already sets the three buttons, so the next three lines
                    // leave the state unchanged.
                    PassiveControls();
                    EditButton.Enabled = true;
                    SaveButton.Enabled = false;
                    DeleteButton.Enabled = false;
                }
                else
                {
                    Reset();
                    EditButton.Enabled = false;
                    SaveButton.Enabled = true;
                    DeleteButton.Enabled = false;
                }
            }
        }
        /// <summary>
        /// Clears and unlocks every input. Disabling Delete puts Save into insert mode, but the
        /// Save and Edit buttons are left as they were.
        /// </summary>
        public void Reset()
        {
            TDateHafr.Text = "";
            TDateHafrP.Text = "";
            TOmg.Text = "";
            TOmgP.Text = "";
            TMakan.Text = "";
            TSharh.Text = "";
            TSharhP.Text = "";
            // If ChParvane was checked, unchecking it below raises CheckedChanged, which disables
            // groupPanel1 again.
            ActiveControls();
            ChGheyrefaal.Checked = false;
            ChParvane.Checked = false;
            TShParvane.Text = "";
            ChPayankar.Checked = false;
            DeleteButton.Enabled = false;
        }
        /// <summary>
        /// groupPanel1 holds the permit fields. They can be edited only while ChParvane is checked,
        /// and the designer starts the panel disabled.
        /// </summary>
        private void ChParvane_CheckedChanged(object sender, EventArgs e)
        {
            if (ChParvane.Checked)
            {
                groupPanel1.Enabled = true;
            }
            else
            {
                groupPanel1.Enabled = false;
            }
        }
        private void SaveButton_Click(object sender, EventArgs e)
        {
            Save();
        }
        /// <summary>
        /// Runs after a Yes confirmation. It inserts when Delete is disabled and updates when
        /// Delete is enabled. Each path leaves the form locked, and Dgshow then reloads from the
        /// database.
        /// </summary>
        public void Save()
        {
            DialogResult dlg;
            dlg = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (dlg == DialogResult.Yes)
            {
                // Delete disabled means no record was opened through Edit, so this is a new row.
                if (!DeleteButton.Enabled)
                {
                    DataTable dt = new DataTable();
                    // The next Id is the MAX within this code_dy and land code, plus one: a MAX of
                    // 3 gives "4". With no rows, MAX still returns one row holding NULL. Its
                    // ToString is "", Convert.ToInt32 throws FormatException, and the catch sets
                    // Id to "1".
                    dt = ClsFunction.FunQry(false, "select max(Id) from Table_ER_Zamin_Chah where code_dy='" + ClsFunction.code_dy.Trim() + "' and CodeZamin='" + CodeZamin.ToString().Trim() + "'");
                    if (dt.Rows.Count > 0)
                    {
                        try
                        {
                            Id = (Convert.ToInt32(dt.Rows[0][0].ToString()) + 1).ToString();
                        }
                        catch
                        {
                            Id = "1";
                        }
                    }
                    else
                    {
                        Id = "1";
                    }
                    // The checkbox values are written as the text True or False, and Flag starts
                    // at '0', meaning not open for editing.
                    ClsFunction.FunQry(false, "insert into Table_ER_Zamin_Chah(Id,code_dy,CodeZamin,DateHafr,DateHafrP,Omg,OmgP,Makan,Sharh,GheyreFaal,Parvane,SharhP,ShParvane,PayanKar,Flag) values ('" +
                       Id.ToString().Trim() + "','" + ClsFunction.code_dy.Trim() + "',N'" + ClsFunction.toPersianSQL(CodeZamin.ToString().Trim()) + "','" + SqlText(TDateHafr.Text.Trim()) + "',N'" +
                        ClsFunction.toPersianSQL(TDateHafrP.Text.Trim()) + "','" + SqlText(TOmg.Text.Trim()) + "','" + SqlText(TOmgP.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TMakan.Text.Trim()) + 
                        "',N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "','" + ChGheyrefaal.Checked + "','" + ChParvane.Checked + "',N'" +
                        ClsFunction.toPersianSQL(TSharhP.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TShParvane.Text.Trim()) + "','" + ChPayankar.Checked + 
                        "','0')");
                    // The summary is built from the values just inserted and passed with the new
                    // Id.
                    Sharh_Save_Delete();
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour
                        .ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", Text.Trim(), Id + "," + Sharh_save_delete, "");
                    Sharh_save_delete = "";
                    // Setting Delete to false here means the update branch below is skipped, so
                    // one call never both inserts and updates.
                    PassiveControls();
                    EditButton.Enabled = true;
                    SaveButton.Enabled = false;
                    DeleteButton.Enabled = false;
                }
                // Reached only after Edit enabled Delete.
                if (DeleteButton.Enabled)
                {
                    // Updates every row for this land code and code_dy, and resets Flag to '0',
                    // which releases the mark Edit set.
                    ClsFunction.FunQry(false, " update  Table_ER_Zamin_Chah set DateHafr='" + SqlText(TDateHafr.Text.Trim()) + "',DateHafrP=N'" + SqlText(ClsFunction.toPersianSQL(TDateHafrP.Text.Trim())) + "',Omg='" + SqlText(TOmg.Text.Trim()) +
                          "',OmgP='" + SqlText(TOmgP.Text.Trim()) + "',Makan=N'" + SqlText(ClsFunction.toPersianSQL(TMakan.Text.Trim())) + "',Sharh=N'" + SqlText(ClsFunction.toPersianSQL(TSharh.Text.Trim())) + "',GheyreFaal='" + ChGheyrefaal.Checked + 
                          "',Parvane='" + ChParvane.Checked + "',SharhP=N'" + SqlText(ClsFunction.toPersianSQL(TSharhP.Text.Trim())) + "',ShParvane=N'" + SqlText(ClsFunction.toPersianSQL(TShParvane.Text.Trim())) + "',PayanKar='" + ChPayankar.Checked +
                          "',Flag='0' where CodeZamin='" + CodeZamin.ToString().Trim() + "' and code_dy='" + ClsFunction.code_dy + "'");
                    // Only fields that differ from the last row loaded into dtr are added to Log.
                    // If dtr is empty or a value cannot be converted, the catch keeps whatever Log
                    // had built up to that point.
                    string Log = "";
                    try
                    {
                        if (TDateHafr.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["DateHafr"].ToString()) Log = "تاریخ حفر:" + TDateHafr.Text.Trim() + ",";
                        if (TDateHafrP.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["DateHafrP"].ToString()) Log = Log + "تاریخ حفر پروانه:" + TDateHafrP.Text.Trim() + ",";
                        if (TOmg.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Omg"].ToString()) Log = Log + "عمق چاه:" + TOmg.Text.Trim() + ",";
                        if (TOmgP.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["OmgP"].ToString()) Log = Log + "عمق چاه پروانه:" + TOmgP.Text.Trim() + ",";
                        if (TMakan.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Makan"].ToString()) Log = Log + "مکان:" + TMakan.Text.Trim() + ",";
                        if (TSharh.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Sharh"].ToString()) Log = Log + "شرح:" + TSharh.Text.Trim() + ",";
                        if (TSharhP.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["SharhP"].ToString()) Log = Log + "شرح پروانه:" + TSharhP.Text.Trim() + ",";
                        if (TShParvane.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["ShParvane"].ToString()) Log = Log + TShParvane.Text.Trim() + ",";
                        if (ChGheyrefaal.Checked != Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["GheyreFaal"])) Log += "غیر فعال است,";
                        if (ChParvane.Checked != Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["Parvane"])) Log += "پروانه دارد,";
                        if (ChPayankar.Checked != Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["PayanKar"])) Log += "پایان کار دارد,";
                    }
                    catch
                    {
                    }
                    // When nothing changed, no edit report is made.
                    if (Log != "")
                    {
                        ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour
                       .ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", Text.Trim(), "", Log);
                    }
                    PassiveControls();
                    EditButton.Enabled = true;
                    SaveButton.Enabled = false;
                    DeleteButton.Enabled = false;
                }
                // Reloading refreshes dtr, so the next edit compares against the values just
                // saved.
                Dgshow();
            }
            else
            {
                // On No, nothing is written and focus returns to the first field.
                TDateHafr.Focus();
            }
        }
        /// <summary>
        /// With Delete enabled, an edit is open and the rows still carry Flag='1', so closing is
        /// refused until Save clears the flag. In new-entry mode, the user is asked before unsaved
        /// text is dropped.
        /// </summary>
        private void Form_ER_Zamin_Chah_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (DeleteButton.Enabled)
            {
                MsgBox.ShowMessage(0, "اطلاعات فوق ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true;
            }
            else
            {
                if (SaveButton.Enabled)
                {
                    // Only the text fields are checked. An entry with nothing but ticked boxes
                    // closes without a prompt.
                    if (TDateHafr.Text.Trim() != "" || TOmg.Text.Trim() != "" || TMakan.Text.Trim() != "" || TSharh.Text.Trim() != "" || TShParvane.Text.Trim() != "" || TDateHafrP.Text.Trim() != "" || TOmgP.Text.Trim() != "" || TSharhP.Text.Trim() != "")
                    {
                        var dlg = MsgBox.ShowMessage(0, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        if (dlg != DialogResult.Yes)
                        {
                            e.Cancel = true;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Unlocks the inputs without changing the buttons. Whether groupPanel1 can be used still
        /// depends on ChParvane.
        /// </summary>
        public void ActiveControls()
        {
            TDateHafr.Enabled =true;
            TDateHafrP.Enabled =true;
            TOmg.Enabled =true;
            TOmgP.Enabled =true;
            TMakan.Enabled =true;
            TSharh.Enabled =true;
            TSharhP.Enabled =true;
            ChGheyrefaal.Enabled =true;
            ChParvane.Enabled =true;
            TShParvane.Enabled =true;
            ChPayankar.Enabled =true;
        }
        /// <summary>
        /// Locked view mode: every input is disabled and only Edit is enabled.
        /// </summary>
        public void PassiveControls()
        {
            SaveButton.Enabled = false;
            DeleteButton.Enabled = false;
            EditButton.Enabled = true;
            TDateHafr.Enabled = false;
            TDateHafrP.Enabled = false;
            TOmg.Enabled = false;
            TOmgP.Enabled = false;
            TMakan.Enabled = false;
            TSharh.Enabled = false;
            TSharhP.Enabled = false;
            ChGheyrefaal.Enabled = false;
            ChParvane.Enabled = false;
            TShParvane.Enabled = false;
            ChPayankar.Enabled = false;
        }
        private void EditButton_Click(object sender, EventArgs e)
        {
            Edit();
        }
        /// <summary>
        /// Flag='1' on any matching row means the record is already open for editing, so Edit
        /// refuses. Otherwise, after a Yes, it sets the flag on all matching rows and unlocks the
        /// fields until Save resets it.
        /// </summary>
        public void Edit()
        {
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "select * from Table_ER_Zamin_Chah where  CodeZamin='" + CodeZamin.ToString().Trim() + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy + "'");
            if (dt.Rows.Count > 0)
            {
                MsgBox.ShowMessage(0, "کد توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                var dlg = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dlg == DialogResult.Yes)
                {
                    ClsFunction.FunQry(false, "update Table_ER_Zamin_Chah set Flag='1' where  CodeZamin='" + CodeZamin.ToString().Trim() + "' and code_dy='" + ClsFunction.code_dy + "'");
                    TDateHafr.Focus();
                    ActiveControls();
                    // With Delete enabled, Save updates instead of inserting, FormClosing blocks
                    // closing, and the attachment button opens in editable mode.
                    DeleteButton.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                }
                else
                {
                    TDateHafr.Focus();
                }
            }
        }

        private void DeleteButton_Click(object sender, EventArgs e)
        {
            Delete();
        }
        /// <summary>
        /// Removes every well row for this land code. It also removes the attachment rows stored
        /// under this form's name and the key CodeZamin + "/1", which is the same key the
        /// attachment button and CreateCodeForZamayem use.
        /// </summary>
        public void Delete()
        {
            var dlg = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (dlg == DialogResult.Yes)
            {
                ClsFunction.FunQry(false, "delete from Table_ER_Zamin_Chah where CodeZamin='" + CodeZamin.ToString().Trim() + "' and code_dy='" + ClsFunction.code_dy + "' ");
                ClsFunction.FunQry(false, "delete from Table_P_zamayem where code_dy='" + ClsFunction.code_dy + "' and FrmName=N'" + ClsFunction.toPersianSQL("مشخصات چاه") + "' and CodeRadif='" + CodeZamin + "/1'");
                // This must run before Reset, which empties the fields the summary is built from.
                Sharh_Save_Delete();
                ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", Text.Trim(),Sharh_save_delete, "");
                Sharh_save_delete = "";
                // Delete was only enabled while Edit was disabled and Save enabled, so after Reset
                // the form is in new-entry mode.
                Reset();
            }
            else
            {
                TDateHafr.Focus();
            }
        }
        /// <summary>
        /// The designer sets KeyPreview, so these keys reach the form even while a field has focus.
        /// F8, F4 and F5 obey the same Enabled states as the Edit, Save and Delete buttons.
        /// </summary>
        private void Form_ER_Zamin_Chah_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape)
            {
                Close();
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
            if (e.KeyCode == Keys.F4)
            {
                if (SaveButton.Enabled)
                {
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
        /// Enter or Down on the last permit checkbox moves focus to the toolbar's Save button.
        /// </summary>
        private void ChPayankar_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter || e.KeyCode==Keys.Down)
            {
                ActiveControl = BindingNavigator1;
                SaveButton.Select();
            }
        }
        /// <summary>
        /// For each text field that is not empty, appends a label, a colon, the value and a comma.
        /// For each ticked box, appends a fixed phrase and a comma. For example, a depth of 45 with
        /// only ChParvane ticked gives the depth label followed by ":45," and then the permit
        /// phrase with a comma.
        /// </summary>
        public void Sharh_Save_Delete()
        {
            Sharh_save_delete = "";
            if (TDateHafr.Text.Trim() != "") Sharh_save_delete = "تاریخ حفر:" + TDateHafr.Text.Trim() + ",";
            if (TDateHafrP.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete+"تاریخ حفر پروانه:" + TDateHafrP.Text.Trim() + ",";
            if (TOmg.Text.Trim() != "") Sharh_save_delete =Sharh_save_delete + "عمق چاه:" + TOmg.Text.Trim() + ",";
            if (TOmgP.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "عمق چاه پروانه:" + TOmgP.Text.Trim() + ",";
            if (TMakan.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "مکان:" + TMakan.Text.Trim() + ",";
            if (TSharh.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "شرح:" + TSharh.Text.Trim() + ",";
            if (TSharhP.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "شرح پروانه:" + TSharhP.Text.Trim() + ",";
            if (TShParvane.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "شماره پروانه:" + TShParvane.Text.Trim() + ",";
            if (ChGheyrefaal.Checked == true) Sharh_save_delete = Sharh_save_delete + "غیرفعال است,";
            if (ChParvane.Checked == true) Sharh_save_delete = Sharh_save_delete + "پروانه دارد,";
            if (ChPayankar.Checked == true) Sharh_save_delete = Sharh_save_delete + "پایان کار دارد,";
        }

        /// <summary>
        /// Enter or Down moves to ChParvane and Up moves back to TSharh, overriding the usual tab
        /// order.
        /// </summary>
        private void ChGheyrefaal_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode ==Keys.Enter ||e.KeyCode == Keys.Down)
            {
                ChParvane.Focus();
            }
            if (e.KeyCode==Keys.Up)TSharh.Focus();
        }

        /// <summary>
        /// Subscribed in the designer. It does nothing.
        /// </summary>
        private void BindingNavigator1_Click(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Fills the static fields of set_data for the attachment form, then shows it modally. In
        /// new-entry mode no key is given and editing is allowed. In view mode (Edit enabled) the
        /// key is given and the form only shows. In edit mode (Delete enabled) the key is given and
        /// editing is allowed. HasRecordInDb is left unchanged in new-entry mode.
        /// </summary>
        private void toolStripButton1_Click(object sender, EventArgs e)
        {
            set_data.code_dy = ClsFunction.code_dy.Trim();
            set_data.FrmName = "مشخصات چاه";
            if (!DeleteButton.Enabled && !EditButton.Enabled)
            {
                set_data.CodeRadif = "";
                set_data.HasId = false;
                set_data.OnlyShow = false;
            }
            if (EditButton.Enabled)
            {
                set_data.CodeRadif =CodeZamin+ "/1";
                set_data.HasId = true;
                set_data.HasRecordInDb = true;
                set_data.OnlyShow = true;
            }
            if (DeleteButton.Enabled)
            {
                set_data.CodeRadif = CodeZamin + "/1";
                set_data.HasId = true;
                set_data.HasRecordInDb = true;
                set_data.OnlyShow = false;
            }
            set_data.SFormZamayem.ShowDialog();
        }
        /// <summary>
        /// Inserts a row with Id 1 from the current fields and switches the form into edit mode by
        /// enabling Delete, so a later Save updates that row instead of inserting another. It also
        /// sets the attachment key, so attachments can be stored under CodeZamin + "/1".
        /// </summary>
        public void CreateCodeForZamayem()
        {
            ClsFunction.FunQry(false, "insert into Table_ER_Zamin_Chah(Id,code_dy,CodeZamin,DateHafr,DateHafrP,Omg,OmgP,Makan,Sharh,GheyreFaal,Parvane,SharhP,ShParvane,PayanKar,Flag) values ('" +
                      1 + "','" + ClsFunction.code_dy.Trim() + "',N'" + ClsFunction.toPersianSQL(CodeZamin.ToString().Trim()) + "','" + SqlText(TDateHafr.Text.Trim()) + "',N'" +
                      ClsFunction.toPersianSQL(TDateHafrP.Text.Trim()) + "','" + SqlText(TOmg.Text.Trim()) + "','" + SqlText(TOmgP.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TMakan.Text.Trim()) +
                      "',N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "','" + ChGheyrefaal.Checked + "','" + ChParvane.Checked + "',N'" +
                      ClsFunction.toPersianSQL(TSharhP.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TShParvane.Text.Trim()) + "','" + ChPayankar.Checked +
                      "','0')");
            EditButton.Enabled = false;
            DeleteButton.Enabled = true;
            SaveButton.Enabled = true;
            set_data.CodeRadif = CodeZamin + "/1";
            set_data.HasId = true;
            set_data.HasRecordInDb = true;
        }
    }
}
