/*
 * Maintains two related tables for the current ClsFunction.code_dy: a list of named entries in
 * Table_AR_Am_Arse_Darsad and, for one chosen list, a chain of area ranges with a Darsad value
 * each in Table_AR_Am_Arse_Darsad_Zarib. Tab 0 edits the lists and tab 1 edits the ranges of the
 * list held in CodeList; the toolbar buttons and F2/F4/F5/F8 both branch on tab1.SelectedTabIndex.
 * Picking a grid row copies its Id into TId or TIdD, and their TextChanged handlers load that row,
 * fill the fields and switch between save mode and edit mode. Starting an edit writes Flag='1' and
 * hides the other tab until a save writes Flag='0'. Closing resets the form and hides it instead
 * of disposing it, so the same instance is shown again.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.Data.SqlClient;
using Janus.Windows.GridEX;
using FarsiMessageBox;
using DevComponents.DotNetBar.Rendering;
using Microsoft.Win32;
using DevComponents.DotNetBar;
using System.Text.RegularExpressions;
using Janus.Windows.GridEX.EditControls;
using Janus.Windows.GridEX.Export;
using System.Diagnostics;
using System.Globalization;

namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsada : Form
    {
        /// <summary>
        /// Chooses the row the grids select after a reload: 1 (set after a save) moves to the last
        /// row, 0 (set on open, delete, F2 and close) moves Row to -3.
        /// </summary>
        public int dgcount = 0;
        /// <summary>
        /// Id of the list whose ranges tab 1 shows; filled by Dg_DoubleClick and cleared on the
        /// switch back to tab 0. While it is 0, SaveZarib refuses to save and tab 1 shows an error
        /// message.
        /// </summary>
        public int CodeList = 0;
        /// <summary>
        /// Row loaded by TId_TextChanged; SaveList's update branch compares its last row with the
        /// edited fields to build the change log.
        /// </summary>
        DataTable dtr = new DataTable();
        /// <summary>
        /// Log text gathered by Sharh_Save_DeleteArzesh and passed to ClsFunction.Amalkard; each
        /// caller empties it right after logging, so text never carries over to the next entry.
        /// </summary>
        public string Sharh_save_deleteArzesh = "";
        public string Sharh_save_deleteDaftarche = "";
        /// <summary>
        /// Row loaded by TIdD_TextChanged; SaveZarib's update branch compares row 0 with the edited
        /// range fields to log only what changed.
        /// </summary>
        DataTable dtr2 = new DataTable();
        /// <summary>
        /// Untrimmed length of TName.Text, set when tab 1 is opened to decide whether the title is
        /// cut to 50 characters.
        /// </summary>
        public int lengh = 0;

        public Frm_AR_Am_Arse_Darsada()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. O'Neil
        /// becomes O''Neil; a null value becomes an empty string.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }

        /// <summary>
        /// Parses with invariant culture and writes the decimal back, so "012.50" becomes "12.50"
        /// (decimal keeps the scale); text that is not a number throws FormatException to the
        /// caller.
        /// </summary>
        private static string SqlNumber(string value)
        {
            return Convert.ToDecimal(value, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture);
        }

        private void Frm_AR_Am_Arse_Darsad_Shown(object sender, EventArgs e)
        {
            // Logs a view entry. The time is written as Hour:Minute:Second with no zero padding,
            // so 9h 5m 3s gives "9:5:3".
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", this.Text.Trim(), "", "");

            // Resets both tabs with dgcount 0 each time the form is shown, because closing only
            // hides it and old state would remain.
            dgcount = 0;
            Resetarzesh();
            ResetDaftarche();
            TName.Focus();
        }
        /// <summary>
        /// Returns tab 0 to new-entry mode: filter cleared, TId empty and enabled, grid reloaded,
        /// Save and New on, Edit and Delete off. It also shows tab 1 again in case EditList hid it.
        /// </summary>
        public void Resetarzesh()
        {
            try
            {
                Dg.RootTable.FilterCondition = null;
            }
            catch { }
            // Setting " " first makes TextChanged fire even when TId is already empty, so
            // TId_TextChanged always runs and clears and enables TName and TSharh.
            TId.Text = " ";
            TId.Text = "";
            TId.Enabled = true;
            DgshowArzesh();
            Dg.Enabled = true;
            NewButton.Enabled = true; DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            SaveButton.Enabled = true;
            tab1.Tabs[1].Visible = true;
            TName.Focus();
        }
        /// <summary>
        /// Reloads Dg from the database ordered by Id and makes it read-only; the row is then
        /// placed by dgcount. Each Row assignment is in a try, so a value the grid rejects, as on
        /// an empty table, is ignored.
        /// </summary>
        public void DgshowArzesh()
        {
            DataTable Dt = new DataTable();
            Dt = ClsFunction.FunQry(false, "select * from Table_AR_Am_Arse_Darsad where code_dy='" + ClsFunction.code_dy + "' order by Id");
            try { Dg.DataSource = null; }
            catch { }
            this.Dg.DataSource = Dt;
            Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            // After a save the grid moves to the last row, which holds the newest Id because the
            // query orders by Id.
            if (dgcount == 1)
            {
                try { this.Dg.Row = Dg.RowCount - 1; }
                catch { }
            }
            if (dgcount == 0)
            {
                try { this.Dg.Row = -3; }
                catch { }
            }
        }
        /// <summary>
        /// Returns tab 1 to new-entry mode. Emptying TIdD through " " and then "" makes
        /// TIdD_TextChanged run, which proposes the next TAzMetrajh; the method also shows tab 0
        /// again in case EditZarib hid it.
        /// </summary>
        public void ResetDaftarche()
        {
            try
            {
                DgDaftarche.RootTable.FilterCondition = null;
            }
            catch { }
            TIdD.Text = " ";
            TIdD.Text = "";
            TIdD.Enabled = true;
            DgDaftarche.Enabled = true;
            dgshowDaftarche();
            NewButton.Enabled = true; DeleteButton.Enabled = false;
            tab1.Tabs[0].Visible = true;
            TTaMetrajh.Focus();
        }
        public void dgshowDaftarche()
        {
            DataTable Dt = new DataTable();
            // Only ranges of the list in CodeList are shown; when CodeList is 0 the query matches
            // lists with Id 0.
            Dt = ClsFunction.FunQry(false, "select * from Table_AR_Am_Arse_Darsad_Zarib where code_dy='" + ClsFunction.code_dy + "' and CodeList='" + CodeList + "' order by Id");
            try { DgDaftarche.DataSource = null; }
            catch { }
            this.DgDaftarche.DataSource = Dt;
            DgDaftarche.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            if (dgcount == 1)
            {
                try { this.DgDaftarche.Row = DgDaftarche.RowCount - 1; }
                catch { }
            }
            if (dgcount == 0)
            {
                try { this.DgDaftarche.Row = -3; }
                catch { }
            }
        }
        /// <summary>
        /// Moving focus to the toolbar before saving makes the focused text box raise Leave, so
        /// TDarsad_Leave has formatted the value before SaveList or SaveZarib reads it.
        /// </summary>
        private void SaveButton_Click(object sender, EventArgs e)
        {
            this.ActiveControl = BindingNavigator1;
            SaveButton.Select();
            if (tab1.SelectedTabIndex == 0)
                SaveList();
            if (tab1.SelectedTabIndex == 1)
                SaveZarib();
        }
        /// <summary>
        /// Validation runs in order and stops at the first failure: the Id 999999999 guard, a
        /// non-empty name, then a name not used by any other Id of this code_dy. TId.Enabled then
        /// picks the path: enabled means insert, disabled means update, because only EditList
        /// disables it.
        /// </summary>
        public void SaveList()
        {
            DataTable Dt2 = new DataTable();
            // If a row with Id 999999999 already exists and TId is empty, the insert is refused; a
            // typed TId skips this check.
            Dt2 = ClsFunction.FunQry(false, "select Id from Table_AR_Am_Arse_Darsad where  Id ='999999999' and code_dy='" + ClsFunction.code_dy + "' ");
            if (Dt2.Rows.Count > 0 && string.IsNullOrEmpty(TId.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                if (string.IsNullOrEmpty(TName.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نام را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    TName.Focus();
                }
                else
                {
                    //--------بررسی تکراری نبودن اسم
                    DataTable Dt_bar = new DataTable();
                    // Id <> TId leaves out the row being edited, so keeping its own name passes.
                    // For a new entry TId is empty, so every existing row counts.
                    Dt_bar = ClsFunction.FunQry(false, "select Id from Table_AR_Am_Arse_Darsad where  Name = N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "' and Id <>'" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                    if (Dt_bar.Rows.Count > 0)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "نام فوق قبلا ثبت شده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        TName.Focus();
                    }
                    else
                    {
                        //--------بررسی تکراری نبودن اسم
                        //--------ثبت یک سطر جدید در فرم اصلی
                        if (TId.Enabled == true)
                        {
                            DialogResult dlgres = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                            if (dlgres != DialogResult.Yes)
                            {
                                TName.Focus();
                            }
                            else
                            {
                                //---------------گرفتن آخرین عدد کد
                                bool t = false;
                                // The new Id is the value returned by ClsFunction.MaxId for this
                                // table and TId. Flag starts at '0', so EditList will accept the
                                // row.
                                ClsFunction.FunQry(t, " insert into Table_AR_Am_Arse_Darsad(Id,code_dy,Name,Sharh,Flag)values('" + ClsFunction.MaxId("Table_AR_Am_Arse_Darsad", TId.Text.Trim(), "")
                            + "','" + ClsFunction.code_dy + "',N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim())
                            + "','0')  ");
                                //---------------گرفتن آخرین عدد کد
                                Sharh_Save_DeleteArzesh();
                                ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_deleteArzesh, "");
                                Sharh_save_deleteArzesh = "";

                                // Resetarzesh enables TId again, so the update branch below is
                                // skipped after an insert. dgcount 1 moves the grid to the new
                                // last row.
                                dgcount = 1;
                                Resetarzesh();
                            }
                        }
                        //--------ثبت یک سطر جدید در فرم اصلی
                        //--------ویرایش یک سطر در فرم اصلی
                        if (TId.Enabled == false)
                        {
                            DialogResult dlgres = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                            if (dlgres != DialogResult.Yes)
                            {
                                TName.Focus();
                            }
                            else
                            {
                                //-------------ثبت اطلاعات
                                bool t = false;
                                // Writing Flag='0' releases the mark that EditList set, so this
                                // row can be edited again.
                                ClsFunction.FunQry(t, "update Table_AR_Am_Arse_Darsad set Name=N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "',Sharh=N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim())
                            + "',Flag='0' where Id = '" + SqlText(TId.Text.Trim()) + "'  and code_dy='" + ClsFunction.code_dy + "' ");
                                //---------------------ثبت شرح در گزارش عملکرد کاربر
                                string s = "";
                                try
                                {
                                    // Each changed field adds a label:value segment; e.g. changing
                                    // only the name to X gives one segment for X. Nothing is
                                    // logged when no field changed, and an empty or missing dtr
                                    // lands in the empty catch, so the log entry is skipped.
                                    if (TName.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Name"].ToString())
                                    {
                                        s = s + "نام:" + TName.Text.Trim() + ",";
                                    }
                                    if (TSharh.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Sharh"].ToString())
                                    {
                                        s = s + "شرح:" + TSharh.Text.Trim() + ",";
                                    }
                                    if (s != "")
                                    {
                                        ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", this.Text.Trim(), "", s);
                                    }
                                    s = "";
                                }
                                catch
                                {
                                }
                                //---------------------ثبت شرح در گزارش عملکرد کاربر
                                //-------------------------------Reset
                                dgcount = 1;
                                Resetarzesh();
                                //-------------------------------Reset

                            }
                        }
                        //--------ویرایش یک سطر در فرم اصلی
                    }
                }
            }
        }
        /// <summary>
        /// Tab 1 save. It needs a chosen CodeList, all three required fields, and TTaMetrajh
        /// strictly greater than TAzMetrajh (from 0 to 100 passes, 100 to 100 fails).
        /// NewButton.Enabled then picks the path: enabled means insert, disabled means update,
        /// because EditZarib turns it off.
        /// </summary>
        public void SaveZarib()
        {
            if (CodeList == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا لیست ارزش معاملاتی را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
                if (string.IsNullOrEmpty(TAzMetrajh.Text.Trim()) || string.IsNullOrEmpty(TTaMetrajh.Text.Trim()) || string.IsNullOrEmpty(TDarsad.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else
                    if (Convert.ToInt32(TTaMetrajh.Text.Trim()) <= Convert.ToInt32(TAzMetrajh.Text.Trim()))
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا متراژ را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        TTaMetrajh.Focus();
                    }
                    else
                    {
                        DialogResult dlgres = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        if (dlgres != DialogResult.Yes)
                        {
                            TTaMetrajh.Focus();
                        }
                        else
                        {
                            // The insert's Id comes from ClsFunction.MaxId limited to this
                            // CodeList, and TAzMetrajh is the value TIdD_TextChanged proposed,
                            // since the user cannot edit that box. ResetDaftarche turns NewButton
                            // on again, so the update branch below does not also run.
                            if (NewButton.Enabled == true)
                            {
                                //-------------ثبت اطلاعات
                                bool ds2 = false;
                                ClsFunction.FunQry(ds2, " insert into Table_AR_Am_Arse_Darsad_Zarib(Id,code_dy,CodeList,Sharh,Azmetrajh,Tametrajh,Darsad,Flag)values('"
                                    + ClsFunction.MaxId("Table_AR_Am_Arse_Darsad_Zarib", "", "  and CodeList='" + CodeList + "'") + "','" + ClsFunction.code_dy + "',N'" + CodeList + "',N'" + ClsFunction.toPersianSQL(TSharhlist.Text.Trim())
                                    + "',N'" + ClsFunction.toPersianSQL(TAzMetrajh.Text.Trim()) + "','" + SqlText(TTaMetrajh.Text.Trim()) + "'," + SqlNumber(TDarsad.Text.Trim()) + ",'0')  ");
                                bool ds3 = false;
                                // Marks the parent list with Khosusiat='1' once it has a range;
                                // DeleteDaftarche sets it back to '0' after the last range is
                                // removed.
                                ClsFunction.FunQry(ds3, " update Table_AR_Am_Arse_Darsad set Khosusiat='1' where Id='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "'");

                                Sharh_Save_DeleteDaftarche();
                                ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
                                Sharh_save_deleteDaftarche = "";
                                dgcount = 1;
                                ResetDaftarche();
                            }
                            if (NewButton.Enabled == false)
                            {
                                DataTable Dt_bar = new DataTable();
                                // An edited range may not reach into a later range: any row of
                                // this list with a higher Id whose Azmetrajh is below the new
                                // TTaMetrajh blocks the update. E.g. editing Id 2 to end at 150
                                // while Id 3 starts at 100 is refused.
                                Dt_bar = ClsFunction.FunQry(false, "select Id from Table_AR_Am_Arse_Darsad_Zarib where Azmetrajh<'" + SqlText(TTaMetrajh.Text.Trim())
                                    + "' and Id>'" + SqlText(TIdD.Text.Trim()) + "' and CodeList='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "'");
                                if (Dt_bar.Rows.Count > 0)
                                {
                                    FarsiMessageBox.MsgBox.ShowMessage(0, "این متراژ با متراژ های دیگر تداخل دارد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                                    TTaMetrajh.Focus();
                                }
                                else
                                {
                                    bool ds = false;
                                    ClsFunction.FunQry(ds, "update Table_AR_Am_Arse_Darsad_Zarib set Sharh=N'" + ClsFunction.toPersianSQL(TSharhlist.Text.Trim()) + "',Azmetrajh='" + SqlText(TAzMetrajh.Text.Trim())
                                    + "',Tametrajh='" + SqlText(TTaMetrajh.Text.Trim()) + "',Darsad=" + SqlNumber(TDarsad.Text.Trim()) + ",Flag='0' where Id = '" + SqlText(TIdD.Text.Trim()) + "' and  CodeList='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "' ");
                                    //---------------------ثبت شرح در گزارش عملکرد کاربر
                                    string s = "";
                                    try
                                    {
                                        // Compares with dtr2, loaded by TIdD_TextChanged, so only
                                        // fields that differ are logged; if dtr2 has no rows the
                                        // empty catch skips the log entry.
                                        if (TAzMetrajh.Text.Trim() != dtr2.Rows[0]["Azmetrajh"].ToString())
                                        {
                                            s = s + "از متراژ:" + TAzMetrajh.Text.Trim() + ",";
                                        }
                                        if (TTaMetrajh.Text.Trim() != dtr2.Rows[0]["Tametrajh"].ToString())
                                        {
                                            s = s + "تا متراژ:" + TTaMetrajh.Text.Trim() + ",";
                                        }
                                        if (TDarsad.Text.Trim() != dtr2.Rows[0]["Darsad"].ToString())
                                        {
                                            s = s + "درصد:" + TDarsad.Text.Trim() + ",";
                                        }
                                        if (TSharhlist.Text.Trim() != dtr2.Rows[0]["Sharh"].ToString())
                                        {
                                            s = s + "شرح:" + TSharhlist.Text.Trim() + ",";
                                        }
                                        if (s != "")
                                        {
                                            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", this.Text.Trim(), "", s);
                                        }
                                        s = "";
                                    }
                                    catch
                                    {
                                    }
                                    //---------------------ثبت شرح در گزارش عملکرد کاربر
                                    //-------------------------------Reset
                                    dgcount = 1;
                                    ResetDaftarche();
                                    //-------------------------------Reset
                                }
                            }
                        }
                    }
        }
        /// <summary>
        /// Appends a label:value, segment for each non-empty field, e.g. name A and empty Sharh
        /// give one segment. The caller logs the result and then empties the string.
        /// </summary>
        public void Sharh_Save_DeleteArzesh()
        {
            if (TName.Text.Trim() != "") Sharh_save_deleteArzesh = Sharh_save_deleteArzesh + "نام:" + TName.Text.Trim() + ",";
            if (TSharh.Text.Trim() != "") Sharh_save_deleteArzesh = Sharh_save_deleteArzesh + "شرح:" + TSharh.Text.Trim() + ",";
        }
        /// <summary>
        /// Double-clicking a list row opens its ranges: CodeList comes from cell 0, and changing
        /// the tab raises tab1_SelectedTabChanged before ResetDaftarche runs once more. A row with
        /// a null or non-numeric cell 0 lands in the empty catch and changes nothing.
        /// </summary>
        private void Dg_DoubleClick(object sender, EventArgs e)
        {
            try
            {
                CodeList = Convert.ToInt32(Dg.CurrentRow.Cells[0].Value.ToString());
                tab1.SelectedTabIndex = 1;
                ResetDaftarche();

            }
            catch { }
        }
        /// <summary>
        /// Runs on every change to TId, both typed and set from the grid. A matching row fills and
        /// locks TName and TSharh and allows Edit only. No match clears and unlocks them and allows
        /// Save only.
        /// </summary>
        private void TId_TextChanged(object sender, EventArgs e)
        {
            dtr = ClsFunction.FunQry(false, "select * from Table_AR_Am_Arse_Darsad where  Id='" + SqlText(TId.Text.Trim())
         + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (dtr.Rows.Count > 0)
            {
                TName.Text = dtr.Rows[0]["Name"].ToString();
                TSharh.Text = dtr.Rows[0]["Sharh"].ToString();


                TId.Enabled = true;
                TName.Enabled = false;
                TSharh.Enabled = false;

                SaveButton.Enabled = false;
                EditButton.Enabled = true;
            }
            // TId.Enabled is set to true in both branches, so loading a row never leaves TId
            // disabled; only EditList disables it.
            if (dtr.Rows.Count < 1)
            {
                TId.Enabled = true;
                TName.Text = "";
                TSharh.Text = "";

                TName.Enabled = true;
                TSharh.Enabled = true;

                SaveButton.Enabled = true;
                EditButton.Enabled = false;
            }
        }
        /// <summary>
        /// Routes to the edit method of the current tab; F8 does the same in the key handler.
        /// </summary>
        private void EditButton_Click(object sender, EventArgs e)
        {
            if (tab1.SelectedTabIndex == 0)
                EditList();
            if (tab1.SelectedTabIndex == 1)
                EditZarib();
        }
        /// <summary>
        /// Flag '1' means the row is already open for editing, so the edit is refused. Otherwise,
        /// once confirmed, it writes Flag='1' and locks TId so SaveList takes the update path.
        /// </summary>
        public void EditList()
        {
            DataTable Dt = new DataTable();
            Dt = ClsFunction.FunQry(false, "select * from Table_AR_Am_Arse_Darsad where  Id='" + SqlText(TId.Text.Trim())
                + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy + "'");
            if (Dt.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                DialogResult dlgres = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dlgres != DialogResult.Yes)
                {
                    TName.Focus();
                }
                else
                {
                    bool ds = false;
                    ClsFunction.FunQry(ds, "update Table_AR_Am_Arse_Darsad set Flag='1' where Id='" + SqlText(TId.Text.Trim())
                    + "' and code_dy='" + ClsFunction.code_dy + "'");
                    TId.Enabled = false;
                    TName.Enabled = true;
                    TSharh.Enabled = true;
                    NewButton.Enabled = false; SaveButton.Enabled = true;
                    DeleteButton.Enabled = true;
                    EditButton.Enabled = false;
                    Dg.Enabled = false;
                    // Hiding tab 1 and disabling Dg keep the user on this row until it is saved;
                    // FormClosing refuses to close while a tab is hidden.
                    tab1.Tabs[1].Visible = false;
                    TName.Focus();
                }


            }
        }
        /// <summary>
        /// Same steps as EditList for the range in TIdD within CodeList. TAzMetrajh stays disabled,
        /// so only the end, the Darsad value and Sharh can change; declining moves focus to TName.
        /// </summary>
        public void EditZarib()
        {
            DataTable Dt = new DataTable();
            Dt = ClsFunction.FunQry(false, "select * from Table_AR_Am_Arse_Darsad_Zarib where  Id='" + SqlText(TIdD.Text.Trim())
                + "' and Flag = '1' and CodeList='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (Dt.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                DialogResult dlgres = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dlgres != DialogResult.Yes)
                {
                    TName.Focus();
                }
                else
                {
                    bool ds = false;
                    ClsFunction.FunQry(ds, "update Table_AR_Am_Arse_Darsad_Zarib set Flag='1' where Id='" + SqlText(TIdD.Text.Trim())
                    + "' and CodeList='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "'");
                    TTaMetrajh.Enabled = true;
                    TDarsad.Enabled = true;
                    TSharhlist.Enabled = true;
                    NewButton.Enabled = false; SaveButton.Enabled = true;
                    DeleteButton.Enabled = true;
                    EditButton.Enabled = false;
                    DgDaftarche.Enabled = false;
                    // Tab 0 stays hidden until ResetDaftarche runs after the save.
                    tab1.Tabs[0].Visible = false;
                    TTaMetrajh.Focus();
                }
            }
        }
        /// <summary>
        /// Routes to the delete method of the current tab; DeleteButton is enabled only by EditList
        /// or EditZarib, so a delete always follows a started edit.
        /// </summary>
        private void DeleteButton_Click(object sender, EventArgs e)
        {
            if (tab1.SelectedTabIndex == 0)
                DeleteList();
            if (tab1.SelectedTabIndex == 1)
                DeleteDaftarche();
        }
        public void DeleteDaftarche()
        {
            DataTable Dt = new DataTable();
            // The check is by CodeList, not by the range Id: while any row in Table_AR_Am_Arse has
            // CodeZaribHa equal to the list, none of its ranges can be deleted.
            Dt = ClsFunction.FunQry(false, "select Id from Table_AR_Am_Arse where code_dy='" + ClsFunction.code_dy + "' and CodeZaribHa='" + CodeList + "' ");
            if (Dt.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر در فرم های دیگر استفاده شده است و قابل حذف نمی باشد ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                DialogResult dlgres = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dlgres != DialogResult.Yes)
                {
                    TTaMetrajh.Focus();
                }
                else
                {

                    bool jk = false;
                    ClsFunction.FunQry(jk, "delete from Table_AR_Am_Arse_Darsad_Zarib  where Id='" + SqlText(TIdD.Text.Trim())
                    + "' and CodeList='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "'");
                    //-------------------check
                    DataTable dtt = new DataTable();
                    dtt = ClsFunction.FunQry(false, "select Id from Table_AR_Am_Arse_Darsad_Zarib where CodeList='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "'");
                    // After the last range of the list is deleted, Khosusiat goes back to '0',
                    // which undoes the mark set by SaveZarib's insert.
                    if (dtt.Rows.Count == 0)
                    {
                        bool ds = false;
                        ClsFunction.FunQry(ds, " update Table_AR_Am_Arse_Darsad set Khosusiat='0' where Id='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "'");
                    }
                    Sharh_Save_DeleteDaftarche();
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
                    Sharh_save_deleteDaftarche = "";

                    dgcount = 0;
                    ResetDaftarche();
                }
            }
        }
        /// <summary>
        /// A list can be deleted only when it has no ranges in Table_AR_Am_Arse_Darsad_Zarib and no
        /// row in Table_AR_Am_Arse refers to it through CodeZaribHa.
        /// </summary>
        public void DeleteList()
        {
            DataTable Dt = new DataTable();
            Dt = ClsFunction.FunQry(false, "select Id from Table_AR_Am_Arse_Darsad_Zarib where code_dy='" + ClsFunction.code_dy + "' and CodeList='" + SqlText(TId.Text.Trim()) + "'");
            if (Dt.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "برای کد مورد نظر اطلاعات وارد شده و قابل حذف نمیباشد ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                DataTable Dt2 = new DataTable();
                Dt2 = ClsFunction.FunQry(false, "select Id from Table_AR_Am_Arse where code_dy='" + ClsFunction.code_dy + "' and CodeZaribHa='" + SqlText(TId.Text.Trim()) + "' ");
                if (Dt2.Rows.Count > 0)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + TId.Text.Trim() + " در فرم های دیگر استفاده شده است و قابل حذف نمی باشد ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else
                {
                    DialogResult dlgres = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (dlgres != DialogResult.Yes)
                    {
                        TName.Focus();
                    }
                    else
                    {
                        //----------------delete
                        bool ds = false;
                        ClsFunction.FunQry(ds, "delete from Table_AR_Am_Arse_Darsad  where Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                        //----------------delete
                        //---------------------ثبت شرح در گزارش عملکرد کاربر
                        Sharh_Save_DeleteArzesh();
                        ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), Sharh_save_deleteArzesh, "");
                        Sharh_save_deleteArzesh = "";

                        dgcount = 0;
                        // dgcount 0 is used because the deleted row may have been the last one.
                        Resetarzesh();
                    }
                }
            }
        }
        /// <summary>
        /// Copying cell 0 into TId raises TId_TextChanged, which loads the clicked row; a click
        /// with no current row is caught and ignored.
        /// </summary>
        private void Dg_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        /// <summary>
        /// Lets arrow keys load a row the same way a mouse click does.
        /// </summary>
        private void Dg_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        /// <summary>
        /// Builds the range log text in the order from, to, Darsad, Sharh, skipping any empty
        /// field.
        /// </summary>
        public void Sharh_Save_DeleteDaftarche()
        {
            if (TAzMetrajh.Text.Trim() != "") Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "از متراژ:" + TAzMetrajh.Text.Trim() + ",";
            if (TTaMetrajh.Text.Trim() != "") Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "تا متراژ:" + TTaMetrajh.Text.Trim() + ",";
            if (TDarsad.Text.Trim() != "") Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "درصد:" + TDarsad.Text.Trim() + ",";
            if (TSharhlist.Text.Trim() != "") Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "شرح:" + TSharhlist.Text.Trim() + ",";
        }
        /// <summary>
        /// Copying cell 0 into TIdD raises TIdD_TextChanged, which loads that range into the fields
        /// below the grid.
        /// </summary>
        private void DgDaftarche_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TIdD.Text = DgDaftarche.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        private void DgDaftarche_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                TIdD.Text = DgDaftarche.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        /// <summary>
        /// A matching range fills the fields, locks them and allows Edit only. No match prepares a
        /// new range whose start is the end of the previous one, and allows Save only.
        /// </summary>
        private void TIdD_TextChanged(object sender, EventArgs e)
        {
            dtr2 = ClsFunction.FunQry(false, "select * from Table_AR_Am_Arse_Darsad_Zarib where  Id='" + SqlText(TIdD.Text.Trim())
                + "' and CodeList='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (dtr2.Rows.Count > 0)
            {
                TAzMetrajh.Text = dtr2.Rows[0]["Azmetrajh"].ToString();
                TTaMetrajh.Text = dtr2.Rows[0]["Tametrajh"].ToString();
                TDarsad.Text = dtr2.Rows[0]["Darsad"].ToString();
                TSharhlist.Text = dtr2.Rows[0]["Sharh"].ToString();
                TTaMetrajh.Enabled = false;
                TDarsad.Enabled = false;
                TSharhlist.Enabled = false;

                SaveButton.Enabled = false;
                EditButton.Enabled = true;
            }
            if (dtr2.Rows.Count < 1)
            {
                DataTable Dt2 = new DataTable();
                // Finds the row whose Id is one below the MaxId value for this list and takes its
                // Tametrajh as the next start. E.g. if MaxId gives 4 and row 3 ends at 200,
                // TAzMetrajh becomes 200; with no such row it becomes 0.
                Dt2 = ClsFunction.FunQry(false, "select Tametrajh from Table_AR_Am_Arse_Darsad_Zarib where CodeList='" + CodeList
                    + "' and code_dy='" + ClsFunction.code_dy + "' and Id+1='" + ClsFunction.MaxId("Table_AR_Am_Arse_Darsad_Zarib", "", " and CodeList='" + CodeList + "'") + "'");
                if (Dt2.Rows.Count < 1)
                {
                    TAzMetrajh.Text = "0";
                }
                else
                    TAzMetrajh.Text = Dt2.Rows[0]["Tametrajh"].ToString();
                TTaMetrajh.Text = "";
                TDarsad.Text = "";
                TSharhlist.Text = "";
                TTaMetrajh.Enabled = true;
                TDarsad.Enabled = true;
                TSharhlist.Enabled = true;

                SaveButton.Enabled = true;
                EditButton.Enabled = false;
            }
        }
        /// <summary>
        /// Runs on every tab change, including the one Dg_DoubleClick makes. The closing else
        /// belongs only to the last if, so ResetDaftarche runs on every branch, tab 0 included.
        /// </summary>
        private void tab1_SelectedTabChanged(object sender, DevComponents.DotNetBar.TabStripTabChangedEventArgs e)
        {
            // Leaving for tab 0 forgets the chosen list and empties the range grid, so ranges of
            // one list cannot be saved under another.
            if (tab1.SelectedTabIndex == 0)
            {
                CodeList = 0;
                TitleLabel.Text = "";
                try { DgDaftarche.DataSource = null; }
                catch { }
                Resetarzesh();
            }
            if (tab1.SelectedTabIndex == 1 && CodeList != 0)
            {
                // The title shows at most 50 characters of the trimmed name; e.g. a 60-character
                // name shows its first 50.
                lengh = TName.Text.Length;
                if (lengh > 50)
                    TitleLabel.Text = "نام :" + TName.Text.Trim().Substring(0, Math.Min(50, TName.Text.Trim().Length));
                else
                {
                    TitleLabel.Text = "نام :" + TName.Text.Trim();

                }
            }
            if (tab1.SelectedTabIndex == 1 && CodeList == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا لیست را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                ResetDaftarche();
            }
            else
                ResetDaftarche();
        }

        /// <summary>
        /// KeyPreview is set on the form, so these keys arrive here before the focused control.
        /// Each F key first checks that its button is enabled, so a shortcut does nothing in a
        /// state where the button is off.
        /// </summary>
        private void Frm_AR_Am_Arse_Darsad_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == System.Windows.Forms.Keys.Escape == true)
            {
                // Close raises FormClosing, which cancels and hides the form. Only when that left
                // the form hidden is its tab page removed from Classfrm.SForm_main1 and its
                // Articles entries with this title dropped; if FormClosing refused, the form stays
                // visible and nothing is removed.
                this.Close();
                try
                {
                    if (this.Visible == false)
                    {
                        Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[this.Text.Trim()]);
                        Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == this.Text.Trim());
                    }
                }
                catch { }
            }
            if (e.KeyCode == System.Windows.Forms.Keys.F2 == true)
            {
                if (NewButton.Enabled == true)
                {
                    dgcount = 0;
                    if (tab1.SelectedTabIndex == 0)
                        Resetarzesh();
                    if (tab1.SelectedTabIndex == 1)
                        ResetDaftarche();
                }
                else { return; }
            }
            if (e.KeyCode == System.Windows.Forms.Keys.F8 == true)
            {
                if (EditButton.Enabled == true)
                {
                    if (tab1.SelectedTabIndex == 0)
                        EditList();
                    if (tab1.SelectedTabIndex == 1)
                        EditZarib();
                }
                else { return; }
            }
            if (e.KeyCode == System.Windows.Forms.Keys.F4 == true)
            {
                if (SaveButton.Enabled == true)
                {
                    // Same focus move as SaveButton_Click, so TDarsad_Leave runs before the save
                    // reads the fields.
                    this.ActiveControl = BindingNavigator1;
                    SaveButton.Select();
                    if (tab1.SelectedTabIndex == 0)
                        SaveList();
                    if (tab1.SelectedTabIndex == 1)
                        SaveZarib();
                }
                else { return; }
            }
            if (e.KeyCode == System.Windows.Forms.Keys.F5 == true)
            {
                if (DeleteButton.Enabled == true)
                {
                    if (tab1.SelectedTabIndex == 0)
                        DeleteList();
                    if (tab1.SelectedTabIndex == 1)
                        DeleteDaftarche();
                }
                else { return; }
            }
        }

        /// <summary>
        /// Closing never disposes the form: it is blocked while an edit hides a tab, asks first
        /// when tab 0 has an unsaved name, and otherwise clears the filters, resets both tabs and
        /// hides.
        /// </summary>
        private void Frm_AR_Am_Arse_Darsad_FormClosing(object sender, FormClosingEventArgs e)
        {
            // A hidden tab means EditList or EditZarib has started an edit that has not been
            // saved, so the close is cancelled.
            if (tab1.Tabs[0].Visible == false || tab1.Tabs[1].Visible == false)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true; return;
            }
            // Applies only in tab 0 new-entry mode with a typed name; answering anything but Yes
            // keeps the form open.
            if (tab1.SelectedTabIndex == 0 && tab1.Tabs[1].Visible == true && SaveButton.Enabled == true)
            {
                if (TName.Text.Trim() != "")
                {
                    DialogResult dlgres = FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                    if (dlgres != DialogResult.Yes)
                    {
                        e.Cancel = true; return;
                    }
                }
            }
            try
            {
                // Clears every filter-row cell before the condition, so the grid opens unfiltered
                // the next time it is shown.
                for (int i = 0; i < Dg.RootTable.Columns.Count; i++)
                    Dg.FilterRow.Cells[i].Value = null;
                Dg.RootTable.FilterCondition = null;
            }
            catch { }
            try
            {
                for (int i = 0; i < DgDaftarche.RootTable.Columns.Count; i++)
                    DgDaftarche.FilterRow.Cells[i].Value = null;
                DgDaftarche.RootTable.FilterCondition = null;
            }
            catch { }
            dgcount = 0;
            Resetarzesh();
            ResetDaftarche();
            // Refreshes another open form's grid, so it reflects changes made here.
            if (Classfrm.SFrm_ER_F1_ZaribArazi.Visible == true)
            {
                Classfrm.SFrm_ER_F1_ZaribArazi.DgShow();
            }
            // Cancelling the close and hiding keeps this instance for reuse; the Escape handler
            // then sees it hidden and removes its tab.
            e.Cancel = true;
            this.Hide();
        }

        /// <summary>
        /// Filters keys typed into TDarsad; setting e.Handled drops the key. Character 8 is
        /// Backspace, which the checks let through.
        /// </summary>
        private void TDarsad_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Once the text holds a dot followed by two digits, e.g. "12.34", every key but
            // Backspace is refused, wherever the caret is.
            if (Regex.IsMatch(TDarsad.Text, @"\.\d\d") && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            // Only digits, a dot and control characters get through; letters and other symbols are
            // dropped.
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && (e.KeyChar != '.')
                && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }

            // only allow one decimal point
            if ((e.KeyChar == '.') && ((sender as TextBox).Text.IndexOf('.') > -1))
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Clears the current tab for a new entry; F2 does the same and also sets dgcount to 0.
        /// </summary>
        private void NewButton_Click(object sender, EventArgs e)
        {
            if (tab1.SelectedTabIndex == 0)
                Resetarzesh();
            if (tab1.SelectedTabIndex == 1)
                ResetDaftarche();
        }

        /// <summary>
        /// Inserts a missing dot after the third digit when focus leaves. Counter is the trimmed
        /// length, while the pieces come from the untrimmed text. Examples: "." becomes "", "1234"
        /// becomes "123.4", "12345" becomes "123.45", and a six-digit "123456" becomes "123.45".
        /// </summary>
        private void TDarsad_Leave(object sender, EventArgs e)
        {
            if (TDarsad.Text.Trim() != "")
            {
                int counter = TDarsad.Text.Trim().Count();
                // A lone dot is cleared, which leaves the field empty so the required-field check
                // in SaveZarib catches it.
                if (counter == 1)
                {
                    if (TDarsad.Text.Trim().Contains(".") == true)
                    {
                        TDarsad.Text = "";
                    }
                }
                // Four digits with no dot are read as three whole digits and one decimal, e.g.
                // "1234" becomes "123.4".
                if (counter == 4)
                {
                    if (TDarsad.Text.Trim().Contains(".") == false)
                    {
                        TDarsad.Text = TDarsad.Text.Substring(0, 1) + TDarsad.Text.Substring(1, 1) + TDarsad.Text.Substring(2, 1) + "." + TDarsad.Text.Substring(3, 1);
                    }
                }
                // Five digits with no dot become three whole digits and two decimals, e.g. "12345"
                // becomes "123.45".
                if (counter == 5)
                {
                    if (TDarsad.Text.Trim().Contains(".") == false)
                    {
                        TDarsad.Text = TDarsad.Text.Substring(0, 1) + TDarsad.Text.Substring(1, 1) + TDarsad.Text.Substring(2, 1) + "." + TDarsad.Text.Substring(3, 1) + TDarsad.Text.Substring(4, 1);
                    }
                }
                // Six characters with no dot keep five digits, e.g. "123456" becomes "123.45". A
                // value that already has a dot at index 3, e.g. "123.45", stays as it is.
                if (counter == 6)
                {
                    if (TDarsad.Text.Trim().Contains(".") == false)
                    {
                        TDarsad.Text = TDarsad.Text.Substring(0, 1) + TDarsad.Text.Substring(1, 1) + TDarsad.Text.Substring(2, 1) + "." + TDarsad.Text.Substring(3, 1) + TDarsad.Text.Substring(4, 1);
                    }
                    // A dot at index 4 is moved to index 3, e.g. "1234.5" becomes "123.45". The
                    // check reads the text again after the step above has changed it.
                    if (TDarsad.Text.Trim().Contains(".") == true && TDarsad.Text.Substring(4, 1) == ".")
                    {
                        TDarsad.Text = TDarsad.Text.Substring(0, 1) + TDarsad.Text.Substring(1, 1) + TDarsad.Text.Substring(2, 1) + "." + TDarsad.Text.Substring(3, 1) + TDarsad.Text.Substring(5, 1);
                    }
                }
            }
        }

        /// <summary>
        /// Runs on both show and hide, so focus starts on TName whenever the form is shown again.
        /// </summary>
        private void Frm_AR_Am_Arse_Darsad_VisibleChanged(object sender, EventArgs e)
        {
            TName.Focus();
        }

        /// <summary>
        /// Enter or Down in the last tab-0 field moves focus to the toolbar, ready for a save.
        /// </summary>
        private void TSharh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == System.Windows.Forms.Keys.Return == true || e.KeyCode == System.Windows.Forms.Keys.Down == true)
                this.ActiveControl = BindingNavigator1;
        }

        /// <summary>
        /// Same move for the last tab-1 field, which also raises TDarsad_Leave if focus came from
        /// TDarsad.
        /// </summary>
        private void TSharhlist_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == System.Windows.Forms.Keys.Return == true || e.KeyCode == System.Windows.Forms.Keys.Down == true)
                this.ActiveControl = BindingNavigator1;
        }

        /// <summary>
        /// Exports the grid of the current tab, with its visible rows, as an .xlsx file at the
        /// chosen path. If writing fails the method returns silently.
        /// </summary>
        private void ExportExcelButton_Click(object sender, EventArgs e)
        {
            string s = string.Empty;
            SaveFileDialog dlg = new SaveFileDialog();
            dlg.Filter = "Excel files |*.xlsx";
            dlg.FilterIndex = 2;
            dlg.RestoreDirectory = true;
            dlg.FileName = this.Text;
            if (dlg.ShowDialog() == DialogResult.OK)
            {
                s = dlg.FileName;

                try
                {
                    string FilePath = s;
                    // Only the grid of the selected tab is written: Dg on tab 0, DgDaftarche on
                    // tab 1.
                    if (tab1.SelectedTabIndex == 0)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), FilePath);
                    if (tab1.SelectedTabIndex == 1)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(DgDaftarche, ""), FilePath);
                }
                catch (Exception)
                {
                    return;
                }
                try
                {
                    DataTable dt = new DataTable();
                    // The saved file is opened with its associated program only when
                    // Table_TanZimat_deh has a row with ShowExcel='1'; any error there is ignored.
                    dt = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (dt.Rows.Count > 0)
                    {
                        System.Diagnostics.Process.Start(s);
                    }
                }
                catch { }
            }

        }
    }

}
