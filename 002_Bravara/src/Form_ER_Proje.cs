/*
 * Keeps project records in H_Table_Proje for the current ClsFunction.code_dy: name, executor,
 * budget and cost amounts, start and end dates, a day count and a description. Dg lists every row
 * for that code_dy. Picking a row copies its first cell into Id, and Id_TextChanged then loads
 * that row into the read-only fields. Id.Enabled is the shared mode flag: false means the shown
 * record is open for changes, and Save turns that into an update instead of an insert. New, Edit,
 * Save and Delete only switch the Enabled states of the fields and buttons between these modes.
 * Every action ends in Reset, which reloads the grid, and closing the form only hides it so the
 * same instance is reused.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using FarsiMessageBox;
using System.Diagnostics;
namespace Bravara
{
    public partial class Form_ER_Proje : Form
    {
        /// <summary>
        /// Decides which row dgshow selects after the reload: 1, set after a save, moves to the
        /// last row; 0, set by New, Delete, Shown and closing, uses the fixed Row value instead.
        /// </summary>
        public int dgcount = 0;
        string GabliName = string.Empty;
        string GabliSharh = string.Empty;
        public Form_ER_Proje()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Doubles every single quote so the value can sit inside a '...' SQL literal, and turns
        /// null into an empty string. For example, a'b becomes a''b.
        /// </summary>
        private static string SqlText(string value)
        {
            return (value ?? string.Empty).Replace("'", "''");
        }

        /// <summary>
        /// Opens the helpers dialog for the current project. If no row with this Id exists yet, the
        /// project is first checked and inserted with the same rules as Save, so the dialog always
        /// receives an Id that is stored in the table.
        /// </summary>
        private void buttonX2_Click(object sender, EventArgs e)
        {
            DataTable DtSearch = new DataTable();
            bool BtmIsclicked = false;
            string MaxID = "";
            // The lookup passes the Id through ClsFunction.Val, so the text is matched the way Val
            // normalises it rather than as typed.
            DtSearch = ClsFunction.FunQry(BtmIsclicked, "select * from H_Table_Proje where Id='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (DtSearch.Rows.Count < 1)
            {

                if (string.IsNullOrEmpty(Name.Text.Trim()))
                {
                    MsgBox.ShowMessage(0, "لطفا نام را وارد نمائید", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    Name.Focus();
                    return;
                }

                if (string.IsNullOrEmpty(MabB.Text.Trim()))
                {
                    MsgBox.ShowMessage(0, "لطفا مبلغ بودجه را وارد نمائید", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    MabB.Focus();
                    return;
                }

                if (!ClsFunction.IsDate(DateS.Text))
                {
                    MsgBox.ShowMessage(0, "لطفا تاریخ شروع را صحیح وارد نمائید", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    DateS.Focus();
                    return;
                }

                // An end date that is empty or just "//" passes, so the end date is optional. Only
                // a non-blank end date that IsDate rejects stops the save.
                if ((!ClsFunction.IsDate(DateP.Text)) && DateP.Text != "" && DateP.Text!="//")
                {
                    MsgBox.ShowMessage(0, "لطفا تاریخ پایان را صحیح وارد نمائید", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    DateP.Focus();
                    return;
                }


                // This is a plain string comparison, which matches date order only for
                // fixed-width, zero-padded dates. For example, 1402/01/15 against 1402/03/01
                // compares below zero, so the range is accepted.
                if (ClsFunction.IsDate(DateP.Text) && (string.Compare(DateS.Text, DateP.Text) > 0))
                {
                    MsgBox.ShowMessage(0, "تاریخ شروع از تاریخ پایان بزرگتر میباشد", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    DateS.Focus();
                    return;
                }

                // The Id that is written comes from ClsFunction.MaxId rather than straight from
                // the textbox, and it is kept so Id can show the stored value afterwards.
                MaxID = ClsFunction.MaxId("H_Table_Proje", Id.Text.Trim(), "");
                bool BtmIsclicked4 = false;
                string StrSql2 = " insert into H_Table_Proje( Id, code_dy, Name, Mojri, MabB, MabH, DateS, DateP, Sharh, modat)" +
                               "values('" + MaxID + "','" + ClsFunction.code_dy + "',N'" +
                              ClsFunction.toPersianSQL(Name.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Mojri.Text.Trim()) + "','"
                              + ClsFunction.Val(MabB.Text.Trim()) + "','" + ClsFunction.Val(MabH.Text.Trim()) + "','" + SqlText(DateS.Text.Trim()) + "','" + SqlText(DateP.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Sharh.Text.Trim()) + "','"
                              +ClsFunction.Val(modat.Text.Trim())+"')  ";
                ClsFunction.FunQry(BtmIsclicked4, StrSql2);

                // Setting Id fires Id_TextChanged, which loads the new row and locks the fields.
                // The assignments below must come after it, because they override that lock and
                // put the form into the same edit mode that Edit sets up.
                Id.Text = MaxID;
                Id.Enabled = false;
                Id.Enabled = false;
                Name.Enabled = true;
                Sharh.Enabled = true;
                Mojri.Enabled = true;
                MabB.Enabled = true;
                MabH.Enabled = true;
                DateS.Enabled = true;
                DateP.Enabled = true;
                modat.Enabled = false;
                NewButton.Enabled = false;
                SaveToolStripButton.Enabled = true;
                DeleteButton.Enabled = true;
                EditButton.Enabled = false;
                Dg.Enabled = false;
            }

            // The dialog gets the project Id through IdP, and the project name is shown in its
            // title. ShowDialog blocks until the dialog is closed.
            Form_ER_Proje_Afrad with2 = new Form_ER_Proje_Afrad();
            with2.IdP = Id.Text.Trim();
            with2.OfficeFormAdorner1.DocumentName = "                                                        افراد کمک کننده به پروژه - " + Name.Text.Trim();
            with2.Text = " افراد کمک کننده به پروژه - " + Name.Text.Trim();
            with2.ShowDialog();

        }

        /// <summary>
        /// Opens the visits dialog for the current project. The save-first block is the same as in
        /// buttonX2_Click, so a new project is inserted before Form_ER_Proje_Bazdid receives its
        /// Id.
        /// </summary>
        private void buttonX1_Click(object sender, EventArgs e)
        {
            DataTable DtSearch = new DataTable();
            bool BtmIsclicked = false;
            string MaxID = "";
            DtSearch = ClsFunction.FunQry(BtmIsclicked, "select * from H_Table_Proje where Id='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
            // No row for this Id means the project is new. The checks below must all pass before
            // the insert runs, and any failure returns before a dialog opens.
            if (DtSearch.Rows.Count < 1)
            {

                if (string.IsNullOrEmpty(Name.Text.Trim()))
                {
                    MsgBox.ShowMessage(0, "لطفا نام را وارد نمائید", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    Name.Focus();
                    return;
                }

                if (string.IsNullOrEmpty(MabB.Text.Trim()))
                {
                    MsgBox.ShowMessage(0, "لطفا مبلغ بودجه را وارد نمائید", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    MabB.Focus();
                    return;
                }

                if (!ClsFunction.IsDate(DateS.Text))
                {
                    MsgBox.ShowMessage(0, "لطفا تاریخ شروع را صحیح وارد نمائید", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    DateS.Focus();
                    return;
                }

                if ((!ClsFunction.IsDate(DateP.Text)) && DateP.Text != "" && DateP.Text != "//")
                {
                    MsgBox.ShowMessage(0, "لطفا تاریخ پایان را صحیح وارد نمائید", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    DateP.Focus();
                    return;
                }


                if (ClsFunction.IsDate(DateP.Text) && (string.Compare(DateS.Text, DateP.Text) > 0))
                {
                    MsgBox.ShowMessage(0, "تاریخ شروع از تاریخ پایان بزرگتر میباشد", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    DateS.Focus();
                    return;
                }

                MaxID = ClsFunction.MaxId("H_Table_Proje", Id.Text.Trim(), "");
                bool BtmIsclicked4 = false;
                string StrSql2 = " insert into H_Table_Proje( Id, code_dy, Name, Mojri, MabB, MabH, DateS, DateP, Sharh, modat)" +
                               "values('" + MaxID + "','" + ClsFunction.code_dy + "',N'" +
                              ClsFunction.toPersianSQL(Name.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Mojri.Text.Trim()) + "','"
                              + ClsFunction.Val(MabB.Text.Trim()) + "','" + ClsFunction.Val(MabH.Text.Trim()) + "','" + SqlText(DateS.Text.Trim()) + "','" + SqlText(DateP.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Sharh.Text.Trim()) + "','"
                              + ClsFunction.Val(modat.Text.Trim()) + "')  ";
                ClsFunction.FunQry(BtmIsclicked4, StrSql2);

                // As in buttonX2_Click, Id is assigned before the Enabled changes so that they
                // override what Id_TextChanged sets.
                Id.Text = MaxID;
                Id.Enabled = false;
                Id.Enabled = false;
                Name.Enabled = true;
                Sharh.Enabled = true;
                Mojri.Enabled = true;
                MabB.Enabled = true;
                MabH.Enabled = true;
                DateS.Enabled = true;
                DateP.Enabled = true;
                modat.Enabled = false;
                NewButton.Enabled = false;
                SaveToolStripButton.Enabled = true;
                DeleteButton.Enabled = true;
                EditButton.Enabled = false;
                Dg.Enabled = false;
            }

            Form_ER_Proje_Bazdid with2 = new Form_ER_Proje_Bazdid();
            with2.IdP = Id.Text.Trim();
            with2.ShowDialog();

        }

        /// <summary>
        /// Enter or Down in the last input moves focus to the toolbar, so the keyboard leads on to
        /// the Save and Edit buttons.
        /// </summary>
        private void Sharh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)
            {
                ActiveControl = BindingNavigator1;
            }
        }

        /// <summary>
        /// Brings the form back to a blank new-record state: it clears the grid filter, reloads the
        /// rows, empties the inputs and unlocks them. modat ends disabled because DateS_KeyUp fills
        /// it from the dates.
        /// </summary>
        public void Reset()
        {
            try
            {

                // The try keeps Reset going if the grid has no root table yet, for example before
                // its first data binding.
                Dg.RootTable.FilterCondition = null;
            }
            catch
            {
            }

            // The grid is reloaded before the fields are cleared, so a save or delete shows up in
            // the list right away.
            dgshow();
            Name.Text = "";
            Sharh.Text = "";
            Mojri.Text = "";
            MabB.Text = "";
            MabH.Text = "";
            DateS.Text = "";
            DateP.Text = "";
            modat.Text = "";
            Mojri.Enabled = true;
            MabB.Enabled = true;
            MabH.Enabled = true;
            DateS.Enabled = true;
            DateP.Enabled = true;
            modat.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            SaveToolStripButton.Enabled = true;
            Name.Enabled = true;
            Sharh.Enabled = true;
            modat.Enabled = false;
            // Clearing Id fires Id_TextChanged if the text was not already empty. That handler
            // then looks up the blank code and sets the fields and buttons again.
            Id.Text = "";
            Dg.Enabled = true;
            Name.Focus();
        }

        /// <summary>
        /// Reloads every project for the current code_dy, sorted by Id, into a read-only grid. It
        /// then picks the row set by dgcount.
        /// </summary>
        public void dgshow()
        {
            DataTable DtSelect = new DataTable();
            DtSelect = ClsFunction.FunQry(false, "select * from H_Table_Proje where  code_dy='" + ClsFunction.code_dy + "'  order by Id");
            try
            {
                // DataSource is cleared first so the grid drops its old binding before the new
                // table is attached. Any error from that step is ignored.
                Dg.DataSource = null;
            }
            catch
            {
            }
            Dg.DataSource = DtSelect;
            Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;

            // Moving to RowCount - 1 selects the last row. In the Id order that is the highest
            // code, which is usually the record that was just saved.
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
            Name.Focus();
        }
        private void SaveToolStripButton_Click(object sender, EventArgs e)
        {
            Save();
        }

        /// <summary>
        /// Checks the inputs, asks for confirmation, and then inserts or updates one H_Table_Proje
        /// row. Each check shows one message and focuses its field, so only the first problem is
        /// reported.
        /// </summary>
        public void Save()
        {
            DataTable DtSelect = new DataTable();
            // A stored Id of 999999 is the largest value six digits allow. When that row exists
            // and no Id is typed, the save is refused with the six-digit message instead of asking
            // MaxId for a new code.
            DtSelect = ClsFunction.FunQry(false, "select Id from H_Table_Proje where  Id ='999999' and code_dy='" + ClsFunction.code_dy + "' ");
            if (DtSelect.Rows.Count > 0 && string.IsNullOrEmpty(Id.Text.Trim()))
            {
                MsgBox.ShowMessage(0, "کد بزرگتر از 6 رقم قابل ثبت نمی باشد", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (string.IsNullOrEmpty(Name.Text.Trim()))
            {
                MsgBox.ShowMessage(0, "لطفا نام را وارد نمائید", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                Name.Focus();
            }

            else if (string.IsNullOrEmpty(MabB.Text.Trim()))
            {
                MsgBox.ShowMessage(0, "لطفا مبلغ بودجه را وارد نمائید", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                MabB.Focus();
            }

            else if (!ClsFunction.IsDate(DateS.Text))
            {
                MsgBox.ShowMessage(0, "لطفا تاریخ شروع را صحیح وارد نمائید", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                DateS.Focus();
            }

            else if ((!ClsFunction.IsDate(DateP.Text)) && DateP.Text != "" && DateP.Text != "//")
            {
                MsgBox.ShowMessage(0, "لطفا تاریخ پایان را صحیح وارد نمائید", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                DateP.Focus();
            }

            else if (ClsFunction.IsDate(DateP.Text) && (string.Compare(DateS.Text, DateP.Text) > 0))
            {
                MsgBox.ShowMessage(0, "تاریخ شروع از تاریخ پایان بزرگتر میباشد", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                DateS.Focus();
            }
            else
            {
                // Nothing is written unless the user answers Yes. Any other answer just returns
                // focus to Name.
                DialogResult dr;
                dr = MsgBox.ShowMessage(0, "آيا مي خواهيد اطلاعات فوق ثبت شود؟",
                                        "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo,
                                        MessageBoxIcon.Question,
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dr != DialogResult.Yes)
                {
                    Name.Focus();
                }
                else
                {
                    DataTable DtSearch = new DataTable();

                    bool BtmIsclicked = false;
                    DtSearch = ClsFunction.FunQry(BtmIsclicked, "select * from H_Table_Proje where Id='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                    // A missing row means insert, with the Id supplied by ClsFunction.MaxId, and
                    // dgcount = 1 so the reloaded grid lands on the last row.
                    if (DtSearch.Rows.Count < 1)
                    {

                        bool BtmIsclicked4 = false;
                        string StrSql =
                            " insert into H_Table_Proje( Id, code_dy, Name, Mojri, MabB, MabH, DateS, DateP, Sharh, modat)" +
                            "values('" + ClsFunction.MaxId("H_Table_Proje", Id.Text.Trim(), "") + "','" + ClsFunction.code_dy +
                            "',N'" + ClsFunction.toPersianSQL(Name.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Mojri.Text.Trim()) + "','" + ClsFunction.Val(MabB.Text.Trim())
                            + "','" + ClsFunction.Val(MabH.Text.Trim()) + "','" + SqlText(DateS.Text.Trim()) + "','" + SqlText(DateP.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Sharh.Text.Trim()) + "','"
                            + ClsFunction.Val(modat.Text.Trim())+"')  ";
                        ClsFunction.FunQry(BtmIsclicked4, StrSql);

                        dgcount = 1;
                        Reset();
                    }
                    else
                    {
                        // An existing row is updated only while Id is disabled, which happens
                        // through Edit or the save-first path in the helper buttons. If the record
                        // was only loaded for viewing, Id stays enabled and no statement runs.
                        if (!Id.Enabled)
                        {

                            bool BtmIsclicked4 = false;
                            string StrSql = "update H_Table_Proje set Name = N'" + ClsFunction.toPersianSQL(Name.Text.Trim()) + "', Mojri= N'" + ClsFunction.toPersianSQL(Mojri.Text.Trim()) + "', MabB= '" + ClsFunction.Val(MabB.Text.Trim()) + "', MabH= '" + ClsFunction.Val(MabH.Text.Trim()) + "', DateS= '" + SqlText(DateS.Text.Trim()) + "', DateP= '" + SqlText(DateP.Text.Trim()) + "', modat= '" + ClsFunction.Val(modat.Text.Trim()) + "', Sharh = N'" + ClsFunction.toPersianSQL(Sharh.Text.Trim()) + "' where Id = '" + SqlText(Id.Text.Trim()) + "'  and code_dy='" + ClsFunction.code_dy + "' ";
                            ClsFunction.FunQry(BtmIsclicked4, StrSql);

                            dgcount = 1;
                            Reset();
                        }
                    }

                }
            }
        }

        /// <summary>
        /// Clicking the grid copies the Id cell of the current row into Id, and Id_TextChanged then
        /// loads that record. The empty catch covers clicks where there is no current row or the
        /// cell is null.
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
        /// Arrow-key moves in the grid load the record the same way a mouse click does.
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
        /// Runs on every change to Id, whether typed, picked from the grid or set in code. A match
        /// loads the record in view mode, and no match clears the fields for a new entry.
        /// </summary>
        private void Id_TextChanged(object sender, EventArgs e)
        {
            DataTable DtSearch = new DataTable();
            DtSearch = ClsFunction.FunQry(false, "select * from H_Table_Proje where Id='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (DtSearch.Rows.Count > 0)
            {
                // Values come from the last returned row, so if the Id ever matched more than one
                // row, the last one would be shown.
                Name.Text = DtSearch.Rows[DtSearch.Rows.Count - 1]["Name"].ToString();
                Sharh.Text = DtSearch.Rows[DtSearch.Rows.Count - 1]["Sharh"].ToString();
                Name.Enabled = false;
                // The fields are locked, but Id stays enabled. Save therefore treats this record
                // as viewed and will not update it until Edit disables Id.
                Id.Enabled = true;
                Sharh.Enabled = false;
                Mojri.Text = DtSearch.Rows[DtSearch.Rows.Count - 1]["Mojri"].ToString();
                MabB.Text = DtSearch.Rows[DtSearch.Rows.Count - 1]["MabB"].ToString();
                MabH.Text = DtSearch.Rows[DtSearch.Rows.Count - 1]["MabH"].ToString();
                DateS.Text = DtSearch.Rows[DtSearch.Rows.Count - 1]["DateS"].ToString();
                DateP.Text = DtSearch.Rows[DtSearch.Rows.Count - 1]["DateP"].ToString();
                modat.Text =DtSearch.Rows[DtSearch.Rows.Count - 1]["modat"].ToString();
                Mojri.Enabled =false;
                MabB.Enabled =false;
                MabH.Enabled =false;
                DateS.Enabled = false;
                DateP.Enabled = false;
                modat.Enabled =false;
                SaveToolStripButton.Enabled = false;
                EditButton.Enabled = true;
                NewButton.Enabled = true;
            }
            // No match means the code is free. The fields are emptied and unlocked, and Save is
            // enabled so the record can be inserted.
            if (DtSearch.Rows.Count < 1)
            {
                Id.Enabled = true;
                Name.Text = "";
                Sharh.Text = "";
                Mojri.Text = "";
                MabB.Text = "";
                MabH.Text = "";
                DateS.Text = "";
                DateP.Text = "";
                modat.Text = "";
                Mojri.Enabled = true;
                MabB.Enabled = true;
                MabH.Enabled = true;
                DateS.Enabled = true;
                DateP.Enabled = true;
                modat.Enabled = true;
                Name.Enabled = true;
                Sharh.Enabled = true;
                SaveToolStripButton.Enabled = true;
                NewButton.Enabled = true;
                EditButton.Enabled = false;
            }
        }

        /// <summary>
        /// dgcount 0 makes the reload skip the jump to the last row.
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
        /// After a Yes, this puts the loaded record into edit mode. Disabling Id is what makes Save
        /// choose the update branch, and disabling the grid stops a row click from swapping the
        /// record while it is being edited.
        /// </summary>
        public void Edit()
        {
            DialogResult dr;
              dr = MsgBox.ShowMessage(0, "آیا می خواهید کد " + Id.Text.Trim() + "اصلاح شود؟",
                                        "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo,
                                        MessageBoxIcon.Question,
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (dr != DialogResult.Yes)
            {
                Name.Focus();
            }
            else
            {
                GabliName = Name.Text.Trim();
                GabliSharh = Sharh.Text.Trim();
                Id.Enabled = false;
                Name.Enabled = true;
                Sharh.Enabled = true;
                Mojri.Enabled = true;
                MabB.Enabled =true;
                MabH.Enabled = true;
                DateS.Enabled = true;
                DateP.Enabled = true;
                modat.Enabled = false;
                NewButton.Enabled = false;
                SaveToolStripButton.Enabled = true;
                DeleteButton.Enabled = true;
                EditButton.Enabled = false;
                Dg.Enabled = false;
                Name.Focus();
            }
        }

        /// <summary>
        /// KeyPreview is on, so these keys reach the form before the focused control. Each function
        /// key runs its action only if the matching toolbar button is enabled, so the shortcuts
        /// follow the same mode rules as the buttons.
        /// </summary>
        private void Form_EP_Adavat_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape)
            {
                if (Classfrm.F1Form_EP_Adavat.Visible)
                {
                    Classfrm.F1Form_EP_Adavat.Close();
                }
                else
                {
                    // Close is caught by Form_ER_Proje_FormClosing, which cancels it and hides the
                    // form. The Visible test below therefore checks whether the hide happened.
                    Close();


                    try
                    {
                        if (!Visible)
                        {
                            // Once hidden, the form's tab and its Articles entries are found by
                            // the form title and removed. A missing tab throws, and the empty
                            // catch ignores it.
                            Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[Text.Trim()]);

                            Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == Text.Trim());
                        }

                    }
                    catch
                    {
                    }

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

            if (e.KeyCode == Keys.F4)
            {
                if (SaveToolStripButton.Enabled)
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

        private void Form_EP_Adavat_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (!Id.Enabled)
            {
                MsgBox.ShowMessage(0, "کد " + Id.Text.Trim() + " ثبت نشده است", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true;
            }
            else
            {
                if (Classfrm.F1Form_EP_Adavat.Visible)
                {
                    Classfrm.SForm_EP_F1.DgShowNesbat();
                }
                e.Cancel = true;
                Hide();
                dgcount = 0;
                Reset();
            }
        }



        private void DeleteButton_Click(object sender, EventArgs e)
        {
            Delete();
        }

        /// <summary>
        /// After a Yes, this deletes the project together with its helper rows, visit rows and
        /// attachment rows, all limited to the current code_dy, and then resets the form.
        /// </summary>
        public void Delete()
        {
            DialogResult dr;
            dr = MsgBox.ShowMessage(0, " آیا می خواهید کد" + Id.Text.Trim() + "حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (dr != DialogResult.Yes)
            {
                Name.Focus();
            }
            else
            {
               
                bool BtmIsclicked51 = false;

                // The child rows keyed by IdP are removed before the project row, so no helper or
                // visit row remains that points at a deleted project Id.
                ClsFunction.FunQry(BtmIsclicked51, "delete from H_Table_Proje_Afrad  where    code_dy='" + ClsFunction.code_dy + "' and IdP='" + SqlText(Id.Text.Trim()) + "' ");

                bool BtmIsclicked511 = false;

                ClsFunction.FunQry(BtmIsclicked511, "delete from H_Table_Proje_Bazdid  where    code_dy='" + ClsFunction.code_dy + "' and IdP='" + SqlText(Id.Text.Trim()) + "' ");

                bool BtmIsclicked5 = false;
                ClsFunction.FunQry(BtmIsclicked5, "delete from H_Table_Proje  where Id='" + SqlText(Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");

                bool BtmIsclicked52 = false;

                ClsFunction.FunQry(BtmIsclicked52, "delete from Table_P_zamayem  where CodeRadif='" + SqlText(Id.Text.Trim()) + "' and  FrmName = N'" + SqlText(Name.ToString().Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");



                // Resetting with dgcount 0 clears the form, because the deleted record has nothing
                // left to select.
                dgcount = 0;
                Reset();
            }
        }

        /// <summary>
        /// Each time the form is shown, it writes an activity entry, shows the current name_dy, and
        /// starts from a fresh reset.
        /// </summary>
        private void Form_EP_Adavat_Shown(object sender, EventArgs e)
        {
            TDeh.Text = ClsFunction.Name_dy;
            // The log line uses the remote date turned into Shamsi and a time built from unpadded
            // parts. For example, 9:05:03 is written as 9:5:3.
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", this.Text.Trim(), "", "");
            dgcount = 0;
            Reset();
            Name.Focus();
        }

        private void Frm_EP_Adavat_VisibleChanged(object sender, EventArgs e)
        {
            Name.Focus();
        }

        /// <summary>
        /// Writes the rows shown in the grid, through ClsFunction.GetDataSetFromJanusGridEx, to the
        /// .xlsx path the user picks. The file is opened afterwards only if Table_TanZimat_deh has
        /// a row with ShowExcel = '1'.
        /// </summary>
        private void ExportExcelButton_Click(object sender, EventArgs e)
        {
            string FileAddress = string.Empty;

            System.Windows.Forms.SaveFileDialog saveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
            saveFileDialog1.Filter = "Excel files |*.xlsx";
            saveFileDialog1.FilterIndex = 2;
            saveFileDialog1.RestoreDirectory = true;
            saveFileDialog1.FileName = this.Text;
            if (saveFileDialog1.ShowDialog() == DialogResult.OK)
            {
                FileAddress = saveFileDialog1.FileName;

                try
                {
                    string FilePath = FileAddress;
                    // If the export fails, the method returns without a message and never reaches
                    // the open-file step.
                    CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), FilePath);
                }
                catch (Exception)
                {
                    return;
                }

                try
                {
                    DataTable DtExcel = new DataTable();
                    DtExcel = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (DtExcel.Rows.Count > 0)
                    {
                        Process.Start(FileAddress);
                    }
                }
                catch { }
            }
        }

        /// <summary>
        /// Opens the attachments dialog through Miritor.set_data. It runs only for a project
        /// already stored under the current Id, and any other Id gets an error message instead.
        /// </summary>
        private void toolStripButton2_Click(object sender, EventArgs e)
        {

            DataTable DtSearch = new DataTable();
            DtSearch = ClsFunction.FunQry(false, "select * from H_Table_Proje where Id='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (DtSearch.Rows.Count < 1)
            {
                MsgBox.ShowMessage(0, "اطلاعات فوق ثبت نشده است", "خطا", "تائيد", "خير", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {

                Miritor.set_data.code_dy = ClsFunction.code_dy.Trim();
                Miritor.set_data.FrmName = Name.ToString().Trim();
                if (Id.Text.Trim() == "")
                {

                    Miritor.set_data.CodeRadif = "";
                    Miritor.set_data.HasId = false;
                    Miritor.set_data.OnlyShow = false;
                }
                else
                {
                    Miritor.set_data.CodeRadif =Id.Text.Trim();
                    Miritor.set_data.HasId = true;
                    if (EditButton.Enabled)
                    {
                        Miritor.set_data.OnlyShow = false;
                    }
                    else
                    {
                        Miritor.set_data.OnlyShow = false;
                    }
                    if (Id.Enabled)
                    {
                        Miritor.set_data.HasRecordInDb = false;
                    }
                    else
                    {
                        Miritor.set_data.HasRecordInDb = false;
                    }

                }
                Miritor.set_data.SFormZamayem.ShowDialog();
            }
        }

        /// <summary>
        /// Handles key-up in both date boxes. When both dates are valid and the end date is not
        /// before the start, modat gets the day count including both ends; any other case clears
        /// it.
        /// </summary>
        private void DateS_KeyUp(object sender, KeyEventArgs e)
        {

            if (ClsFunction.IsDate(DateS.Text) && ClsFunction.IsDate(DateP.Text) && string.Compare(DateP.Text, DateS.Text) >= 0)
            {
                DateTime VDate = Convert.ToDateTime(ClsFunction.ShamsiTomiladi(DateS.Text));
                DateTime VDate1 = Convert.ToDateTime(ClsFunction.ShamsiTomiladi(DateP.Text));
                TimeSpan VDateDiff = VDate1.Subtract(VDate);
                int DayDif;
                // The +1 counts both the first and the last day. For example, 1402/01/01 to
                // 1402/01/10 is a 9-day difference, so modat shows 10.
                DayDif = VDateDiff.Days + 1;
                modat.Text = DayDif.ToString();
            }
            else modat.Text = "";


        }

        private void TDeh_KeyUp(object sender, KeyEventArgs e)
        {

        }

        /// <summary>
        /// F1 in the dehyari box runs the same selection as ButtonX5_Click.
        /// </summary>
        private void TDeh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                calriro.set_narmafzar.NoeMali = 3;
                calriro.set_data.NoeBarname = "Dehyari";
                calriro.set_data.Lode();
                Reset();
                TDeh.Text = ClsFunction.Name_dy;
            }
        }

        /// <summary>
        /// Sets the calriro values and calls Lode. Reset runs after Lode so that the grid query
        /// uses whatever code_dy Lode leaves in ClsFunction, and TDeh then shows the matching
        /// Name_dy.
        /// </summary>
        private void ButtonX5_Click(object sender, EventArgs e)
        {
            calriro.set_narmafzar.NoeMali = 3;
            calriro.set_data.NoeBarname = "Dehyari";
            calriro.set_data.Lode();
            Reset();
            TDeh.Text = ClsFunction.Name_dy;
        }

        /// <summary>
        /// Closing is always cancelled and the form is hidden instead. The instance stays alive and
        /// is reset the next time it is shown.
        /// </summary>
        private void Form_ER_Proje_FormClosing(object sender, FormClosingEventArgs e)
        {
            e.Cancel = true;
            Hide();
        }
    }
}
