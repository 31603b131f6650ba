/*
 * Manages three linked sets of property valuation records on one form. Tab 0 (grid Dg) holds
 * valuation lists, tab 1 (grid DgDaftarche) holds the amounts per building type for the list
 * chosen in CodeArzesh, and tab 2 (grid DgArshS) holds building values per usage class. Picking a
 * grid row copies its first cell into a hidden Id box; that box's TextChanged handler loads the
 * record into the editors and locks them, and New, Edit, Save and Delete then dispatch on
 * tab1.SelectedTabIndex. NewButton.Enabled doubles as the mode: enabled means Save inserts,
 * disabled means Save updates the record opened by Edit. Every query is filtered by
 * ClsFunction.code_dy, and inserts, edits and deletes on the first two tabs are written to an
 * activity log through ClsFunction.Amalkard.
 */
using System;
using System.Data;
using System.Data.Odbc;
using System.Windows.Forms;
using System.Collections.Generic;
using System.Linq;

namespace Bravara
{
    public partial class Frm_AR_Am_Ayan : Form
    {
        /// <summary>
        /// Cursor rule shared by the three grid refresh methods. A value of 1 is set after a save
        /// and moves the grid to its last row after the refresh. A value of 0 is set on show, after
        /// a delete and on close, and makes the refresh attempt Row = -3 instead.
        /// </summary>
        public int dgcount = 0;
        /// <summary>
        /// Id of the valuation list whose booklet rows tab 1 shows. Dg_DoubleClick sets it and
        /// selecting tab 0 resets it to 0. While it is 0, SaveDaftarche refuses to save and the
        /// tab-change handler shows an error for tab 1.
        /// </summary>
        public int CodeArzesh = 0;
        /// <summary>
        /// Holds the rows TId_TextChanged loaded for the current list. The update branch of
        /// SaveArzesh compares the edited fields against its last row to build the change log.
        /// </summary>
        System.Data.DataTable dtr = new System.Data.DataTable();
        /// <summary>
        /// Collects a label:value summary of the tab 0 fields for the log entry of an insert or
        /// delete. It is emptied right after each Amalkard call so that one entry never carries
        /// into the next.
        /// </summary>
        public string Sharh_save_deleteArzesh = "";
        /// <summary>
        /// Written by both TIdD_TextChanged (booklet row) and TIdS_TextChanged (building row), so
        /// it holds whichever lookup ran last. SaveDaftarche reads Rows[0] from it as the values
        /// before the edit.
        /// </summary>
        System.Data.DataTable dtr2 = new System.Data.DataTable();
        /// <summary>
        /// Same role as Sharh_save_deleteArzesh, for tab 1 inserts and deletes.
        /// </summary>
        public string Sharh_save_deleteDaftarche = "";
        /// <summary>
        /// Receives the length of TName's text when tab 1 is entered with a list chosen.
        /// </summary>
        public int lengh = 0;
        /// <summary>
        /// Set to "1" by the copy button, which makes Savesakhteman skip both its confirmation
        /// prompt and its reset. SaveButton_Click sets it back to "0".
        /// </summary>
        string flagC = "0";
        public Frm_AR_Am_Ayan()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Doubles each single quote so the value stays inside the '...' literal it is concatenated
        /// into; for example, O'Hara becomes O''Hara. It is called with control text, and a null
        /// value would throw.
        /// </summary>
        private static string SqlLiteral(string value)
        {
            return value.Replace("'", "''");
        }

        /// <summary>
        /// Form.Shown is raised only the first time the form is displayed. It logs a view event,
        /// then refreshes tabs 0 and 1 with dgcount 0, so neither grid jumps to its last row.
        /// </summary>
        private void Frm_AR_Am_Ayan_Shown(object sender, EventArgs e)
        {
            // The log entry's date is Classfrm.dRemoteDate passed through MiladiToShamsi. The time
            // is built as H:M:S without zero padding, so 09:05:07 is written as 9:5:7.
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", this.Text.Trim(), "", "");
            dgcount = 0;
            Resetarzesh();
            ResetDaftarche();
            TName.Focus();
        }

        /// <summary>
        /// Returns tab 0 to insert mode: clears the grid filter, empties the editors through TId,
        /// reloads Dg, enables New and Save, disables Edit and Delete, and shows tab 1 again.
        /// </summary>
        public void Resetarzesh()
        {
            try
            {
                // Any exception from clearing the filter is ignored so that the rest of the reset
                // still runs.
                Dg.RootTable.FilterCondition = null;
            }
            catch
            {
            }
            // Writing a space and then an empty string raises TextChanged even when TId is already
            // empty. TId_TextChanged then reruns with a blank Id, and when that lookup finds no
            // row it clears and unlocks the editors.
            TId.Text = " ";
            TId.Text = "";
            TId.Enabled = true;
            DgshowArzesh();
            Dg.Enabled = true;
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            SaveButton.Enabled = true;
            // EditArzesh hides tab 1 during an edit. Showing it again here is what lets
            // FormClosing permit closing.
            tab1.Tabs[1].Visible = true;
            TName.Focus();
        }

        /// <summary>
        /// Reloads every valuation list of the current code_dy, ordered by DateSodur, into a
        /// read-only Dg, then places the cursor according to dgcount.
        /// </summary>
        public void DgshowArzesh()
        {
            System.Data.DataTable adp = new System.Data.DataTable();
            // The row order by DateSodur matters: the cursor rule below and the date checks in
            // SaveArzesh both assume the newest issue date comes last.
            adp = ClsFunction.FunQry(false, "select * from Table_AR_Am_Ayan where code_dy='" + ClsFunction.code_dy.ToString() + "' order by DateSodur");
            try
            {
                Dg.DataSource = null;
            }
            catch
            {
            }
            Dg.DataSource = adp;
            Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            // After a save the cursor goes to the last row, which under the DateSodur ordering is
            // the list with the latest issue date. Any exception from assigning Row, such as on an
            // empty grid, is swallowed.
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
        }

        /// <summary>
        /// Returns tab 1 to insert mode for the current CodeArzesh. It clears the filter, empties
        /// the editors with the same space-then-empty trick on TIdD, reloads DgDaftarche and shows
        /// tab 0 again. The Save and Edit buttons are set by TIdD_TextChanged rather than here.
        /// </summary>
        public void ResetDaftarche()
        {
            try
            {
                DgDaftarche.RootTable.FilterCondition = null;
            }
            catch
            {
            }
            // Forces TIdD_TextChanged to run even when TIdD was already empty, so stale booklet
            // values are cleared.
            TIdD.Text = " ";
            TIdD.Text = "";
            TIdD.Enabled = true;
            DgDaftarche.Enabled = true;
            dgshowDaftarche();
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            tab1.Tabs[0].Visible = true;
            TIdSakhteman.Focus();
        }

        /// <summary>
        /// Resets tab 2 to insert mode: clears the filter, empties the editors through TIdS,
        /// reloads DgArshS and makes tabs 0 and 1 visible again. Clearing TIdS also sets the usage
        /// combo back to its first item.
        /// </summary>
        public void ResetSakhteman()
        {
            try
            {
                DgArshS.RootTable.FilterCondition = null;
            }
            catch
            {
            }
            // Same space-then-empty sequence as in the other resets. TIdS_TextChanged's no-row
            // branch re-enables the combo and clears the amount, description and type boxes.
            TIdS.Text = " ";
            TIdS.Text = "";
            TIdD.Enabled = true;
            DgArshS.Enabled = true;
            dgshowSakhteman();
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            tab1.Tabs[0].Visible = true;
            tab1.Tabs[1].Visible = true;
            comboBoxEx3.Focus();
        }
        /// <summary>
        /// Loads every building-value row of the current code_dy ordered by Id, adds the
        /// building-type name, replaces the usage code with its label and binds the result
        /// read-only to DgArshS. It also reveals the copy button, which the designer hides.
        /// </summary>
        public void dgshowSakhteman()
        {
            // The copy button first becomes visible here, so it is only offered once tab 2 has
            // been loaded.
            toolStripButton1.Visible = true;
            System.Data.DataTable adp = new System.Data.DataTable();
            // Column 1 (IdComA) is IdCom cast to text so it can receive a label, while column 2
            // keeps the numeric IdCom. The name subquery takes the first match with top(1) and,
            // unlike the tab 1 query, does not filter by code_dy.
            adp = ClsFunction.FunQry(false, "select Id, cast( IdCom as nvarchar(10)) as IdComA,IdCom ,Mablagh,Sharh,(select top(1) Name from Table_EP_Tarif where  Id=Table_AR_Am_Ayan_Sakhteman.NoeSakhteman and FormName='نوع ساختمان') as NameSakhtemanTag ,NoeSakhteman from Table_AR_Am_Ayan_Sakhteman where  code_dy='" + ClsFunction.code_dy.ToString() + "' order by Id");
            if (adp.Rows.Count > 0)
            {
                // Maps the stored codes 0 to 3 to the labels of comboBoxEx3's items in the same
                // order, because Savesakhteman stores the combo's SelectedIndex as IdCom. Codes
                // outside 0 to 3 remain as digits, so a new combo item needs a matching line here.
                for (int i = 0; i <= adp.Rows.Count - 1; i++)
                {
                    if (adp.Rows[i][1].ToString().Trim() == "0") adp.Rows[i][1] = "تجاری";
                    if (adp.Rows[i][1].ToString().Trim() == "1") adp.Rows[i][1] = "مسکونی و اداری";
                    if (adp.Rows[i][1].ToString().Trim() == "2") adp.Rows[i][1] = "صنعتی - کارگاهی- خدماتی- آموزشی- بهداشتی- درمانی- تفریحی- ورزشی- فرهنگی- هتلداری- گردشگری- حمل ونقل – انبار- پارکینگ عمومی ( توقفگاه ) و...";
                    if (adp.Rows[i][1].ToString().Trim() == "3") adp.Rows[i][1] = "کشاورزی ( دامداری ، دامپروری ، پرورش طیور و آبزیان ، پرورش گل وگیاه و....";
                }
            }
            try
            {
                DgArshS.DataSource = null;
            }
            catch
            {
            }
            DgArshS.DataSource = adp;
            DgArshS.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            if (dgcount == 1)
            {
                try
                {
                    DgArshS.Row = DgArshS.RowCount - 1;
                }
                catch
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgArshS.Row = -3;
                }
                catch
                {
                }
            }
        }
        /// <summary>
        /// Loads the booklet rows of list CodeArzesh for the current code_dy, adds the
        /// building-type name from Table_EP_Tarif, and binds them read-only to DgDaftarche using
        /// the dgcount cursor rule.
        /// </summary>
        public void dgshowDaftarche()
        {
            System.Data.DataTable adp = new System.Data.DataTable();

            // The type-name subquery has no top(1), so it depends on Table_EP_Tarif holding at
            // most one matching row per Id, code_dy and FormName.
            adp = ClsFunction.FunQry(false, "select *,(select Name from Table_EP_Tarif where code_dy='" + ClsFunction.code_dy.ToString() + "' and Id=Table_AR_Am_Ayan_Daftarche.NoeSakhteman and FormName='نوع ساختمان') as NameSakhtemanTag from Table_AR_Am_Ayan_Daftarche where code_dy='" + ClsFunction.code_dy.ToString() + "' and CodeArzesh='" + CodeArzesh + "' order by Id");
            try
            {
                DgDaftarche.DataSource = null;
            }
            catch
            {
            }
            DgDaftarche.DataSource = adp;
            DgDaftarche.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            if (dgcount == 1)
            {
                try
                {
                    DgDaftarche.Row = DgDaftarche.RowCount - 1;
                }
                catch
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgDaftarche.Row = -3;
                }
                catch
                {
                }
            }
        }
        /// <summary>
        /// Each Reset puts the selected tab back into insert mode, which also turns NewButton back
        /// on as the insert flag.
        /// </summary>
        private void NewButton_Click(object sender, EventArgs e)
        {
            if (tab1.SelectedTabIndex == 0) Resetarzesh();
            if (tab1.SelectedTabIndex == 1) ResetDaftarche();
            if (tab1.SelectedTabIndex == 2) ResetSakhteman();
        }
        /// <summary>
        /// Public entry point to the tab 2 save. It follows flagC, so while the copy button has set
        /// it to "1" the save shows no prompt and does not reset the tab.
        /// </summary>
        public void savea()
        {
            Savesakhteman();
        }
        /// <summary>
        /// flagC is cleared first so that an earlier copy run cannot suppress the confirmation
        /// prompt of a normal save.
        /// </summary>
        private void SaveButton_Click(object sender, EventArgs e)
        {
            flagC = "0";
            // Moving focus to the toolbar makes the active editor lose focus before any field is
            // read, so Leave handlers such as TIdSakhteman_Leave resolve their input first.
            this.ActiveControl = BindingNavigator1;
            SaveButton.Select();
            if (tab1.SelectedTabIndex == 0) SaveArzesh();
            if (tab1.SelectedTabIndex == 1) SaveDaftarche();
            if (tab1.SelectedTabIndex == 2) savea();
        }
        /// <summary>
        /// Inserts or updates one row of Table_AR_Am_Ayan_Sakhteman from the tab 2 editors.
        /// NewButton.Enabled chooses between insert (true) and update (false, as set by
        /// Editesakhteman). No activity log is written for this tab.
        /// </summary>
        public void Savesakhteman()
        {
            // The building-type id, its name and the amount are required. The non-short-circuit
            // '|' evaluates all three tests.
            if (string.IsNullOrEmpty(TIdSakhteman1.Text.Trim()) | string.IsNullOrEmpty(TNameSakhteman1.Text.Trim()) | string.IsNullOrEmpty(TMablagh1.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            // The confirmation prompt appears only in normal mode; in copy mode the save proceeds
            // without asking.
            if (flagC == "0")
            {
                DialogResult DialogResult;
                DialogResult = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (DialogResult != System.Windows.Forms.DialogResult.Yes)
                {
                    TIdSakhteman1.Focus();
                    return;
                }
            }
            // Insert mode is recognised by New still being enabled. Editesakhteman disables it,
            // which routes the save to the update branch below.
            if (NewButton.Enabled == true)
            {
                string Idmax = "";

                // Idmax was just set to empty, so this block always runs and the new Id is the
                // table-wide max(Id) plus one. For example, a max of 41 gives "42". On an empty
                // table max is NULL, its text is empty, Convert throws, and the catch yields "1".
                if (Idmax == "")
                {
                    System.Data.DataTable ds = new System.Data.DataTable();
                    ds = ClsFunction.FunQry(false, "select max(Id) from Table_AR_Am_Ayan_Sakhteman");
                    if (ds.Rows.Count > 0)
                    {
                        try
                        {
                            Idmax = (Convert.ToInt32(ds.Rows[0][0].ToString()) + 1).ToString();
                        }
                        catch
                        {
                            Idmax = "1";
                        }
                    }
                    else
                    {
                        Idmax = "1";
                    }
                }
                // CodeArzesh is stored as '0' for these rows. IdCom is the combo's SelectedIndex,
                // which is -1 when nothing is selected. Commas are stripped from the amount, so
                // 1,250,000 is stored as 1250000.
                ClsFunction.FunQry(false, " insert into Table_AR_Am_Ayan_Sakhteman(Id,CodeArzesh,IdCom,NoeSakhteman,Mablagh,Sharh,code_dy)values('" + Idmax + "',N'0',N'" + comboBoxEx3.SelectedIndex + "',N'" + ClsFunction.toPersianSQL(TIdSakhteman1.Text.Trim()) + "','" + SqlLiteral(TMablagh1.Text.Replace(",", "")) + "',N'" + ClsFunction.toPersianSQL(TSharhD1.Text.Trim()) + "','" + ClsFunction.code_dy + "')  ");
                
            }
            // The update branch targets the row whose Id sits in the hidden TIdS, which is the row
            // last picked in DgArshS.
            if (NewButton.Enabled == false)
            {
                ClsFunction.FunQry(false, "update Table_AR_Am_Ayan_Sakhteman set IdCom=N'" + comboBoxEx3.SelectedIndex + "',Sharh=N'" + ClsFunction.toPersianSQL(TSharhD1.Text.Trim()) + "',NoeSakhteman='" + SqlLiteral(TIdSakhteman1.Text.Trim()) + "', Mablagh='" + SqlLiteral(TMablagh1.Text.Replace(",", "")) + "' where  code_dy='" + ClsFunction.code_dy.ToString() + "'  and  Id = '" + SqlLiteral(TIdS.Text.Trim()) + "' ");
                dgcount = 1;
            }
            // In copy mode the tab is not reset, so the editors keep their current values.
            if (flagC == "0")
            {
                ResetSakhteman();
            }
        }

        /// <summary>
        /// Validates and saves a valuation list from tab 0. The name must be unique within code_dy,
        /// issue dates must rise with Id, and a filled validity date must fall strictly after the
        /// execution date. Insert or update is chosen by NewButton.Enabled.
        /// </summary>
        public void SaveArzesh()
        {
            if (string.IsNullOrEmpty(TName.Text.Trim()) | string.IsNullOrEmpty(TDateSodur.Text.Trim()) | string.IsNullOrEmpty(TdateEjra.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            DataTable check_name = new DataTable();
            // The Id <> TId condition excludes the record being edited, so saving a list under its
            // own name passes. For a new list TId is blank.
            check_name = ClsFunction.FunQry(false, "select Id from Table_AR_Am_Ayan where  Name = N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "' and Id <>'" + SqlLiteral(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy.ToString() + "'");
            if (check_name.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "نام فوق قبلا ثبت شده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TName.Focus();
            }
            else
            {
                if (NewButton.Enabled == true)
                {
                    System.Data.DataTable dt = new System.Data.DataTable();
                    // A new list gets the next Id from MaxId, so every existing row of this
                    // code_dy with a lower Id must carry an earlier DateSodur. The dates are
                    // compared as text in SQL: an existing 1402/05/10 blocks a new 1402/03/01 but
                    // not 1402/06/01.
                    dt = ClsFunction.FunQry(false, "select DateSodur from Table_AR_Am_Ayan where code_dy='" + ClsFunction.code_dy + "' and Id<'" + ClsFunction.MaxId("Table_AR_Am_Ayan", "", "") + "'  and DateSodur>='" + SqlLiteral(TDateSodur.Text.Trim()) + "'");
                    if (dt.Rows.Count > 0)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ صدور باید بزرگتر از تاریخ صدور قبلی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        TDateSodur.Focus();
                        return;
                    }
                    if (TDateEtebar.Text.Trim() != "")
                    {
                        int compareResult;
                        // Both dates pass through ShamsiTomiladi and Convert.ToDateTime before
                        // they are compared. A result of 0 or less is rejected, so equal dates
                        // fail too: a validity date and an execution date of 1402/01/01 compare as
                        // 0 and are refused.
                        compareResult = DateTime.Compare(Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TDateEtebar.Text)), Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TdateEjra.Text)));
                        if (compareResult < 0 || compareResult == 0)
                        {
                            FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ اعتبار باید بزرگتر از تاریخ اجرا باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                            TDateEtebar.Focus();
                            return;
                        }
                    }
                    DialogResult DialogResult;
                    DialogResult = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (DialogResult != System.Windows.Forms.DialogResult.Yes)
                    {
                        TName.Focus();
                        return;
                    }
                    // Flag '0' marks the row as not open for editing. EditArzesh sets it to '1',
                    // and the update branch writes '0' again.
                    ClsFunction.FunQry(false, " insert into Table_AR_Am_Ayan(Id,code_dy,Name,Sharh,DateSodur,DateEjra,DateEtebar,Flag)values('" + ClsFunction.MaxId("Table_AR_Am_Ayan", "", "") + "','" + ClsFunction.code_dy + "',N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TDateSodur.Text.Trim()) + "','" + ClsFunction.toPersianSQL(TdateEjra.Text.Trim()) + "','" + ClsFunction.toPersianSQL(TDateEtebar.Text.Trim()) + "','0')  ");
                    // The log summary is built from the editors before Resetarzesh clears them; it
                    // is logged and then emptied.
                    Sharh_Save_DeleteArzesh();
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_deleteArzesh, "");
                    Sharh_save_deleteArzesh = "";
                    // With dgcount 1 the refresh lands on the last row, where the new list appears
                    // given the issue-date ordering enforced above.
                    dgcount = 1;
                    Resetarzesh();

                }
                if (NewButton.Enabled == false)
                {
                    System.Data.DataTable dt = new System.Data.DataTable();
                    // On edit, the new DateSodur must lie strictly between its neighbours: no
                    // lower Id may have an equal or later date and no higher Id an equal or
                    // earlier one. With Id 2 at 1402/01/01 and Id 4 at 1402/09/01, Id 3 accepts
                    // 1402/05/01 but not 1402/09/01.
                    dt = ClsFunction.FunQry(false, "select DateSodur from Table_AR_Am_Ayan where code_dy='" + ClsFunction.code_dy + "' and( (Id<'" + SqlLiteral(TId.Text.Trim()) + "'  and DateSodur>='" + SqlLiteral(TDateSodur.Text.Trim()) + "') or (Id>'" + SqlLiteral(TId.Text.Trim()) + "'  and DateSodur<='" + SqlLiteral(TDateSodur.Text.Trim()) + "'))");
                    if (dt.Rows.Count > 0)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ صدور باید بزرگتر از تاریخ صدور قبلی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        TDateSodur.Focus();
                        return;
                    }
                    if (TDateEtebar.Text.Trim() != "")
                    {
                        int compareResult;
                        compareResult = DateTime.Compare(Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TDateEtebar.Text)), Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TdateEjra.Text)));
                        if (compareResult < 0 || compareResult == 0)
                        {
                            FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ اعتبار باید بزرگتر از تاریخ اجرا باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                            TDateEtebar.Focus();
                            return;
                        }
                    }
                    DialogResult DialogResult;
                    DialogResult = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (DialogResult != System.Windows.Forms.DialogResult.Yes)
                    {
                        TName.Focus();
                        return;
                    }
                    // Writing Flag '0' releases the lock that EditArzesh placed on the row.
                    ClsFunction.FunQry(false, "update Table_AR_Am_Ayan set Name=N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "',Sharh=N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "',DateSodur='" + SqlLiteral(TDateSodur.Text.Trim()) + "',DateEjra='" + SqlLiteral(TdateEjra.Text.Trim()) + "',DateEtebar='" + SqlLiteral(TDateEtebar.Text.Trim()) + "',Flag='0' where Id = '" + SqlLiteral(TId.Text.Trim()) + "'  and code_dy='" + ClsFunction.code_dy.ToString() + "' ");
                    try
                    {
                        string shar = "";
                        // Each field that differs from the last row of dtr is appended as
                        // label:value, so the log lists only the changed fields, and nothing is
                        // logged when none changed. An empty dtr makes the row index throw, and
                        // the catch skips the logging, although the update above has already run.
                        if (TName.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Name"].ToString())
                        {
                            shar = shar + "نام:" + TName.Text.Trim() + ",";
                        }
                        if (TSharh.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Sharh"].ToString())
                        {
                            shar = shar + "شرح:" + TSharh.Text.Trim() + ",";
                        }
                        if (TDateSodur.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["DateSodur"].ToString())
                        {
                            shar = shar + "تاریخ صدور:" + TDateSodur.Text.Trim() + ",";
                        }
                        if (TDateEtebar.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["DateEtebar"].ToString())
                        {
                            shar = shar + "تاریخ اعتبار:" + TDateEtebar.Text.Trim() + ",";
                        }
                        if (TdateEjra.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["DateEjra"].ToString())
                        {
                            shar = shar + "تاریخ اجرا:" + TdateEjra.Text.Trim() + ",";
                        }
                        if (shar != "")
                        {
                            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", this.Text.Trim(), "", shar);

                        }
                        shar = "";
                    }
                    catch
                    {

                    }
                    dgcount = 1;
                    Resetarzesh();
                }
            }
        }
        /// <summary>
        /// Appends a label:value pair ending in a comma for each non-empty tab 0 field. A list with
        /// only a name and an issue date therefore yields two pairs.
        /// </summary>
        public void Sharh_Save_DeleteArzesh()
        {
            if (TName.Text.Trim() != "") Sharh_save_deleteArzesh = Sharh_save_deleteArzesh + "نام:" + TName.Text.Trim() + ",";
            if (TSharh.Text.Trim() != "") Sharh_save_deleteArzesh = Sharh_save_deleteArzesh + "شرح:" + TSharh.Text.Trim() + ",";
            if (TDateSodur.Text.Trim() != "") Sharh_save_deleteArzesh = Sharh_save_deleteArzesh + "تاریخ صدور:" + TDateSodur.Text.Trim() + ",";
            if (TdateEjra.Text.Trim() != "") Sharh_save_deleteArzesh = Sharh_save_deleteArzesh + "تاریخ اجرا:" + TdateEjra.Text.Trim() + ",";
            if (TDateEtebar.Text.Trim() != "") Sharh_save_deleteArzesh = Sharh_save_deleteArzesh + "تاریخ اعتبار:" + TDateEtebar.Text.Trim() + ",";
        }
        /// <summary>
        /// Saves a booklet row for list CodeArzesh from the tab 1 editors after confirmation. As on
        /// tab 0, NewButton.Enabled chooses between insert and update.
        /// </summary>
        public void SaveDaftarche()
        {

            // CodeArzesh stays 0 until a list is double-clicked in Dg, so this check stops rows
            // from being saved without a parent list.
            if (CodeArzesh == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا لیست ارزش معاملاتی را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            if (string.IsNullOrEmpty(TIdSakhteman.Text.Trim()) | string.IsNullOrEmpty(TNameSakhteman.Text.Trim()) | string.IsNullOrEmpty(TMablagh.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }

            DialogResult DialogResult;
            DialogResult = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (DialogResult != System.Windows.Forms.DialogResult.Yes)
            {
                TIdSakhteman.Focus();
                return;
            }
            if (NewButton.Enabled == true)
            {
                // MaxId receives an extra clause restricting it to this CodeArzesh. The update and
                // delete statements identify a booklet row by Id together with CodeArzesh and
                // code_dy.
                ClsFunction.FunQry(false, " insert into Table_AR_Am_Ayan_Daftarche(Id,code_dy,CodeArzesh,Sharh,NoeSakhteman,Mablagh,Flag)values('" + ClsFunction.MaxId("Table_AR_Am_Ayan_Daftarche", "", "  and CodeArzesh='" + CodeArzesh + "'") + "','" + ClsFunction.code_dy + "',N'" + CodeArzesh + "',N'" + ClsFunction.toPersianSQL(TSharhD.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TIdSakhteman.Text.Trim()) + "','" + SqlLiteral(TMablagh.Text.Replace(",", "")) + "','0')  ");
                // Khosusiat '1' is set on the parent list whenever a booklet row is inserted, and
                // DeleteDaftarche sets it back to '0' once the list has no rows left.
                ClsFunction.FunQry(false, " update Table_AR_Am_Ayan set Khosusiat='1' where Id='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy + "'");
                Sharh_Save_DeleteDaftarche();
                ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
                Sharh_save_deleteDaftarche = "";
                dgcount = 1;
                ResetDaftarche();

            }
            if (NewButton.Enabled == false)
            {
                // Updates the row whose Id is in TIdD and clears its Flag, which releases the lock
                // set by EditDaftarche.
                ClsFunction.FunQry(false, "update Table_AR_Am_Ayan_Daftarche set Sharh=N'" + ClsFunction.toPersianSQL(TSharhD.Text.Trim()) + "',NoeSakhteman='" + SqlLiteral(TIdSakhteman.Text.Trim()) + "', Mablagh='" + SqlLiteral(TMablagh.Text.Replace(",", "")) + "', Flag='0' where Id = '" + SqlLiteral(TIdD.Text.Trim()) + "' and  CodeArzesh='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy.ToString() + "' ");
                try
                {
                    string shar = "";
                    // Builds the change text from fields that differ from dtr2.Rows[0]. If dtr2 is
                    // empty the index throws and the catch skips the logging, while the update
                    // above has already been applied.
                    if (TMablagh.Text.Trim() != dtr2.Rows[0]["Mablagh"].ToString())
                    {
                        shar = shar + "مبلغ:" + TMablagh.Text.Trim() + ",";
                    }
                    if (TSharhD.Text.Trim() != dtr2.Rows[0]["Sharh"].ToString())
                    {
                        shar = shar + "شرح:" + TSharhD.Text.Trim() + ",";
                    }
                    if (TIdSakhteman.Text.Trim() != dtr2.Rows[0]["NoeSakhteman"].ToString())
                    {
                        shar = shar + "کد ساختمان:" + TIdSakhteman.Text.Trim() + ",";
                    }
                    if (shar != "")
                    {
                        ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", this.Text.Trim(), "", shar);

                    }
                    shar = "";
                }
                catch
                {

                }
                dgcount = 1;
                ResetDaftarche();
            }

        }
        /// <summary>
        /// Builds the log summary for tab 1 from the type id, type name, description and amount,
        /// skipping empty fields.
        /// </summary>
        public void Sharh_Save_DeleteDaftarche()
        {
            if (TIdSakhteman.Text.Trim() != "") Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "کد نوع ساختمان:" + TIdSakhteman.Text.Trim() + ",";
            if (TNameSakhteman.Text.Trim() != "") Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "نوع ساختمان:" + TNameSakhteman.Text.Trim() + ",";
            if (TSharhD.Text.Trim() != "") Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "شرح:" + TSharhD.Text.Trim() + ",";
            if (TMablagh.Text.Trim() != "") Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "مبلغ:" + TMablagh.Text.Trim() + ",";
        }

        /// <summary>
        /// Dispatches to the edit routine of the selected tab. The F8 shortcut covers only tabs 0
        /// and 1.
        /// </summary>
        private void EditButton_Click(object sender, EventArgs e)
        {
            if (tab1.SelectedTabIndex == 0) EditArzesh();
            if (tab1.SelectedTabIndex == 1) EditDaftarche();
            if (tab1.SelectedTabIndex == 2) Editesakhteman();
        }
        /// <summary>
        /// Puts tab 0 into edit mode for the list in TId after confirmation. It marks the row Flag
        /// '1' in the database, unlocks the editors, disables New so that Save updates, and
        /// disables Dg and hides tab 1 so the selection cannot change during the edit.
        /// </summary>
        public void EditArzesh()
        {
            DataTable dtar_search = new DataTable();

            // A row already flagged '1' is refused as being open elsewhere. Only the update in
            // SaveArzesh clears the flag, so resetting with New after Edit leaves it set.
            dtar_search = ClsFunction.FunQry(false, "select * from Table_AR_Am_Ayan where  Id='" + SqlLiteral(TId.Text.Trim()) + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy.ToString() + "'");
            if (dtar_search.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }
            else
            {
                DialogResult DialogResult;
                DialogResult = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (DialogResult != System.Windows.Forms.DialogResult.Yes)
                {
                    TName.Focus();
                    return;
                }
                // This flag write is the lock other sessions test; it is issued before the editors
                // are unlocked.
                ClsFunction.FunQry(false, "update Table_AR_Am_Ayan set Flag='1' where Id='" + SqlLiteral(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                TName.Enabled = true;
                TSharh.Enabled = true;
                TdateEjra.Enabled = true;
                TDateEtebar.Enabled = true;
                TDateSodur.Enabled = true;
                NewButton.Enabled = false;
                SaveButton.Enabled = true;
                DeleteButton.Enabled = true;
                EditButton.Enabled = false;
                Dg.Enabled = false;
                tab1.Tabs[1].Visible = false;
                TName.Focus();
            }
        }
        /// <summary>
        /// Same locking pattern as EditArzesh, applied to the booklet row in TIdD within the
        /// current list; tab 0 is hidden during the edit.
        /// </summary>
        public void EditDaftarche()
        {
            DataTable dtar_search = new DataTable();

            dtar_search = ClsFunction.FunQry(false, "select * from Table_AR_Am_Ayan_Daftarche where  Id='" + SqlLiteral(TIdD.Text.Trim()) + "' and Flag = '1' and CodeArzesh='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy.ToString() + "'");
            if (dtar_search.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }
            else
            {
                DialogResult DialogResult;
                DialogResult = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (DialogResult != System.Windows.Forms.DialogResult.Yes)
                {
                    TName.Focus();
                    return;
                }
                // The lock is scoped by Id, CodeArzesh and code_dy, matching the keys that
                // SaveDaftarche's update uses to release it.
                ClsFunction.FunQry(false, "update Table_AR_Am_Ayan_Daftarche set Flag='1' where Id='" + SqlLiteral(TIdD.Text.Trim()) + "' and CodeArzesh='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy + "'");
                TIdSakhteman.Enabled = true;
                TSharhD.Enabled = true;
                TMablagh.Enabled = true;
                NewButton.Enabled = false;
                SaveButton.Enabled = true;
                DeleteButton.Enabled = true;
                EditButton.Enabled = false;
                DgDaftarche.Enabled = false;
                tab1.Tabs[0].Visible = false;
                TIdSakhteman.Focus();
            }
        }

        /// <summary>
        /// Puts tab 2 into edit mode. Unlike the other tabs it writes no Flag lock. For code_dy
        /// values beginning with "04" it may refuse, depending on a setting and the current year's
        /// records.
        /// </summary>
        public void Editesakhteman()
        {
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable dtar_flag = new DataTable();
                DataTable dtar_Parvane = new DataTable();
                dtar_flag = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                // Selects Table_AR_MohasebeFardiParvane rows of this code_dy whose TDate2 falls
                // within the year given by the first four characters of
                // Fensaro.set_data.date_roze. The range runs from <year>/01/01 to <year>/12/30,
                // compared as text; for example 1402/01/01 to 1402/12/30.
                dtar_Parvane = ClsFunction.FunQry(false, "  select  Id  from Table_AR_MohasebeFardiParvane  where code_dy='" + ClsFunction.code_dy + "'  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'");
                // Editing is blocked only when the first Table_Setting row's ZaribFlag reads
                // "False" and such rows exist. The settings query must return a row, or Rows[0]
                // throws.
                if (dtar_flag.Rows[0][0].ToString() == "False")
                {
                    if (dtar_Parvane.Rows.Count != 0)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }
            }
            DialogResult DialogResult;
            DialogResult = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (DialogResult != System.Windows.Forms.DialogResult.Yes)
            {
                TName.Focus();
                return;
            }
            // The combo is unlocked as well because TIdS_TextChanged disables it whenever a row is
            // loaded.
            comboBoxEx3.Enabled = true;
            TIdSakhteman1.Enabled = true;
            TSharhD1.Enabled = true;
            TMablagh1.Enabled = true;
            NewButton.Enabled = false;
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            EditButton.Enabled = false;
            DgArshS.Enabled = false;
            // Hiding tab 0 also makes FormClosing refuse to close until a reset shows the tab
            // again.
            tab1.Tabs[0].Visible = false;

            TIdSakhteman1.Focus();

        }

        private void DeleteButton_Click(object sender, EventArgs e)
        {
            if (tab1.SelectedTabIndex == 0) DeleteArzesh();
            if (tab1.SelectedTabIndex == 1) DeleteDaftarche();
            if (tab1.SelectedTabIndex == 2) DeleteSakhteman();
        }
        /// <summary>
        /// Deletes the list in TId after confirmation, but only when it has no booklet rows. The
        /// log summary is taken from the editors, which still show the deleted list.
        /// </summary>
        public void DeleteArzesh()
        {
            DataTable dt = new System.Data.DataTable();
            // This dependency check is what keeps booklet rows from losing their parent list,
            // since the delete below touches only Table_AR_Am_Ayan.
            dt = ClsFunction.FunQry(false, "select Id from Table_AR_Am_Ayan_Daftarche where code_dy='" + ClsFunction.code_dy.ToString() + "' and CodeArzesh='" + SqlLiteral(TId.Text.Trim()) + "'");
            if (dt.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "برای کد مورد نظر اطلاعات وارد شده و قابل حذف نمیباشد ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            DialogResult DialogResult;
            DialogResult = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (DialogResult != System.Windows.Forms.DialogResult.Yes)
            {
                TName.Focus();
                return;
            }
            // The row is deleted by Id and code_dy, whatever its Flag value.
            ClsFunction.FunQry(false, "delete from Table_AR_Am_Ayan  where Id='" + SqlLiteral(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
            Sharh_Save_DeleteArzesh();
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), Sharh_save_deleteArzesh, "");
            Sharh_save_deleteArzesh = "";
            // dgcount 0 keeps the refreshed grid from jumping to the last row.
            dgcount = 0;
            Resetarzesh();

        }
        /// <summary>
        /// Deletes the booklet row in TIdD, then recounts the rows left in the list.
        /// </summary>
        public void DeleteDaftarche()
        {

            DialogResult DialogResult;
            DialogResult = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (DialogResult != System.Windows.Forms.DialogResult.Yes)
            {
                TIdSakhteman.Focus();
                return;
            }
            ClsFunction.FunQry(false, "delete from Table_AR_Am_Ayan_Daftarche  where Id='" + SqlLiteral(TIdD.Text.Trim()) + "' and CodeArzesh='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy + "'");
            System.Data.DataTable ds = new System.Data.DataTable();
            ds = ClsFunction.FunQry(false, "select Id from Table_AR_Am_Ayan_Daftarche where CodeArzesh='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy + "'");
            // When no rows remain, the parent's Khosusiat goes back to '0', undoing the mark set
            // by the first insert.
            if (ds.Rows.Count == 0)
            {
                ClsFunction.FunQry(false, " update Table_AR_Am_Ayan set Khosusiat='0' where Id='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy + "'");
            }
            Sharh_Save_DeleteDaftarche();
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
            Sharh_save_deleteDaftarche = "";
            dgcount = 0;
            ResetDaftarche();

        }
        /// <summary>
        /// Deletes the tab 2 row in TIdS for this code_dy, with no dependency check and no log
        /// entry.
        /// </summary>
        public void DeleteSakhteman()
        {
            DialogResult DialogResult;
            DialogResult = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (DialogResult != System.Windows.Forms.DialogResult.Yes)
            {
                TIdSakhteman.Focus();
                return;
            }
            ClsFunction.FunQry(false, "delete from Table_AR_Am_Ayan_Sakhteman  where   code_dy='" + ClsFunction.code_dy + "'  and  Id='" + SqlLiteral(TIdS.Text.Trim()) + "'  ");
            dgcount = 0;
            ResetSakhteman();
        }
        /// <summary>
        /// The key and mouse handlers on the three grids copy the current row's first cell, the Id,
        /// into the hidden box, and that text change is what loads the record. Without a current
        /// row the access throws and is ignored.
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

        private void Dg_MouseDown(object sender, MouseEventArgs e)
        {

            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        private void DgDaftarche_KeyUp(object sender, KeyEventArgs e)
        {

            try
            {
                TIdD.Text = DgDaftarche.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        private void DgDaftarche_MouseDown(object sender, MouseEventArgs e)
        {

            try
            {
                TIdD.Text = DgDaftarche.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Loads the list whose Id is in TId. If it is found, the editors are filled and locked,
        /// Save is disabled and Edit enabled. If not, they are cleared and unlocked for a new
        /// entry, which is the branch Resetarzesh relies on.
        /// </summary>
        private void TId_TextChanged(object sender, EventArgs e)
        {
            // The result stays in dtr, where SaveArzesh later compares it against the edited
            // values to log the changes.
            dtr = ClsFunction.FunQry(false, "select * from Table_AR_Am_Ayan where  Id='" + SqlLiteral(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (dtr.Rows.Count > 0)
            {
                TName.Text = dtr.Rows[0]["Name"].ToString();
                TSharh.Text = dtr.Rows[0]["Sharh"].ToString();
                TDateSodur.Text = dtr.Rows[0]["DateSodur"].ToString();
                TdateEjra.Text = dtr.Rows[0]["DateEjra"].ToString();
                TDateEtebar.Text = dtr.Rows[0]["DateEtebar"].ToString();
                TName.Enabled = false;
                TSharh.Enabled = false;
                TDateSodur.Enabled = false;
                TdateEjra.Enabled = false;
                TDateEtebar.Enabled = false;
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
            }
            if (dtr.Rows.Count < 1)
            {
                TName.Text = "";
                TSharh.Text = "";
                TDateSodur.Text = "";
                TdateEjra.Text = "";
                TDateEtebar.Text = "";
                TName.Enabled = true;
                TSharh.Enabled = true;
                TDateSodur.Enabled = true;
                TdateEjra.Enabled = true;
                TDateEtebar.Enabled = true;
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
            }
        }

        /// <summary>
        /// Booklet counterpart of TId_TextChanged, restricted to the current CodeArzesh, with the
        /// type name taken from the NameSakhtemanTag subquery. The result stays in dtr2 as the
        /// values before an edit.
        /// </summary>
        private void TIdD_TextChanged(object sender, EventArgs e)
        {
            dtr2 = ClsFunction.FunQry(false, "select *,(select Name from Table_EP_Tarif where code_dy='" + ClsFunction.code_dy.ToString() + "' and Id=Table_AR_Am_Ayan_Daftarche.NoeSakhteman and FormName='نوع ساختمان') as NameSakhtemanTag from Table_AR_Am_Ayan_Daftarche where  Id='" + SqlLiteral(TIdD.Text.Trim()) + "' and CodeArzesh='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (dtr2.Rows.Count > 0)
            {
                TMablagh.Text = dtr2.Rows[0]["Mablagh"].ToString();
                TSharhD.Text = dtr2.Rows[0]["Sharh"].ToString();
                TIdSakhteman.Text = dtr2.Rows[0]["NoeSakhteman"].ToString();
                TNameSakhteman.Text = dtr2.Rows[0]["NameSakhtemanTag"].ToString();
                TMablagh.Enabled = false;
                TSharhD.Enabled = false;
                TIdSakhteman.Enabled = false;
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
            }
            if (dtr2.Rows.Count < 1)
            {
                TMablagh.Text = "";
                TSharhD.Text = "";
                TIdSakhteman.Text = "";
                TNameSakhteman.Text = "";
                TMablagh.Enabled = true;
                TSharhD.Enabled = true;
                TIdSakhteman.Enabled = true;
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
            }
        }

        /// <summary>
        /// F1 opens the shared picker form Classfrm.SForm_EP_F1 as a modal dialog, with its
        /// formtype set to 21 and its title set for choosing a building type.
        /// </summary>
        private void TIdSakhteman_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "انتخاب نوع ساختمان";
                Classfrm.SForm_EP_F1.Text = "انتخاب نوع ساختمان";
                Classfrm.SForm_EP_F1.formtype = 21;
                Classfrm.SForm_EP_F1.ShowDialog();
            }
        }

        /// <summary>
        /// Any key other than Enter, the arrows, F12 and F2 empties the name, so a typed or changed
        /// Id is resolved again when the box loses focus. F1 is not excluded.
        /// </summary>
        private void TIdSakhteman_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return && e.KeyCode != Keys.Up && e.KeyCode != Keys.Down && e.KeyCode != Keys.Left && e.KeyCode != Keys.Right && e.KeyCode != Keys.F12 && e.KeyCode != Keys.F2) TNameSakhteman.Text = "";
        }

        /// <summary>
        /// Runs only while the name is empty and an Id or search text has been typed, which
        /// TIdSakhteman_KeyUp guarantees after any edit.
        /// </summary>
        private void TIdSakhteman_Leave(object sender, EventArgs e)
        {
            if (TNameSakhteman.Text.Trim() == "" && TIdSakhteman.Text != "")
            {
                System.Data.DataTable ds = new System.Data.DataTable();
                // Matches entries with Gheyrefaal '0' whose name or id contains the typed text, so
                // typing 12 also matches ids 112 and 120.
                ds = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("نوع ساختمان") + "' and Gheyrefaal='0' and code_dy='" + ClsFunction.code_dy + "' and ( Name like N'%" + ClsFunction.toPersianSQL(TIdSakhteman.Text.Trim()) + "%' or Id like N'%" + ClsFunction.toPersianSQL(TIdSakhteman.Text.Trim()) + "%') order by Id");
                // Exactly one match fills both boxes. Several matches open the picker with
                // formtype 22 and return focus here. No match shows an error and keeps the focus.
                if (ds.Rows.Count == 1)
                {
                    TIdSakhteman.Text = ds.Rows[0]["Id"].ToString();
                    TNameSakhteman.Text = ds.Rows[0]["Name"].ToString();
                }
                if (ds.Rows.Count > 1)
                {
                    Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "انتخاب نوع ساختمان";
                    Classfrm.SForm_EP_F1.Text = "انتخاب نوع ساختمان";
                    Classfrm.SForm_EP_F1.formtype = 22;
                    Classfrm.SForm_EP_F1.ShowDialog();
                    TIdSakhteman.Focus();
                }
                if (ds.Rows.Count < 1)
                {
                    if (TIdSakhteman.Text.Trim() != "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نوع ساختمان را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        TIdSakhteman.Focus();
                        return;
                    }
                }
                if (TIdSakhteman.Text.Trim() == "")
                {
                    TNameSakhteman.Text = "";
                }
            }
        }

        /// <summary>
        /// Every path through this handler cancels the close. While an edit has hidden a tab it
        /// refuses outright. On tab 0 with unsaved typed data it asks first. Otherwise it clears
        /// the grid filters, resets tabs 0 and 1 and hides the form.
        /// </summary>
        private void Frm_AR_Am_Ayan_FormClosing(object sender, FormClosingEventArgs e)
        {
            // A hidden tab means an Edit is in progress, so leaving now would abandon an unsaved
            // edit.
            if (tab1.Tabs[0].Visible == false || tab1.Tabs[1].Visible == false)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true;
                return;
            }
            // The unsaved-data prompt covers tab 0 only, and only in insert mode, that is with
            // Save enabled and tab 1 visible.
            if (tab1.SelectedTabIndex == 0 && tab1.Tabs[1].Visible == true && SaveButton.Enabled == true)
            {
                if (TName.Text.Trim() != "" || TDateSodur.Text.Trim() != "" || TDateEtebar.Text.Trim() != "" || TdateEjra.Text.Trim() != "")
                {
                    DialogResult DialogResult;
                    DialogResult = FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (DialogResult != System.Windows.Forms.DialogResult.Yes)
                    {
                        e.Cancel = true;
                        return;
                    }
                }
            }
            // Filter-row cells are set to null column by column before the condition is cleared.
            // Any exception is swallowed.
            try
            {
                for (int i = 0; i < Dg.RootTable.Columns.Count; i++)
                    Dg.FilterRow.Cells[i].Value = null;
                Dg.RootTable.FilterCondition = null;
            }
            catch
            {
            }
            try
            {
                for (int i = 0; i < DgDaftarche.RootTable.Columns.Count; i++)
                    DgDaftarche.FilterRow.Cells[i].Value = null;
                DgDaftarche.RootTable.FilterCondition = null;
            }
            catch
            {
            }
            dgcount = 0;
            Resetarzesh();
            ResetDaftarche();
            // Cancelling and hiding keeps the same form instance and its controls alive for the
            // next time it is shown.
            e.Cancel = true;
            this.Hide();

        }

        /// <summary>
        /// Form-level shortcuts, received before the focused control because KeyPreview is on. F2,
        /// F8, F4 and F5 mirror New, Edit, Save and Delete for tabs 0 and 1 only, and each acts
        /// only when the matching toolbar button is enabled.
        /// </summary>
        private void Frm_AR_Am_Ayan_KeyDown(object sender, KeyEventArgs e)
        {
            #region up
            if (e.KeyCode == Keys.Up)
            {
                // Up in the amount box jumps back to the building-type box and marks the key as
                // handled.
                if (TMablagh.Focused == true)
                {
                    e.Handled = true;
                    TIdSakhteman.Focus();
                    return;
                }
            }
            #endregion
            #region escape
            if (e.KeyCode == Keys.Escape)
            {
                // FormClosing turns Close into a hide. If the form did become hidden, its tab page
                // and the Articles entries titled with this form's text are removed from the main
                // form. If FormClosing refused, Visible stays true and nothing is removed.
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
            #endregion
            #region F2
            // F2 also sets dgcount to 0 before resetting, which the New button does not.
            if (e.KeyCode == Keys.F2)
            {
                if (NewButton.Enabled == true)
                {
                    dgcount = 0;
                    if (tab1.SelectedTabIndex == 0) Resetarzesh();
                    if (tab1.SelectedTabIndex == 1) ResetDaftarche();
                }
                else
                {
                    return;
                }
            }
            #endregion
            #region F8
            if (e.KeyCode == Keys.F8)
            {
                if (EditButton.Enabled == true)
                {
                    if (tab1.SelectedTabIndex == 0) EditArzesh();
                    if (tab1.SelectedTabIndex == 1) EditDaftarche();

                }
                else
                {
                    return;
                }
            }
            #endregion
            #region F4
            // The Save shortcut skips the flagC reset that SaveButton_Click performs, which makes
            // no difference for tabs 0 and 1.
            if (e.KeyCode == Keys.F4)
            {
                if (SaveButton.Enabled == true)
                {
                    // Same focus move as in SaveButton_Click, so Leave handlers run before the
                    // fields are read.
                    this.ActiveControl = BindingNavigator1;
                    SaveButton.Select();
                    if (tab1.SelectedTabIndex == 0) SaveArzesh();
                    if (tab1.SelectedTabIndex == 1) SaveDaftarche();
                }
                else
                {
                    return;
                }
            }
            #endregion
            #region F5
            if (e.KeyCode == Keys.F5)
            {
                if (DeleteButton.Enabled == true)
                {
                    if (tab1.SelectedTabIndex == 0) DeleteArzesh();
                    if (tab1.SelectedTabIndex == 1) DeleteDaftarche();
                }
                else
                {
                    return;
                }
            }
            #endregion
        }

        /// <summary>
        /// Opens the booklet of the double-clicked list: CodeArzesh takes the row's first cell, and
        /// switching to tab 1 raises tab1_SelectedTabChanged before the explicit ResetDaftarche
        /// reloads with the new code. A missing or non-numeric cell aborts silently.
        /// </summary>
        private void Dg_DoubleClick(object sender, EventArgs e)
        {
            try
            {
                CodeArzesh = Convert.ToInt32(Dg.CurrentRow.Cells[0].Value.ToString());
                // CodeArzesh is set before the tab switch so that the tab-change handler sees a
                // chosen list and does not show its error.
                tab1.SelectedTabIndex = 1;
                ResetDaftarche();
            }
            catch { }
        }

        /// <summary>
        /// Keeps CodeArzesh in step with the visible tab. Tab 0 clears the chosen list, the title
        /// and the booklet grid, and tab 1 without a list shows an error. Every case, tab 1 with a
        /// list, tab 0 and tab 2, also reloads the booklet through ResetDaftarche, and tab 2 also
        /// resets its own editors.
        /// </summary>
        private void tab1_SelectedTabChanged(object sender, DevComponents.DotNetBar.TabStripTabChangedEventArgs e)
        {
            if (tab1.SelectedTabIndex == 0)
            {
                CodeArzesh = 0;
                TitleLabel.Text = "";

                try
                {
                    DgDaftarche.DataSource = null;
                }
                catch
                {
                }
                Resetarzesh();
            }
            // The title uses TName, which TId_TextChanged filled when the list was picked in Dg.
            if (tab1.SelectedTabIndex == 1 && CodeArzesh != 0)
            {
                lengh = TName.Text.Length;
                if (lengh > 50) TitleLabel.Text = "نام لیست :" + TName.Text.Trim().Substring(1, Math.Min(130, TName.Text.Trim().Length - 1)); else
                {
                    TitleLabel.Text = "نام لیست :" + TName.Text.Trim();
                }
            }
            // Reached when tab 1 is clicked directly without first double-clicking a list.
            if (tab1.SelectedTabIndex == 1 && CodeArzesh == 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا لیست را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                ResetDaftarche();
            }
            else
            {
                if (tab1.SelectedTabIndex == 2) ResetSakhteman();
                ResetDaftarche();
            }
        }

        /// <summary>
        /// Shown is raised only once and closing merely hides the form, so this handler returns
        /// focus to the name box on each later visibility change.
        /// </summary>
        private void Frm_AR_Am_Ayan_VisibleChanged(object sender, EventArgs e)
        {
            TName.Focus();
        }

        /// <summary>
        /// Enter or Down in the last editor moves focus to the toolbar and marks the key as
        /// handled.
        /// </summary>
        private void TSharh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)
            {
                e.Handled = true;
                this.ActiveControl = BindingNavigator1;
            }
        }

        private void TSharhD_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)
            {
                e.Handled = true;
                this.ActiveControl = BindingNavigator1;
            }
        }

        /// <summary>
        /// Exports the grid of tab 0 or tab 1 to an .xlsx file the user chooses, named after the
        /// form by default; tab 2 has no export. A failed export returns silently.
        /// </summary>
        private void ExportexcelButton_Click(object sender, EventArgs e)
        {
            string path = string.Empty;
            SaveFileDialog fileDialog = new SaveFileDialog();

            fileDialog.Filter = "Excel files |*.xlsx";
            fileDialog.FilterIndex = 2;
            fileDialog.RestoreDirectory = true;
            fileDialog.FileName = this.Text;
            if (fileDialog.ShowDialog() == DialogResult.OK)
            {
                path = fileDialog.FileName;
                try
                {
                    string path2 = path;
                    if (tab1.SelectedTabIndex == 0) CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), path2);
                    if (tab1.SelectedTabIndex == 1) CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(DgDaftarche, ""), path2);
                }
                catch (Exception)
                {
                    return;
                }
                try
                {
                    System.Data.DataTable dtar_Exel = new System.Data.DataTable();
                    // The saved file is opened afterwards only when Table_TanZimat_deh has a row
                    // with ShowExcel '1'.
                    dtar_Exel = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (dtar_Exel.Rows.Count > 0)
                    {
                        System.Diagnostics.Process.Start(path);
                    }
                }
                catch { }
            }

        }

        /// <summary>
        /// Empty handler wired by the designer; the Up key for this box is handled in the form's
        /// KeyDown.
        /// </summary>
        private void TMablagh_KeyDown(object sender, KeyEventArgs e)
        {
        }

        /// <summary>
        /// Enter in the usage combo moves to the building-type box, the next editor on tab 2.
        /// </summary>
        private void comboBoxEx3_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) TIdSakhteman1.Focus();
        }
        /// <summary>
        /// Empty handler wired by the designer to the hidden TIdS box.
        /// </summary>
        private void TIdS_KeyDown(object sender, KeyEventArgs e)
        {
        }

        /// <summary>
        /// Loads the tab 2 row whose Id is in TIdS into the editors, using the same query as
        /// dgshowSakhteman restricted to one Id. The result replaces dtr2.
        /// </summary>
        private void TIdS_TextChanged(object sender, EventArgs e)
        {
            dtr2 = ClsFunction.FunQry(false, "select Id, cast( IdCom as nvarchar(10)) as IdComA,IdCom ,Mablagh,Sharh,(select top(1) Name from Table_EP_Tarif where  Id=Table_AR_Am_Ayan_Sakhteman.NoeSakhteman and FormName='نوع ساختمان') as NameSakhtemanTag ,NoeSakhteman from Table_AR_Am_Ayan_Sakhteman where  code_dy='" + ClsFunction.code_dy.ToString() + "'  and  Id='" + SqlLiteral(TIdS.Text.Trim()) + "' ");
            if (dtr2.Rows.Count > 0)
            {
                // IdCom is used directly as the combo index, matching how Savesakhteman stores it.
                // A stored value outside 0 to 3 makes the assignment throw.
                comboBoxEx3.SelectedIndex = Convert.ToInt16(dtr2.Rows[0]["IdCom"].ToString());
                TMablagh1.Text = dtr2.Rows[0]["Mablagh"].ToString();
                TSharhD1.Text = dtr2.Rows[0]["Sharh"].ToString();
                TIdSakhteman1.Text = dtr2.Rows[0]["NoeSakhteman"].ToString();
                TNameSakhteman1.Text = dtr2.Rows[0]["NameSakhtemanTag"].ToString();
                TMablagh1.Enabled = false;
                TSharhD1.Enabled = false;
                TIdSakhteman1.Enabled = false;
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
                comboBoxEx3.Enabled = false;
            }
            // With no row found, the combo returns to index 0 and the other editors are cleared
            // and unlocked for a new entry.
            if (dtr2.Rows.Count < 1)
            {
                comboBoxEx3.Enabled = true;
                comboBoxEx3.SelectedIndex = 0;
                TMablagh1.Text = "";
                TSharhD1.Text = "";
                TIdSakhteman1.Text = "";
                TNameSakhteman1.Text = "";
                TMablagh1.Enabled = true;
                TSharhD1.Enabled = true;
                TIdSakhteman1.Enabled = true;
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
            }

        }

        /// <summary>
        /// F1 opens the same picker as on tab 1, with formtype 321. TIdSakhteman1 is read-only in
        /// the designer, so its value is set from code, such as by the picker or by
        /// TIdS_TextChanged.
        /// </summary>
        private void TIdSakhteman1_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "انتخاب نوع ساختمان";
                Classfrm.SForm_EP_F1.Text = "انتخاب نوع ساختمان";
                Classfrm.SForm_EP_F1.formtype = 321;
                Classfrm.SForm_EP_F1.ShowDialog();
            }
        }

        /// <summary>
        /// DgArshS reacts on mouse up, whereas the other grids react on mouse down; in both cases
        /// the current row's Id goes into TIdS.
        /// </summary>
        private void DgArshS_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TIdS.Text = DgArshS.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        private void DgArshS_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                TIdS.Text = DgArshS.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Copy button on tab 2. It sets flagC so that saves through savea skip the prompt and the
        /// reset, tells Classfrm.SFrm_Ar_Code_dy which form started it, and opens that dialog.
        /// flagC stays "1" until the next toolbar Save.
        /// </summary>
        private void toolStripButton1_Click(object sender, EventArgs e)
        {
            flagC = "1";
            Classfrm.SFrm_Ar_Code_dy.Noefrm = "Ayan";
            if (tab1.SelectedTabIndex == 2)
            {
                // The dialog opens only once a DgArshS row has been picked; otherwise an error
                // asks for a row, while flagC has already been set.
                if (TIdS.Text.Trim() == "")
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                else
                    Classfrm.SFrm_Ar_Code_dy.ShowDialog();
            }
        }

    }
}
