/*
 * Maintains two linked tables behind a two-tab form. Tab 0 holds header records in
 * Table_AR_Am_Arse. Tab 1 holds their per-sub-block amount rows in Table_AR_Am_Arse_Daftarche,
 * filtered by the header id kept in CodeArzesh. Picking a grid row writes its first cell into the
 * hidden TId or TIdD box, and that box's TextChanged handler loads the record into the editors and
 * locks them; Save, Edit and Delete then dispatch on tab1.SelectedTabIndex. Whether Save inserts
 * or updates is decided by NewButton.Enabled, which the edit and paste paths turn off and the
 * reset methods turn back on. An edit marks its row with Flag '1' and hides the other tab, which
 * keeps the form from closing until a save or delete resets it.
 */
using System;
using System.Data;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_AR_Am_Arse : Form
    {
        /// <summary>
        /// Chooses where the grids put their current row after a refill: 1, set after a save, moves
        /// to the last row; 0, set on show, new, delete and close, assigns -3 instead. Any other
        /// value leaves the position as bound.
        /// </summary>
        public int dgcount = 0;
        /// <summary>
        /// Id of the header whose detail rows tab 1 shows and writes. 0 means no header is chosen,
        /// which SaveDaftarche refuses and the tab-change handler reports. It is set by
        /// Dg_DoubleClick and cleared when tab 0 is selected.
        /// </summary>
        public int CodeArzesh = 0;
        /// <summary>
        /// Last row set loaded by TId_TextChanged; after an update, SaveArzesh compares the editors
        /// with it to list the fields that changed.
        /// </summary>
        DataTable dtr = new DataTable();
        /// <summary>
        /// Same role for TIdD_TextChanged and the detail update in SaveDaftarche, which reads its
        /// first row.
        /// </summary>
        DataTable dtr2 = new DataTable();
        /// <summary>
        /// Length of the trimmed list name, used only to cut the tab-1 title at 130 characters.
        /// </summary>
        public int lengh = 0;
        /// <summary>
        /// Accumulates the "label:value," summary built by Sharh_Save_DeleteArzesh. Callers pass it
        /// to ClsFunction.Amalkard and then set it back to empty; otherwise the next summary would
        /// be appended to the old one.
        /// </summary>
        public string Sharh_save_deleteArzesh = "";
        /// <summary>
        /// Detail counterpart, filled by Sharh_Save_DeleteDaftarche and cleared the same way after
        /// each use.
        /// </summary>
        public string Sharh_save_deleteDaftarche = "";

        public Frm_AR_Am_Arse()
        {

            InitializeComponent();


        }

        /// <summary>
        /// Passes a view entry to ClsFunction.Amalkard with the user id, a date from
        /// ClsFunction.MiladiToShamsi over Classfrm.dRemoteDate, and an unpadded time (9:05:07
        /// becomes "9:5:7"). It then resets the selected tab with cursor mode 0.
        /// </summary>
        private void Frm_AR_Am_Arse_Shown(object sender, EventArgs e)
        {
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                        Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second,
                        "مشاهده", "دهیاری", this.Text.Trim(), "", "");
            dgcount = 0;
            Reset();
            TName.Focus();


        }

        /// <summary>
        /// Resets only the editors and grid of the selected tab; an index other than 0 or 1 does
        /// nothing.
        /// </summary>
        public void Reset()
        {
            if (tab1.SelectedTabIndex == 0)
                ResetArzesh();
            if (tab1.SelectedTabIndex == 1)
                ResetDaftarche();


        }

        /// <summary>
        /// Puts tab 0 into insert mode. It clears the filter, blanks the editors through TId,
        /// rebinds Dg, enables New and Save, and disables Edit and Delete. Showing tab 1 again
        /// undoes the hiding done by EditArzesh or a paste, so tab switching and closing work
        /// again.
        /// </summary>
        public void ResetArzesh()
        {
            try
            {
                // Dg may have no root table before its first binding; any failure here is ignored.
                Dg.RootTable.FilterCondition = null;
            }
            catch { }

            // Setting a space first makes TextChanged fire even when TId is already empty. Both
            // values trim to an empty id, so when that matches no row, TId_TextChanged clears and
            // unlocks the editors and switches Save on and Edit off.
            TId.Text = " ";
            TId.Text = "";
            // Tag holds the coefficient id that SaveArzesh writes as CodeZaribHa; the visible text
            // is not stored.
            TNameZarayeb.Tag = "";
            TId.Enabled = true;
            // The refill reads the current dgcount, so callers set it before resetting.
            DgshowArzesh();
            Dg.Enabled = true;
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            SaveButton.Enabled = true;
            tab1.Tabs[1].Visible = true;
            TName.Focus();

        }

        /// <summary>
        /// Same reset for tab 1. It clears the filter, blanks the detail editors via TIdD, rebinds
        /// DgDaftarche for the current CodeArzesh and shows tab 0 again. Save and Edit are left to
        /// TIdD_TextChanged, which enables Save and disables Edit when no row matches.
        /// </summary>
        public void ResetDaftarche()
        {
            try
            {
                DgDaftarche.RootTable.FilterCondition = null;
            }
            catch { }
            // The same space-then-empty step, so TIdD_TextChanged runs even when the box was
            // already empty.
            TIdD.Text = " ";
            TIdD.Text = "";
            TIdD.Enabled = true;
            DgDaftarche.Enabled = true;
            dgshowDaftarche();
            DeleteButton.Enabled = false;
            NewButton.Enabled = true;
            tab1.Tabs[0].Visible = true;
            TIdZirBlok.Focus();




        }

        /// <summary>
        /// Reloads Dg with every header row of ClsFunction.code_dy, sorted by issue date, and makes
        /// it read-only. SaveArzesh only accepts a new issue date later than that of every row with
        /// a smaller Id, so a freshly inserted header sorts last, where cursor mode 1 puts the row.
        /// </summary>
        public void DgshowArzesh()
        {
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "select *  from Table_AR_Am_Arse where code_dy='" + ClsFunction.code_dy + "' order by dateSodur");
            try
            {
                // The old source is detached before the new table is bound; any error while doing
                // so is ignored.
                Dg.DataSource = null;
            }
            catch { }
            Dg.DataSource = dt;
            Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            if (dgcount == 1)
            {
                try
                {
                    // RowCount - 1 is the last row: index 4 of 5 rows, or -1 for an empty grid.
                    // Any exception from the assignment is swallowed.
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
        }

        /// <summary>
        /// Reloads DgDaftarche with the detail rows of header CodeArzesh, ordered by Id. For each
        /// row it adds NameblokTag and NameZirblokTag, looked up in View_AR_Blok_ZirBlok by the
        /// row's CodeZirBlok and CodeBlok pair. With CodeArzesh 0 the query asks for CodeArzesh
        /// '0'.
        /// </summary>
        public void dgshowDaftarche()
        {
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "select *,(select NameBoluk  from View_AR_Blok_ZirBlok where Id=Table_AR_Am_Arse_Daftarche.CodeZirBlok and CodeBoluk=Table_AR_Am_Arse_Daftarche.CodeBlok and code_dy='" + ClsFunction.code_dy + "') as NameblokTag ," +
                                                    "(select Name from View_AR_Blok_ZirBlok where Id=Table_AR_Am_Arse_Daftarche.CodeZirBlok and CodeBoluk=Table_AR_Am_Arse_Daftarche.CodeBlok and code_dy='" + ClsFunction.code_dy + "') as NameZirblokTag " +
                                                    "from Table_AR_Am_Arse_Daftarche where code_dy='" + ClsFunction.code_dy + "' and CodeArzesh='" + CodeArzesh + "' order by Id");
            try
            {
                DgDaftarche.DataSource = null;
            }
            catch { }
            DgDaftarche.DataSource = dt;
            DgDaftarche.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            // Same cursor placement as DgshowArzesh, driven by dgcount.
            if (dgcount == 1)
            {
                try
                {
                    DgDaftarche.Row = DgDaftarche.RowCount - 1;
                }
                catch { }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgDaftarche.Row = -3;
                }
                catch { }
            }
        }

        /// <summary>
        /// Keyboard moves in Dg copy the current row's first cell, which the rest of the form
        /// treats as the Id, into TId; TId_TextChanged then loads that record. With no current row
        /// the exception is ignored.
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
        /// Same loading on a mouse press in the grid.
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
        /// Detail counterpart: the first cell goes into TIdD, which TIdD_TextChanged loads under
        /// the current CodeArzesh.
        /// </summary>
        private void DgDaftarche_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TIdD.Text = DgDaftarche.CurrentRow.Cells[0].Value.ToString();

            }
            catch { }


        }
        /// <summary>
        /// Same loading on a mouse press in the detail grid.
        /// </summary>
        private void DgDaftarche_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                TIdD.Text = DgDaftarche.CurrentRow.Cells[0].Value.ToString();

            }
            catch { }
        }

        /// <summary>
        /// Loads the header whose Id is in TId, adding NameZarib from Table_AR_Am_Arse_Darsad by
        /// CodeZaribHa. A hit fills and locks the editors and turns Save off and Edit on; a miss,
        /// including an empty id, clears and unlocks them and turns the buttons back. Any code that
        /// assigns TId.Text also changes this state, which is why insertnewRow sets its own state
        /// afterwards.
        /// </summary>
        private void TId_TextChanged(object sender, EventArgs e)
        {
            dtr = ClsFunction.FunQry(false, "select *,(select Name from Table_AR_Am_Arse_Darsad where Id=Table_AR_Am_Arse.CodeZaribHa and code_dy='" + ClsFunction.code_dy + "')as NameZarib from Table_AR_Am_Arse where  Id='" + SqlLiteral(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");

            if (dtr.Rows.Count > 0)
            {
                TName.Text = dtr.Rows[0]["Name"].ToString();
                TSharh.Text = dtr.Rows[0]["Sharh"].ToString();
                TDatesodur.Text = dtr.Rows[0]["dateSodur"].ToString();
                TDateEjra.Text = dtr.Rows[0]["DateEjra"].ToString();
                TDateEtebar.Text = dtr.Rows[0]["DateEtebar"].ToString();
                TNameZarayeb.Text = dtr.Rows[0]["NameZarib"].ToString();
                // Keeping the coefficient id in Tag lets an unchanged record be saved with the
                // same CodeZaribHa.
                TNameZarayeb.Tag = dtr.Rows[0]["CodeZaribHa"].ToString();
                TNameZarayeb.Enabled = false;
                TName.Enabled = false;
                TSharh.Enabled = false;
                TDatesodur.Enabled = false;
                TDateEjra.Enabled = false;
                TDateEtebar.Enabled = false;
                SaveButton.Enabled = false;
                EditButton.Enabled = true;


            }

            if (dtr.Rows.Count < 1)
            {
                TName.Text = "";
                TSharh.Text = "";
                TDatesodur.Text = "";
                TDateEjra.Text = "";
                TDateEtebar.Text = "";
                TNameZarayeb.Text = "";
                TNameZarayeb.Tag = "";
                TNameZarayeb.Enabled = true;
                TName.Enabled = true;
                TSharh.Enabled = true;
                TDatesodur.Enabled = true;
                TDateEjra.Enabled = true;
                TDateEtebar.Enabled = true;
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
            }



        }
        /// <summary>
        /// Detail counterpart: loads row TIdD of header CodeArzesh, with block and sub-block names,
        /// into the detail editors. A hit locks amount, description and sub-block and enables Edit;
        /// a miss clears and unlocks them. TIdBlok, TNameBlok and TNameZirblok are disabled in the
        /// designer and are filled only here or by the sub-block lookup.
        /// </summary>
        private void TIdD_TextChanged(object sender, EventArgs e)
        {
            dtr2 = ClsFunction.FunQry(false, "select *,(select NameBoluk  from View_AR_Blok_ZirBlok where Id=Table_AR_Am_Arse_Daftarche.CodeZirBlok and CodeBoluk=Table_AR_Am_Arse_Daftarche.CodeBlok and code_dy='" + ClsFunction.code_dy + "') as NameblokTag ," +
                                                    "(select Name from View_AR_Blok_ZirBlok where Id=Table_AR_Am_Arse_Daftarche.CodeZirBlok and CodeBoluk=Table_AR_Am_Arse_Daftarche.CodeBlok and code_dy='" + ClsFunction.code_dy + "') as NameZirblokTag " +
                                                    "from Table_AR_Am_Arse_Daftarche where  Id='" + SqlLiteral(TIdD.Text.Trim()) + "' and CodeArzesh='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy + "'");


            if (dtr2.Rows.Count > 0)
            {
                TMablagh.Text = dtr2.Rows[0]["Mablagh"].ToString();
                TSharhD.Text = dtr2.Rows[0]["Sharh"].ToString();
                TIdBlok.Text = dtr2.Rows[0]["CodeBlok"].ToString();
                TIdZirBlok.Text = dtr2.Rows[0]["CodeZirBlok"].ToString();
                TNameBlok.Text = dtr2.Rows[0]["NameblokTag"].ToString();
                TNameZirblok.Text = dtr2.Rows[0]["NameZirblokTag"].ToString();

                TMablagh.Enabled = false;
                TSharhD.Enabled = false;
                TIdZirBlok.Enabled = false;
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
            }

            if (dtr2.Rows.Count < 1)
            {
                TMablagh.Text = "";
                TSharhD.Text = "";
                TIdBlok.Text = "";
                TIdZirBlok.Text = "";
                TNameZirblok.Text = "";
                TNameBlok.Text = "";
                TNameZirblok.Text = "";
                TNameBlok.Text = "";

                TMablagh.Enabled = true;
                TSharhD.Enabled = true;
                TIdZirBlok.Enabled = true;
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
            }



        }

        /// <summary>
        /// Moving focus onto the navigator first makes the editor being left raise its Leave
        /// handler. A typed coefficient or sub-block is therefore resolved into Tag or the block
        /// boxes before validation reads them.
        /// </summary>
        private void SaveButton_Click(object sender, EventArgs e)
        {
            this.ActiveControl = BindingNavigator1;
            SaveButton.Select();
            // Only the selected tab's save runs.
            if (tab1.SelectedTabIndex == 0)
                SaveArzesh();
            if (tab1.SelectedTabIndex == 1)
                SaveDaftarche();

        }
        /// <summary>
        /// Validates and writes a header. Name, issue date, execution date and coefficient are
        /// required, and the name must not belong to another Id in code_dy. NewButton.Enabled
        /// chooses the path: enabled means a new row, disabled means the row opened by EditArzesh
        /// or a pasted copy. Both paths enforce the issue-date order, require a given validity date
        /// to be strictly later than the execution date, and ask for confirmation before writing.
        /// </summary>
        public void SaveArzesh()
        {
            // Only the coefficient text is checked here; the value written is its Tag, which
            // TNameZarayeb_Leave fills when the text matches exactly one row.
            if (string.IsNullOrEmpty(TName.Text.Trim()) || string.IsNullOrEmpty(TDatesodur.Text.Trim())
                || string.IsNullOrEmpty(TDateEjra.Text.Trim()) || string.IsNullOrEmpty(TNameZarayeb.Text.Trim()))
            {

                System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);

            }
            else
            {
                DataTable drk = new DataTable();
                // Excluding the current Id lets an edited row keep its own name. In insert mode
                // TId is empty, so the name is compared with the other rows of code_dy.
                drk = ClsFunction.FunQry(false, "select Id from Table_AR_Am_Arse where  Name = N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "' and Id <>'" + SqlLiteral(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");

                if (drk.Rows.Count > 0)
                {
                    System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "نام فوق قبلا ثبت شده است", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                    TName.Focus();
                }
                else
                {

                    // The insert and update branches are separate ifs. A successful insert ends in
                    // ResetArzesh, which re-enables NewButton, so the update check below is false
                    // and does not run a second write.
                    if (NewButton.Enabled)
                    {
                        DataTable dd = new DataTable();
                   
                            // Rejects a new issue date unless it is later than that of every row
                            // whose Id is below the value from ClsFunction.MaxId, the same value
                            // the insert uses as Id. If a stored row has issue date D, entering D
                            // or anything before it returns that row and stops the save. The
                            // comparison is done by the SQL query against the stored dateSodur.
                            dd = ClsFunction.FunQry(false, "select dateSodur from Table_AR_Am_Arse where code_dy='" + ClsFunction.code_dy + "' and Id<'" + ClsFunction.MaxId("Table_AR_Am_Arse","","") + "'" +
                                                                       "  and dateSodur>='" + SqlLiteral(TDatesodur.Text.Trim()) + "'");
                       
                        if (dd.Rows.Count > 0)
                        {
                            System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ صدور باید بزرگتر از تاریخ صدور قبلی باشد", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                            TDatesodur.Focus();
                            return;
                        }

                        // تاريخ اعتبار بايد بزرگتر از تاريخ اجرا باشد
                        if (TDateEtebar.Text.Trim() != "")
                        {
                            
                                // Both Shamsi strings go through ClsFunction.ShamsiTomiladi and
                                // Convert.ToDateTime. A result of zero or less means the validity
                                // date is equal to or before the execution date, which is refused.
                                int compareResult = DateTime.Compare(Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TDateEtebar.Text)), Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TDateEjra.Text)));

                                if (compareResult < 0 || compareResult == 0)
                                {
                                    System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ اعتبار باید بزرگتر از تاریخ اجرا باشد", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                                    TDateEtebar.Focus();
                                    return;
                                }
                        }


                        // Declining returns with nothing written and focus on the name.
                        System.Windows.Forms.DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                        if (result != System.Windows.Forms.DialogResult.Yes)
                        {
                            TName.Focus();
                            return;
                        }
                        // The new row takes its Id from ClsFunction.MaxId, Flag '0' and
                        // CodeZaribHa from TNameZarayeb.Tag.
                        ClsFunction.FunQry(false, " insert into Table_AR_Am_Arse(Id,code_dy,Name,Sharh,dateSodur,DateEjra,DateEtebar,Flag,CodeZaribHa)values('" + ClsFunction.MaxId("Table_AR_Am_Arse","","") + "','" + ClsFunction.code_dy + "',N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "',N'"
                                                                        + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TDatesodur.Text.Trim()) + "','" + ClsFunction.toPersianSQL(TDateEjra.Text.Trim())
                                                                        + "','" + ClsFunction.toPersianSQL(TDateEtebar.Text.Trim()) + "','0','" + SqlLiteral(TNameZarayeb.Tag.ToString().Trim()) + "')  ");

                        // The summary is built before ResetArzesh because it reads the editors,
                        // which the reset clears.
                        Sharh_Save_DeleteArzesh();
                        ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                           Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second,
                              "ثبت", "دهیاری", this.Text.Trim(),Sharh_save_deleteArzesh, "");
                        // Cleared because Sharh_Save_DeleteArzesh appends to this field.
                        Sharh_save_deleteArzesh = "";
                        // Cursor mode 1 makes the refilled grid jump to its last row, where the
                        // new header sorts.
                        dgcount = 1;
                        ResetArzesh();





                    }
                    // Update of the row in TId, reached after EditArzesh or insertnewRow disabled
                    // NewButton.
                    if (NewButton.Enabled == false)
                    {
                        DataTable dd = new DataTable();

                        // An edited issue date must stay between its neighbours. A row with a
                        // smaller Id and a date at or after it, or a larger Id and a date at or
                        // before it, stops the save. With Ids 3, 5 and 7 dated A < B < C, row 5
                        // may only take a date strictly between A and C.
                        dd = ClsFunction.FunQry(false, "select dateSodur from Table_AR_Am_Arse where code_dy='" + ClsFunction.code_dy + "' and ((Id<'" + SqlLiteral(TId.Text.Trim()) + "'" +
                                                                   "  and dateSodur>='" + SqlLiteral(TDatesodur.Text.Trim()) + "') or (Id>'" + SqlLiteral(TId.Text.Trim()) + "'" +
                                                                   "  and dateSodur<='" + SqlLiteral(TDatesodur.Text.Trim()) + "'))");
                     
                        if (dd.Rows.Count > 0)
                        {
                            System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ صدور باید بزرگتر از تاریخ صدور قبلی باشد", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                            TDatesodur.Focus();
                            return;
                        }

                        // تاريخ اعتبار بايد بزرگتر از تاريخ اجرا باشد
                        if (TDateEtebar.Text.Trim() != "")
                        {
                            
                                // Same strict validity-after-execution rule as the insert path.
                                int compareResult = DateTime.Compare(Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TDateEtebar.Text)), Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TDateEjra.Text)));

                                if (compareResult < 0 || compareResult == 0)
                                {
                                    System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ اعتبار باید بزرگتر از تاریخ اجرا باشد", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                                    TDateEtebar.Focus();
                                    return;
                                }
                        }

                        System.Windows.Forms.DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                        if (result != System.Windows.Forms.DialogResult.Yes)
                        {
                            TName.Focus();
                            return;
                        }
                        else
                        {
                            // Writes all editors back and sets Flag to '0', releasing the mark
                            // EditArzesh set.
                            ClsFunction.FunQry(false, "update Table_AR_Am_Arse set Name=N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "',Sharh=N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "',dateSodur='" + SqlLiteral(TDatesodur.Text.Trim())
                                                                      + "',DateEjra='" + SqlLiteral(TDateEjra.Text.Trim()) + "',DateEtebar='" + SqlLiteral(TDateEtebar.Text.Trim()) + "',Flag='0',CodeZaribHa='" + SqlLiteral(TNameZarayeb.Tag.ToString().Trim()) + "'" + " where Id = '" + SqlLiteral(TId.Text.Trim()) + "'  and code_dy='" + ClsFunction.code_dy + "' ");


                            // Builds a "label:new value," list of the fields that differ from dtr,
                            // the row loaded when the record was selected; the compared fields are
                            // name, description and the three dates. If dtr holds no row, the
                            // index throws and the logging is skipped silently.
                            try
                            {
                                string Sharh_editArzesh = "";


                                if (TName.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Name"].ToString())
                                {
                                    Sharh_editArzesh = Sharh_editArzesh + "نام:" + TName.Text.Trim() + ",";
                                }
                                if (TSharh.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Sharh"].ToString())
                                {
                                    Sharh_editArzesh = Sharh_editArzesh + "شرح:" + TSharh.Text.Trim() + ",";
                                }
                                if (TDatesodur.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["dateSodur"].ToString())
                                {
                                    Sharh_editArzesh = Sharh_editArzesh + "تاریخ صدور:" + TDatesodur.Text.Trim() + ",";
                                }
                                if (TDateEtebar.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["DateEtebar"].ToString())
                                {
                                    Sharh_editArzesh = Sharh_editArzesh + "تاریخ اعتبار:" + TDateEtebar.Text.Trim() + ",";
                                }
                                if (TDateEjra.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["DateEjra"].ToString())
                                {
                                    Sharh_editArzesh = Sharh_editArzesh + "تاریخ اجرا:" + TDateEjra.Text.Trim() + ",";
                                }



                                // An update that changed none of the compared fields is not passed
                                // to Amalkard.
                                if (Sharh_editArzesh != "")
                                {
                                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                                     Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second,
                                        "اصلاح", "دهیاری", this.Text.Trim(), "", Sharh_editArzesh);
                                }
                                Sharh_editArzesh = "";
                            }
                            catch { }
                            dgcount = 1;
                            ResetArzesh();

                        }

                    }
                }
            }
        }
        /// <summary>
        /// Validates and writes a detail row under CodeArzesh. A header must be chosen, and block,
        /// sub-block and amount must be filled; confirmation is asked before either path.
        /// NewButton.Enabled again selects insert or update.
        /// </summary>
        public void SaveDaftarche()
        {

            if (CodeArzesh == 0)
            {
                System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا لیست ارزش معاملاتی را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
            }
            else
            {
                // TIdBlok is filled only by a resolved sub-block, either looked up or loaded, so
                // this also requires the sub-block to have been resolved.
                if (string.IsNullOrEmpty(TIdBlok.Text.Trim()) || string.IsNullOrEmpty(TIdZirBlok.Text.Trim()) || string.IsNullOrEmpty(TMablagh.Text.Trim()))
                {
                    System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                }
                else
                {


                    System.Windows.Forms.DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                    if (result != System.Windows.Forms.DialogResult.Yes)
                    {
                        TIdZirBlok.Focus();
                        return;
                    }
                    else
                    {
                        if (NewButton.Enabled)
                        {
                            // The Id comes from ClsFunction.MaxId with an extra condition on
                            // CodeArzesh. Commas are stripped from the amount, so 1,250,000 is
                            // stored as 1250000.
                            ClsFunction.FunQry(false, " insert into Table_AR_Am_Arse_Daftarche(Id,code_dy,CodeArzesh,Sharh,CodeZirBlok,CodeBlok,Mablagh,Flag)values('" + ClsFunction.MaxId("Table_AR_Am_Arse_Daftarche","","  and CodeArzesh='" + CodeArzesh + "'") + "','" + ClsFunction.code_dy + "',N'" + CodeArzesh + "',N'"
                                                                         + ClsFunction.toPersianSQL(TSharhD.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TIdZirBlok.Text.Trim()) + "','" + ClsFunction.toPersianSQL(TIdBlok.Text.Trim())
                                                                         + "','" + SqlLiteral(TMablagh.Text.Replace(",", "")) + "','0')  ");

                            // Khosusiat '1' marks the header as having detail rows;
                            // DeleteDaftarche sets it back to '0' when the last one is removed.
                            ClsFunction.FunQry(false, " update Table_AR_Am_Arse set Khosusiat='1' where Id='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy + "'");
                            Sharh_Save_DeleteDaftarche();
                            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                           Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second,
                              "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
                            Sharh_save_deleteDaftarche = "";
                            dgcount = 1;
                            ResetDaftarche();





                        }
                        // Update path after EditDaftarche; the row is matched by TIdD and
                        // CodeArzesh, and Flag is reset to '0'.
                        if (NewButton.Enabled == false)
                        {
                            ClsFunction.FunQry(false, "update Table_AR_Am_Arse_Daftarche set Sharh=N'" + ClsFunction.toPersianSQL(TSharhD.Text.Trim()) + "',CodeZirBlok='"
                                                                       + SqlLiteral(TIdZirBlok.Text.Trim()) + "',CodeBlok='" + SqlLiteral(TIdBlok.Text.Trim()) + "', Mablagh='" + SqlLiteral(TMablagh.Text.Replace(",", ""))
                                                                       + "', Flag='0' where Id = '" + SqlLiteral(TIdD.Text.Trim()) + "' and  CodeArzesh='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy + "' ");

                            // Same change list as for headers, compared with the first row of
                            // dtr2; any failure skips the logging.
                            try
                            {
                                string Sharh_editDaftarche = "";


                                if (TMablagh.Text.Trim() != dtr2.Rows[0]["Mablagh"].ToString())
                                {
                                    Sharh_editDaftarche = Sharh_editDaftarche + "مبلغ:" + TMablagh.Text.Trim() + ",";
                                }
                                if (TSharhD.Text.Trim() != dtr2.Rows[0]["Sharh"].ToString())
                                {
                                    Sharh_editDaftarche = Sharh_editDaftarche + "شرح:" + TSharhD.Text.Trim() + ",";
                                }
                                if (TIdBlok.Text.Trim() != dtr2.Rows[0]["CodeBlok"].ToString())
                                {
                                    Sharh_editDaftarche = Sharh_editDaftarche + "کد بلوک:" + TIdBlok.Text.Trim() + ",";
                                }
                                if (TIdZirBlok.Text.Trim() != dtr2.Rows[0]["CodeZirBlok"].ToString())
                                {
                                    Sharh_editDaftarche = Sharh_editDaftarche + "کد زیر بلوک:" + TIdZirBlok.Text.Trim() + ",";
                                }



                                if (Sharh_editDaftarche != "")
                                {
                                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                                     Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second,
                                        "اصلاح", "دهیاری", this.Text.Trim(), "", Sharh_editDaftarche);
                                }
                                Sharh_editDaftarche = "";
                            }
                            catch { }
                            dgcount = 1;
                            // Reset dispatches on the selected tab, which is still tab 1 because
                            // tab 0 stays hidden during the edit.
                            Reset();

                        }

                    }
                }
            }
        }

        private void EditButton_Click(object sender, EventArgs e)
        {

            if (tab1.SelectedTabIndex == 0)
                EditArzesh();
            if (tab1.SelectedTabIndex == 1)
                EditDaftarche();
        }
        /// <summary>
        /// Opens the selected header for editing. A row already carrying Flag '1' is treated as
        /// held elsewhere and refused. Otherwise, after confirmation, Flag is set to '1', the
        /// editors are unlocked and NewButton is disabled so SaveArzesh takes the update path.
        /// Disabling Dg and hiding tab 1 keep the selection fixed, and FormClosing refuses to close
        /// while tab 1 is hidden.
        /// </summary>
        public void EditArzesh()
        {
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "select * from Table_AR_Am_Arse where  Id='" + SqlLiteral(TId.Text.Trim()) + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy + "'");
            if (dt.Rows.Count > 0)
            {
                System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
            }
            else
            {

                System.Windows.Forms.DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                if (result != System.Windows.Forms.DialogResult.Yes)
                {
                    TName.Focus();
                    return;
                }
                else
                {
                    ClsFunction.FunQry(false, "update Table_AR_Am_Arse set Flag='1' where Id='" + SqlLiteral(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");

                    TName.Enabled = true;
                    TSharh.Enabled = true;
                    TDateEjra.Enabled = true;
                    TDateEtebar.Enabled = true;
                    TDatesodur.Enabled = true;
                    TNameZarayeb.Enabled = true;
                    NewButton.Enabled = false;
                    SaveButton.Enabled = true;
                    DeleteButton.Enabled = true;
                    EditButton.Enabled = false;
                    Dg.Enabled = false;
                    tab1.Tabs[1].Visible = false;
                    TName.Focus();


                }
            }
        }
        /// <summary>
        /// Detail counterpart of EditArzesh, scoped by CodeArzesh. Only sub-block, description and
        /// amount are unlocked; the block fields follow the sub-block lookup.
        /// </summary>
        public void EditDaftarche()
        {
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "select * from Table_AR_Am_Arse_Daftarche where  Id='" + SqlLiteral(TIdD.Text.Trim()) + "' and Flag = '1' and CodeArzesh='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (dt.Rows.Count > 0)
            {
                System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
            }
            else
            {

                System.Windows.Forms.DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                if (result != System.Windows.Forms.DialogResult.Yes)
                {
                    TName.Focus();
                    return;
                }
                else
                {
                    // Marks the detail row as being edited until SaveDaftarche resets Flag to '0'.
                    ClsFunction.FunQry(false, "update Table_AR_Am_Arse_Daftarche set Flag='1' where Id='" + SqlLiteral(TIdD.Text.Trim()) + "' and CodeArzesh='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy + "'");

                    TIdZirBlok.Enabled = true;
                    TSharhD.Enabled = true;
                    TMablagh.Enabled = true;
                    NewButton.Enabled = false;
                    SaveButton.Enabled = true;
                    DeleteButton.Enabled = true;
                    EditButton.Enabled = false;
                    DgDaftarche.Enabled = false;
                    // Hiding tab 0 keeps the user on this row until it is saved or deleted, and
                    // blocks closing meanwhile.
                    tab1.Tabs[0].Visible = false;
                    TIdZirBlok.Focus();


                }
            }
        }

        /// <summary>
        /// Runs the delete for the selected tab.
        /// </summary>
        private void DeleteButton_Click(object sender, EventArgs e)
        {
            if (tab1.SelectedTabIndex == 0)
                DeleteArzesh();
            if (tab1.SelectedTabIndex == 1)
                DeleteDaftarche();


        }
        /// <summary>
        /// Deletes the selected header only when no detail row refers to it by CodeArzesh;
        /// otherwise the user is told the record holds data. After confirmation the row is removed,
        /// its field summary is logged as a delete, and tab 0 is reset with cursor mode 0.
        /// </summary>
        public void DeleteArzesh()
        {
            DataTable dt = new DataTable();
            // The check uses TId rather than CodeArzesh because the header being deleted is the
            // one loaded in the editors.
            dt = ClsFunction.FunQry(false, "select Id from Table_AR_Am_Arse_Daftarche where code_dy='" + ClsFunction.code_dy + "' and CodeArzesh='" + SqlLiteral(TId.Text.Trim()) + "'");
            if (dt.Rows.Count > 0)
            {
                System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "برای کد مورد نظر اطلاعات وارد شده و قابل حذف نمیباشد ", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
            }
            else
            {

                System.Windows.Forms.DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                if (result != System.Windows.Forms.DialogResult.Yes)
                {
                    TName.Focus();
                    return;
                }
                else
                {

                    ClsFunction.FunQry(false, "delete from Table_AR_Am_Arse  where Id='" + SqlLiteral(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                    // The summary is taken from the editors, which still hold the deleted record
                    // until ResetArzesh runs.
                    Sharh_Save_DeleteArzesh();
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                                       Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second,
                                        "حذف", "دهیاری", this.Text.Trim(), Sharh_save_deleteArzesh, "");
                    Sharh_save_deleteArzesh = "";
                    dgcount = 0;
                    ResetArzesh();


                }
            }


        }
        /// <summary>
        /// Deletes the selected detail row after confirmation, without checking Flag. If the header
        /// then has no detail rows left, its Khosusiat is cleared, so that flag follows whether any
        /// remain.
        /// </summary>
        public void DeleteDaftarche()
        {
           
                System.Windows.Forms.DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                if (result != System.Windows.Forms.DialogResult.Yes)
                {
                    TIdZirBlok.Focus();
                    return;
                }
                else
                {

                    ClsFunction.FunQry(false, "delete from Table_AR_Am_Arse_Daftarche  where Id='" + SqlLiteral(TIdD.Text.Trim()) + "' and CodeArzesh='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy + "'");
                    DataTable dt = new DataTable();
                    // Counts the rows this header still has after the delete.
                    dt = ClsFunction.FunQry(false, "select Id from Table_AR_Am_Arse_Daftarche where CodeArzesh='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy + "'");
                    if (dt.Rows.Count == 0)
                    {
                    ClsFunction.FunQry(false, " update Table_AR_Am_Arse set Khosusiat='0' where Id='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy + "'");
                    
                    }
                    Sharh_Save_DeleteDaftarche();
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                                       Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second,
                                        "حذف", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
                    Sharh_save_deleteDaftarche = "";
                    dgcount = 0;
                    ResetDaftarche();


                }
           
           
        }

        /// <summary>
        /// Keeps the tabs in step with CodeArzesh. Going to tab 0 drops the chosen header, clears
        /// the title and unbinds the detail grid. Going to tab 1 shows the list name in TitleLabel,
        /// or warns when no header is chosen. Through the final if/else, ResetDaftarche runs in
        /// every case, tab 0 included.
        /// </summary>
        private void tab1_SelectedTabChanged(object sender, DevComponents.DotNetBar.TabStripTabChangedEventArgs e)
        {
            if (tab1.SelectedTabIndex == 0)
            {
                CodeArzesh = 0;
                TitleLabel.Text ="";
                try
                {
                    DgDaftarche.DataSource = null;
                }
                catch { }
                ResetArzesh();
            }
            if (tab1.SelectedTabIndex == 1 && CodeArzesh!=0)
            {
                // TName holds the name loaded for the selected header. A 150-character name is
                // shown as its first 130 characters after the label.
                lengh = TName.Text.Trim().Length;
                if (lengh > 130)
                    TitleLabel.Text = "نام لیست:" + TName.Text.Trim().Substring(0, 130);
                else
                {
                    TitleLabel.Text = "نام لیست:" + TName.Text.Trim();
                }
            }
            if (tab1.SelectedTabIndex == 1 && CodeArzesh == 0)
            {
              System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا لیست را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
              ResetDaftarche();

            }
            else ResetDaftarche();
        }

        /// <summary>
        /// Double-clicking a header opens its detail rows. The first cell becomes CodeArzesh before
        /// the tab is switched, so tab 1 works with the new header. A missing row or a non-numeric
        /// cell makes Convert.ToInt32 throw, and nothing changes.
        /// </summary>
        private void Dg_DoubleClick(object sender, EventArgs e)
        {
            try
            {
                CodeArzesh = Convert.ToInt32(Dg.CurrentRow.Cells[0].Value.ToString());
                tab1.SelectedTabIndex = 1;
                ResetDaftarche();
            }
            catch { }
        }

        /// <summary>
        /// Form-level shortcuts, received before the focused control because KeyPreview is set. Up
        /// in the amount box returns to the sub-block box, and Escape closes. F2, F8, F4 and F5 act
        /// like New, Edit, Save and Delete, but only while that button is enabled, so each shortcut
        /// follows the same mode rules.
        /// </summary>
        private void Frm_AR_Am_Arse_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == System.Windows.Forms.Keys.Up)
            {
                if (TMablagh.Focused)
                {
                    e.Handled = true;
                    TIdZirBlok.Focus();
                }


            }

            if (e.KeyCode == Keys.Escape)
            {
                // Close goes through FormClosing, which either refuses or hides the form and
                // cancels. Only when the form ended up hidden are its page in
                // Classfrm.SForm_main1.uiTab1 and the Articles entries with the same title
                // removed.
                this.Close();
                try
                {
                    if (this.Visible == false)

                    {
                        Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[this.Text.Trim()]);
                        Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == this.Text.Trim());
                    }
                }
                catch
                {

                }

            }
            

            if (e.KeyCode == Keys.F2)
            {
                if (NewButton.Enabled)
                {
                    dgcount = 0;
                    if (tab1.SelectedTabIndex == 0)
                        ResetArzesh();
                    if (tab1.SelectedTabIndex == 1)
                        ResetDaftarche();
                }
                else return;
            }
            if (e.KeyCode == Keys.F8)
            {
                if (EditButton.Enabled)
                {
                    if (tab1.SelectedTabIndex == 0)
                        EditArzesh();
                    if (tab1.SelectedTabIndex == 1)
                        EditDaftarche();
                }
                else return;
            }
            if (e.KeyCode == Keys.F4)
            {
                if (SaveButton.Enabled)
                {
                    // Same focus move as SaveButton_Click, so pending lookups resolve in their
                    // Leave handlers first.
                    this.ActiveControl = BindingNavigator1;
                    SaveButton.Select();
                    if (tab1.SelectedTabIndex == 0)
                        SaveArzesh();
                    if (tab1.SelectedTabIndex == 1)
                        SaveDaftarche();
                }
                else return;
            }
            if (e.KeyCode == Keys.F5)
            {
                if (DeleteButton.Enabled)
                {
                    if (tab1.SelectedTabIndex == 0)
                        DeleteArzesh();
                    if (tab1.SelectedTabIndex == 1)
                        DeleteDaftarche();
                }
                else return;
            }


        }

        /// <summary>
        /// F1 hands the current header to the shared picker Classfrm.Sform_AR_Blok_F1 in mode 3 and
        /// shows it modally.
        /// </summary>
        private void TIdZirBlok_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.Sform_AR_Blok_F1.formtype = 3;
                Classfrm.Sform_AR_Blok_F1.codeArzesh = CodeArzesh;
                Classfrm.Sform_AR_Blok_F1.ShowDialog();
            }
        }

        /// <summary>
        /// Turns closing into hiding. While either tab is hidden, an edit or paste is open and
        /// closing is refused with a message. Otherwise, in tab-0 insert mode with a name or date
        /// typed, the user must confirm leaving. Both grids' filters are then emptied, both tabs
        /// reset and the close cancelled, so the same instance is hidden and kept.
        /// </summary>
        private void Frm_AR_Am_Arse_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (tab1.Tabs[0].Visible==false  || tab1.Tabs[1].Visible==false)
            {
            
                System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);           
                e.Cancel = true;   
            }
            else
            {
                if (tab1.SelectedTabIndex == 0 && tab1.Tabs[1].Visible == true && SaveButton.Enabled == true)
                {
                    if (TName.Text.Trim() != "" || TDatesodur.Text.Trim() != "" || TDateEtebar.Text.Trim() != "" || TDateEjra.Text.Trim() != "")
                    {
                        System.Windows.Forms.DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                        if (result != System.Windows.Forms.DialogResult.Yes)
                        {
                            e.Cancel = true;
                            return;
                        }

                    }
                }
                try
                {
                    // Empties each filter-row cell column by column before dropping the condition;
                    // any grid error is ignored.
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
                ResetArzesh();
                ResetDaftarche();
                e.Cancel = true;
                this.Hide();
            }

        }

        /// <summary>
        /// New only resets the current tab with cursor mode 0, since the reset state is insert
        /// mode.
        /// </summary>
        private void NewButton_Click(object sender, EventArgs e)
        {
            dgcount = 0;
            if (tab1.SelectedTabIndex == 0)
                ResetArzesh();
            if (tab1.SelectedTabIndex == 1)
                ResetDaftarche();

        }

        /// <summary>
        /// Typing in the sub-block box invalidates the resolved block. Any key other than Enter,
        /// the arrows, F12 or F2 clears the block code and both names, so TIdZirBlok_Leave looks
        /// the text up again and the required-block check fails until it does.
        /// </summary>
        private void TIdZirBlok_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Enter && e.KeyCode != Keys.Down && e.KeyCode != Keys.Up && e.KeyCode != Keys.Left && e.KeyCode != Keys.Right && e.KeyCode != Keys.F12 && e.KeyCode != Keys.F2)
            {
                TIdBlok.Text = "";
                TNameBlok.Text = "";
                TNameZirblok.Text = "";

            }
        }

        /// <summary>
        /// Resolves typed sub-block text on leaving, only while no block is set. It searches active
        /// sub-blocks of code_dy whose "Id/CodeBoluk" pair is not yet used by this header:
        /// sub-block 12 of block 3 is skipped when a row stores CodeZirBlok 12 and CodeBlok 3. The
        /// text is matched anywhere in Id or Name.
        /// </summary>
        private void TIdZirBlok_Leave(object sender, EventArgs e)
        {
            if (TIdBlok.Text.Trim() == "" && TIdZirBlok.Text != "")
            {
                DataTable dt = new DataTable();

                dt = ClsFunction.FunQry(false, "select * from View_AR_Blok_ZirBlok where (cast (Id as nvarchar(10))+'/'+ cast (CodeBoluk as nvarchar(10))) not in (select (cast (CodeZirBlok as nvarchar(10))+'/'+ cast (CodeBlok as nvarchar(10))) from Table_AR_Am_Arse_Daftarche where CodeArzesh='" + CodeArzesh + "' and code_dy='" + ClsFunction.code_dy + "')  and GheyreFaal='0' and code_dy='" + ClsFunction.code_dy + "' and (Id like N'%" + ClsFunction.toPersianSQL(TIdZirBlok.Text.Trim()) + "%' or Name like N'%" + ClsFunction.toPersianSQL(TIdZirBlok.Text.Trim()) + "%' ) order by Id");
                // One match fills all four sub-block and block boxes.
                if (dt.Rows.Count == 1)
                {
                    TNameZirblok.Text = dt.Rows[0]["Name"].ToString();
                    TIdZirBlok.Text = dt.Rows[0]["Id"].ToString();
                    TIdBlok.Text = dt.Rows[0]["CodeBoluk"].ToString();
                    TNameBlok.Text = dt.Rows[0]["NameBoluk"].ToString();
                }
                // Several matches open the shared picker in mode 4, and focus returns to the box.
                if (dt.Rows.Count > 1)
                {
                    Classfrm.Sform_AR_Blok_F1.formtype = 4;
                    Classfrm.Sform_AR_Blok_F1.ShowDialog();
                    TIdZirBlok.Focus();
                }
                if (dt.Rows.Count < 1)
                {
                    if (TIdZirBlok.Text.Trim() != "")
                    {
                        System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا کد زیر بلوک را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                        TIdZirBlok.Focus();
                        return;
                    }

                }
                // An emptied box also clears the block fields.
                if (TIdZirBlok.Text.Trim() == "")
                {
                    TIdBlok.Text = "";
                    TNameBlok.Text = "";
                    TNameZirblok.Text = "";
                }
            }
        }

        /// <summary>
        /// Appends "label:value," for each non-empty header editor, in the order name, description,
        /// issue, execution and validity date. A record with only a name N and issue date D gives
        /// two entries, N then D. It appends rather than replaces, so callers clear the field after
        /// logging.
        /// </summary>
        public void Sharh_Save_DeleteArzesh()
        {

            if (TName.Text.Trim() != "")
                Sharh_save_deleteArzesh = Sharh_save_deleteArzesh + "نام:" + TName.Text.Trim() + ",";
            if (TSharh.Text.Trim() != "")
                Sharh_save_deleteArzesh = Sharh_save_deleteArzesh + "شرح:" + TSharh.Text.Trim() + ",";
            if (TDatesodur.Text.Trim() != "")
                Sharh_save_deleteArzesh = Sharh_save_deleteArzesh + "تاریخ صدور:" + TDatesodur.Text.Trim() + ",";
            if (TDateEjra.Text.Trim() != "")
                Sharh_save_deleteArzesh = Sharh_save_deleteArzesh + "تاریخ اجرا:" + TDateEjra.Text.Trim() + ",";
            if (TDateEtebar.Text.Trim() != "")
                Sharh_save_deleteArzesh = Sharh_save_deleteArzesh + "تاریخ اعتبار:" + TDateEtebar.Text.Trim() + ",";

            


        }

        /// <summary>
        /// Detail version, in the order sub-block code, block code, sub-block name, block name,
        /// description and amount; callers clear it the same way.
        /// </summary>
        public void Sharh_Save_DeleteDaftarche()
        {

            if (TIdZirBlok.Text.Trim() != "")
                Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "کد زیربلوک:" + TIdZirBlok.Text.Trim() + ",";
            if (TIdBlok.Text.Trim() != "")
                Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "کد بلوک:" + TIdBlok.Text.Trim() + ",";
            if (TNameZirblok.Text.Trim() != "")
                Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "نام زیر بلوک:" + TNameZirblok.Text.Trim() + ",";
            if (TNameBlok.Text.Trim() != "")
                Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "نام بلوک:" + TNameBlok.Text.Trim() + ",";
            if (TSharhD.Text.Trim() != "")
                Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "شرح:" + TSharhD.Text.Trim() + ",";
            if (TMablagh.Text.Trim() != "")
                Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "مبلغ:" + TMablagh.Text.Trim() + ",";



        }

        /// <summary>
        /// Focus goes to the name box whenever the form is shown or hidden.
        /// </summary>
        private void Frm_AR_Am_Arse_VisibleChanged(object sender, EventArgs e)
        {
            TName.Focus();
        }

        /// <summary>
        /// Enter or Down in the last header editor moves focus to the navigator, ready for Save.
        /// </summary>
        private void TSharh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Down)
                this.ActiveControl = BindingNavigator1;
        }

        /// <summary>
        /// Same move from the last detail editor.
        /// </summary>
        private void TSharhD_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Down)
                this.ActiveControl = BindingNavigator1;
        }

        /// <summary>
        /// Writes the selected tab's grid to the chosen .xlsx path through
        /// ClsFunction.GetDataSetFromJanusGridEx and CreateExcelFile.CreateExcelDocument,
        /// suggesting the form title as the file name. A failure during export ends the method
        /// silently.
        /// </summary>
        private void ExportExcelButton_Click(object sender, EventArgs e)
        {
            string fileName = string.Empty;
            System.Windows.Forms.SaveFileDialog s = new System.Windows.Forms.SaveFileDialog() { Filter = "Excel files |*.xlsx", FilterIndex = 2, RestoreDirectory = true, FileName = this.Text };
            if (s.ShowDialog() == DialogResult.OK)
            {

                fileName = s.FileName;
                try
                {

                    string filePath = fileName;

                    if (tab1.SelectedTabIndex == 0)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), filePath);
                    if (tab1.SelectedTabIndex == 1)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(DgDaftarche, ""), filePath);
                }
                catch (Exception)
                {
                    return;
                }
                //-------------------برای نشان داده فایل اکسل 
                try
                {

                    DataTable dtEx = new DataTable();
                    // The file is opened with Process.Start only when Table_TanZimat_deh has a row
                    // with ShowExcel '1'; errors here are ignored.
                    dtEx = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (dtEx.Rows.Count > 0)
                    {
                        System.Diagnostics.Process.Start(fileName);
                    }
                }
                catch { }
            }
        }

        /// <summary>
        /// F1 opens the coefficient picker Classfrm.SFrm_ER_F1_ZaribArazi in mode 1.
        /// </summary>
        private void TNameZarayeb_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {

                Classfrm.SFrm_ER_F1_ZaribArazi.formtype = 1;
                Classfrm.SFrm_ER_F1_ZaribArazi.ShowDialog();


            }
        }

        /// <summary>
        /// Any key except Enter, the arrows, F12 and F2 drops the stored coefficient id, so changed
        /// text must be resolved again on leaving.
        /// </summary>
        private void TNameZarayeb_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Enter && e.KeyCode != Keys.Down && e.KeyCode != Keys.Up && e.KeyCode != Keys.Right && e.KeyCode != Keys.Left && e.KeyCode != Keys.F12 && e.KeyCode != Keys.F2)
                TNameZarayeb.Tag = "";
        }

        /// <summary>
        /// Resolves typed coefficient text on leaving, only when no id is stored. It runs a LIKE
        /// search on Table_AR_Am_Arse_Darsad names in code_dy. One match stores the full name and
        /// its Id in Tag, several open the picker in mode 2, and none shows an error and keeps
        /// focus.
        /// </summary>
        private void TNameZarayeb_Leave(object sender, EventArgs e)
        {
            if (TNameZarayeb.Text.Trim() != "" && TNameZarayeb.Tag.ToString().Trim() == "")
            {



                DataTable drk = new DataTable();
                drk = ClsFunction.FunQry(false, " select Name,Id from Table_AR_Am_Arse_Darsad where code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(TNameZarayeb.Text.Trim()) + "%' ");
                if (drk.Rows.Count == 1)
                {
                    TNameZarayeb.Text = drk.Rows[drk.Rows.Count - 1]["Name"].ToString();
                    TNameZarayeb.Tag = drk.Rows[drk.Rows.Count - 1]["Id"].ToString();
                }
                if (drk.Rows.Count > 1)
                {
                    Classfrm.SFrm_ER_F1_ZaribArazi.formtype = 2;
                    Classfrm.SFrm_ER_F1_ZaribArazi.ShowDialog();
                    TNameZarayeb.Focus();
                }
                if (drk.Rows.Count < 1)
                {
                    if (TNameZarayeb.Text.Trim() != "")
                    {
                        System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نام ضریب را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                        TNameZarayeb.Focus();
                        return;
                    }

                }
                if (TNameZarayeb.Text.Trim() == "")
                {
                    TNameZarayeb.Tag = "";
                }

            }
        }
        /// <summary>
        /// Id of the header copied through the grid's context menu; empty means nothing is copied,
        /// and insertnewRow clears it after one paste.
        /// </summary>
        string CopyrowId = "";

        /// <summary>
        /// Doubles single quotes so a value can sit inside a quoted SQL literal; a'b becomes a''b,
        /// and null gives an empty string.
        /// </summary>
        private static string SqlLiteral(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }

        /// <summary>
        /// Pastes a copied header. It creates a header row holding only Id and code_dy, copies
        /// every detail row of the source under the new Id with Flag '0', and sets Khosusiat '1'
        /// when any rows were copied. The new record is then opened like an edit so the user enters
        /// its own name and dates. Without a prior copy it only shows an error.
        /// </summary>
        public void insertnewRow()
        {

            if (CopyrowId.Trim() != "")
            {




                // The same Id is used for the header and as CodeArzesh of every copied detail row.
                string Id = ClsFunction.MaxId("Table_AR_Am_Arse", "", "");

                ClsFunction.FunQry(false, " insert into Table_AR_Am_Arse(Id,code_dy)values('" + Id + "','" + ClsFunction.code_dy + "') ");

                DataTable dt = new DataTable();

                dt = ClsFunction.FunQry(false, "select * from Table_AR_Am_Arse_Daftarche where CodeArzesh='" + SqlLiteral(CopyrowId) + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dt.Rows.Count > 0)
                {
                    for (int i = 0; i < dt.Rows.Count; i++)
                    {

                        // Each detail Id comes from MaxId with a condition on the new header,
                        // taken per row as the rows are inserted.
                        ClsFunction.FunQry(false, " insert into Table_AR_Am_Arse_Daftarche(Id,code_dy,CodeArzesh,Sharh,CodeZirBlok,CodeBlok,Mablagh,Flag)values('" + ClsFunction.MaxId("Table_AR_Am_Arse_Daftarche", "", "  and CodeArzesh='" + Id + "'") + "','" + ClsFunction.code_dy + "',N'" + Id + "',N'"
                                                                         + SqlLiteral(dt.Rows[i]["Sharh"].ToString()) + "',N'" + SqlLiteral(dt.Rows[i]["CodeZirBlok"].ToString()) + "','" + SqlLiteral(dt.Rows[i]["CodeBlok"].ToString())
                                                                         + "','" + SqlLiteral(dt.Rows[i]["Mablagh"].ToString()) + "','0')  ");
                    }


                    ClsFunction.FunQry(false, " update Table_AR_Am_Arse set Khosusiat='1' where Id='" + Id + "' and code_dy='" + ClsFunction.code_dy + "'");

                }

                // Setting TId loads the nearly empty new row; because it is found, the editors are
                // locked and Edit is enabled. The lines below must follow to undo that and enter
                // update mode. With NewButton disabled and tab 1 hidden, SaveArzesh updates this
                // row and FormClosing refuses to close until it is saved or deleted.
                TId.Text = Id;
                TDatesodur.Text = "";
                TDatesodur.Enabled = true;
                TDateEjra.Text = "";
                TDateEjra.Enabled = true;
                TDateEtebar.Text = "";
                TDateEtebar.Enabled = true;
                TName.Text = "";
                TName.Enabled = true;
                TSharh.Text = "";
                TSharh.Enabled = true;
                TNameZarayeb.Text = "";
                TNameZarayeb.Enabled = true;
                TNameZarayeb.Tag = "";

                TName.Focus();
                EditButton.Enabled = false;
                SaveButton.Enabled = true;
                DeleteButton.Enabled = true;
                NewButton.Enabled = false;
                Dg.Enabled = false;
                tab1.Tabs[1].Visible = false;
                CopyrowId = "";
            }
            else
            {

                System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);

            }


        }
        /// <summary>
        /// Remembers the first cell of Dg's current row as the source for the next paste; with no
        /// row it shows an error.
        /// </summary>
        public void CopyRow()
        {
            try
            {
                CopyrowId = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
                System.Windows.Forms.DialogResult result2 = FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);

            }
        }
        /// <summary>
        /// Items are matched by position. With the designer order separator, copy, separator,
        /// paste, index 1 is copy and index 3 is paste, so reordering the menu changes which action
        /// runs.
        /// </summary>
        private void ContextMenuStrip1_ItemClicked(object sender, ToolStripItemClickedEventArgs e)
        {
            if (e.ClickedItem.Name == ContextMenuStrip1.Items[1].Name)
                CopyRow();
            if (e.ClickedItem.Name == ContextMenuStrip1.Items[3].Name)
                insertnewRow();

            
        }

       
    }
}
