/*
 * Keeps, per ClsFunction.code_dy, a list of Table_AR_Avaledore rows that link a person and an
 * Avarez to Talab and Bedehi amounts, edited in the Dg grid. Each change is written straight to
 * the database with ClsFunction.FunQry rather than through the bound DataTable. Reset and DgShow
 * reload the rows and switch the form between a read-only view (rows exist, Edit enabled) and an
 * entry mode (no rows, date box and Save enabled). Entry starts from the date box or from Edit;
 * grid events turn typed names into stored ids, and UpdateRows saves each edited cell. Save or
 * closing deletes rows left incomplete. Edit sets Flag='1' on every row of the list, Save sets it
 * back to '0', and Edit refuses while any row is flagged.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.IO;
using System.Xml.Linq;
using FarsiMessageBox;

namespace Bravara
{
    public partial class Frm_AR_Avaledore : Form
    {
        /// <summary>
        /// Talab amount of the row being saved or deleted, parsed from grid cell 4 with empty text
        /// read as 0; UpdateRows and DeleteRow both refill it before each use.
        /// </summary>
        private long MavblaghTalab;
        /// <summary>
        /// Bedehi amount of the row being saved or deleted, parsed from grid cell 5 the same way as
        /// the Talab amount.
        /// </summary>
        private long MablaghBedehi;
      
        /// <summary>
        /// Every handler below reads cells by index in this column order: 0 Id, 1 LastNameTag, 2
        /// NameTag, 3 NameAvarez, 4 Talab, 5 Bedehi, 6 DateDaryaft, 7 ShomareFish, 8 LastName, 9
        /// Name, 10 Avarez. Inserting or moving a column here shifts all of those indices.
        /// </summary>
        public Frm_AR_Avaledore()
        {
            InitializeComponent();
            // The grid's columns in the order its cells are read (its layout is not in the source).
            foreach (string column in new[] { "Id", "LastNameTag", "NameTag", "NameAvarez", "Talab", "Bedehi", "DateDaryaft", "ShomareFish", "LastName", "Name", "Avarez" })
                Dg.RootTable.Columns.Add(column).DataMember = column;
        }

        /// <summary>
        /// Shown is raised only on the first display. Closing hides this form instead of disposing
        /// it, so later reopenings reach VisibleChanged but not this handler. It passes the user
        /// id, a date from ClsFunction.MiladiToShamsi and the time to ClsFunction.Amalkard with the
        /// label "مشاهده", then loads the grid.
        /// </summary>
        private void Frm_AR_Avaledore_Shown(object sender, EventArgs e)
        {
            // The time is joined without zero padding, so 09:05:07 is passed as "9:5:7"; every
            // Amalkard call in this form builds it the same way.
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(),
                                                               Classfrm.dRemoteDate.Month.ToString(),
                                                               Classfrm.dRemoteDate.Day.ToString()),
                                 Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" +
                                 Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", Text.Trim(), "", "");
            Reset();
        }
        /// <summary>
        /// Reloads through DgShow, then uses whether the grid received a data source to choose the
        /// mode. With rows, the grid is read-only and only Edit is enabled. With no rows, Save, the
        /// two row menu items and the date box are enabled, and the box gets today's Shamsi date.
        /// Both branches disable DeleteButton, which FormClosing and Save read as "not in edit
        /// mode".
        /// </summary>
        public void Reset()
        {
            DgShow();
            if (Dg.DataSource != null)
            {
                Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
                toolStripMenuItem2.Enabled =false;
                toolStripMenuItem3.Enabled = false;
                DeleteButton.Enabled = false;
                TDate.Enabled = false;
                Dg.Row = -3;
            }
            else
            {
                TDate.Enabled = true;
                SaveButton.Enabled = true;
                DeleteButton.Enabled = false;
                EditButton.Enabled = false;
                toolStripMenuItem2.Enabled = true;
                toolStripMenuItem3.Enabled = true; 
                // This date is stored as DateKolli on every row inserted from this form: the first
                // row from TDate_KeyDown, later rows from Dg_KeyDown and InsertRow.
                TDate.Text = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(),
                                                                Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
                TDate.Focus();
            }
            try
            {
                // Clears any filter left on the grid, both the root-table condition and each
                // filter-row cell, so every reloaded row is visible again.
                Dg.RootTable.FilterCondition = null;

                for (int i = 0; i < Dg.RootTable.Columns.Count; i++)
                    
                    Dg.FilterRow.Cells[i].Value = null;
            }
            catch
            {

            }
        }

        /// <summary>
        /// Reads all Table_AR_Avaledore rows of the current code_dy, ordered by Id, and adds
        /// display names through subqueries. NameTag and LastNameTag come from the
        /// Table_ER_Khanevar_Afrad row whose CodeKhanevar equals the stored LastName and whose Id
        /// equals the stored Name. NameAvarez comes from the Table_AR_M_Avarez row whose Id equals
        /// the stored Avarez.
        /// </summary>
        public void DgShow()
        {
            DataTable Dt = new DataTable();

            Dt = ClsFunction.FunQry(false,
                                  "select *,(select Name from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_AR_Avaledore.LastName and Id= Table_AR_Avaledore.Name and code_dy='" +
                                  ClsFunction.code_dy + "')) As NameTag,(select LastName from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_AR_Avaledore.LastName and Id= Table_AR_Avaledore.Name and code_dy='" +
                                  ClsFunction.code_dy + "')) As LastNameTag,(select Name from Table_AR_M_Avarez where ( Id= Table_AR_Avaledore.Avarez and code_dy='" +
                                  ClsFunction.code_dy + "')) As NameAvarez from Table_AR_Avaledore where code_dy='" +
                                  ClsFunction.code_dy + "' order by Id");
            // With rows, the first row's DateKolli becomes the form's date and the box is locked,
            // so one date governs the whole list. Without rows, the grid is unbound and the date
            // box is opened for starting a new list.
            if (Dt.Rows.Count > 0)
            {
                Dg.DataSource = Dt;
                TDate.Text = Dt.Rows[0]["DateKolli"].ToString();
                TDate.Enabled = false;
                Dg.Row = -3;
            }
            else
            {
                Dg.DataSource = null;
                TDate.Enabled = true;
                DeleteButton.Enabled = false;
                TDate.Focus();
            }

        }
        /// <summary>
        /// Runs the same query as DgShow. On a non-empty result it only rebinds and moves to the
        /// row the grid reports as current, leaving the date box and buttons untouched; with no
        /// rows it changes nothing.
        /// </summary>
        public void DgShowafterEdit()
        {
            DataTable Dt = new DataTable();

            Dt = ClsFunction.FunQry(false,
                                    "select *,(select Name from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_AR_Avaledore.LastName and Id= Table_AR_Avaledore.Name and code_dy='" +
                                    ClsFunction.code_dy + "')) As NameTag,(select LastName from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_AR_Avaledore.LastName and Id= Table_AR_Avaledore.Name and code_dy='" +
                                    ClsFunction.code_dy + "')) As LastNameTag,(select Name from Table_AR_M_Avarez where ( Id= Table_AR_Avaledore.Avarez and code_dy='" +
                                    ClsFunction.code_dy + "')) As NameAvarez from Table_AR_Avaledore where code_dy='" +
                                    ClsFunction.code_dy + "' order by Id");
            if (Dt.Rows.Count > 0)
            {
                Dg.DataSource = Dt;
                Dg.Row = Dg.CurrentRow.AbsolutePosition;
            }


        }
        /// <summary>
        /// Keyboard handling for entry and edit mode, active only while SaveButton is enabled. F1
        /// opens a chooser for the current cell. Enter commits the cell, appends a blank row when
        /// pressed on the last cell of the last row, and then holds the cursor on a required cell
        /// that is still empty.
        /// </summary>
        private void Dg_KeyDown(object sender, KeyEventArgs e)
        {
            try
            {

              

                
                    if (SaveButton.Enabled)
                    {
                        if (e.KeyCode == Keys.F1)
                        {
                            // F1 on LastNameTag opens the person chooser with Dgtype 13, and F1 on
                            // NameAvarez opens the Avarez chooser with formtype 3.
                            // Dg_CurrentCellChanged opens the same choosers with Dgtype 14 and
                            // formtype 4 instead.
                            if (Dg.CurrentColumn == Dg.RootTable.Columns[1])
                            {
                                Classfrm.SForm_ER_Khanevar_F1.Dgtype = 13;
                                Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
                            }
                            if (Dg.CurrentColumn == Dg.RootTable.Columns[3])
                            {
                                Classfrm.SFrm_AR_M_Avarez_F1.formtype = 3;
                                Classfrm.SFrm_AR_M_Avarez_F1.ShowDialog();
                            }
                        }
                        if (e.KeyCode == Keys.Enter)
                        {

                            // Pushes the edited value into the row first, so the checks below read
                            // the new value rather than the one from before the edit.
                            Dg.UpdateData();





                            // Enter on ShomareFish (column 7) of the last row inserts a blank
                            // database row. It gets the ClsFunction.MaxId Id, the date box text as
                            // DateKolli, and '0' or '' in every other field. Editing of the three
                            // name columns is then reopened and the grid is reloaded, so the new
                            // row appears at the end.
                            if ((Dg.CurrentColumn == Dg.RootTable.Columns[7] && Dg.Row == Dg.RowCount - 1))
                            {
                                
                                ClsFunction.FunQry(false,
                                                       "insert into Table_AR_Avaledore (Id,code_dy,LastName,Name,Avarez,Talab,Bedehi,DateDaryaft,ShomareFish,DateKolli) values ('" +
                                                       ClsFunction.MaxId("Table_AR_Avaledore", "", "") + "','" + ClsFunction.code_dy + "','0','0','0','0','0','','','" + TDate.Text.Trim().Replace("'", "''") + "')");
                               

                                    Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True;
                                    Dg.RootTable.Columns[1].EditType = Janus.Windows.GridEX.EditType.TextBox;
                                    Dg.RootTable.Columns[1].FilterEditType = Janus.Windows.GridEX.FilterEditType.Condition;
                                    Dg.RootTable.Columns[2].EditType = Janus.Windows.GridEX.EditType.TextBox;
                                    Dg.RootTable.Columns[2].FilterEditType = Janus.Windows.GridEX.FilterEditType.Condition;
                                    Dg.RootTable.Columns[3].EditType = Janus.Windows.GridEX.EditType.TextBox;
                                    Dg.RootTable.Columns[3].FilterEditType = Janus.Windows.GridEX.FilterEditType.Condition;
                                
                          
                                DgShow();
                                // DgShow moves the current row, so the cursor is placed on the new
                                // last row afterwards.
                                Dg.Row = Dg.RowCount - 1;

                            }
                        // Enter on an empty LastNameTag marks the key handled, shows an error
                        // asking for the last name and puts the cursor back on that column. The
                        // NameAvarez check below follows the same pattern.
                        if (Dg.CurrentColumn == Dg.RootTable.Columns[1] && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[1].Value.ToString() == "")
                        {
                            e.Handled = true;
                            FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نام خانوادگی را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                            Dg.CurrentColumn = Dg.RootTable.Columns[1];
                            return;
                        }

                        if (Dg.CurrentColumn == Dg.RootTable.Columns[3] && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[3].Value.ToString() == "")
                        {
                            e.Handled = true;
                            FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نام عوارض را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                            Dg.CurrentColumn = Dg.RootTable.Columns[3];
                            return;
                        }
                        // On Bedehi (column 5), at least one of Talab and Bedehi must differ from
                        // "0"; when both cells read exactly "0", the cursor stays on Bedehi. An
                        // empty Talab cell does not match "0" and so does not trigger this check.
                        if (Dg.CurrentColumn == Dg.RootTable.Columns[5] && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[5].Value.ToString() == "0" && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[4].Value.ToString() == "0")
                        {
                            e.Handled = true;
                            FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا مبلغ را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                            Dg.CurrentColumn = Dg.RootTable.Columns[5];
                            return;
                        }

                        // When Talab and Bedehi are both non-empty and non-zero, Bedehi is set
                        // back to "0". For example, Talab 500 with Bedehi 200 ends as 500 and 0;
                        // Save applies the same rule in the database.
                        if (Dg.CurrentColumn == Dg.RootTable.Columns[5] && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[5].Value.ToString() != "0" && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[4].Value.ToString() != "0" && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[4].Value.ToString() != "" && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[5].Value.ToString() != "")
                        {
                            e.Handled = true;
                            FarsiMessageBox.MsgBox.ShowMessage(0, "هر دو ستون عوارض و بدهی نمی تواند دارای مبلغ باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                            Dg.SetValue(5, "0");
                            return;
                        }

                            

                            
                        }
                    }
            }
            catch
            {

            }

        }
        /// <summary>
        /// Each finished cell edit is written at once by UpdateRows.
        /// </summary>
        private void Dg_CellEdited(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {
            UpdateRows();

        }
        /// <summary>
        /// Writes the current row's Talab, Bedehi, DateDaryaft and ShomareFish to
        /// Table_AR_Avaledore, matched by the Id in cell 0 and code_dy, then passes a summary to
        /// Amalkard with the label "اصلاح". Person and Avarez ids are not written here;
        /// Dg_CurrentCellChanged stores them when its lookups resolve.
        /// </summary>
        public void UpdateRows()
        {
            // A non-empty DateDaryaft must pass ClsFunction.SehatDate. Otherwise the cell is
            // cleared, the cleared value is pushed into the row, and the method returns without
            // touching the database.
            if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[6].Value.ToString() != "" && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[6].Value.ToString() != null)
            {
                if (!ClsFunction.SehatDate(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[6].Value.ToString()))
                {
                     FarsiMessageBox.MsgBox.ShowMessage(0 ,"تاریخ وارد شده صحیح نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    Dg.SetValue(6, "");
                    Dg.UpdateData();
                 return;
                }
            }

                // Empty amount cells become 0 before Convert.ToInt64. For example, Talab "1500"
                // with Bedehi "" writes Talab 1500 and Bedehi 0.
                if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[4].Value.ToString() == null || Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[4].Value.ToString() == "")
                    MavblaghTalab = 0;
                else
                {
                    MavblaghTalab = Convert.ToInt64(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[4].Value.ToString());
                }

                if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[5].Value.ToString() == null || Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[5].Value.ToString() == "")
                    MablaghBedehi = 0;
                else
                {
                    MablaghBedehi = Convert.ToInt64(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[5].Value.ToString());
                }
                ClsFunction.FunQry(false,
                                                    "update Table_AR_Avaledore set Talab='" + MavblaghTalab + "' , Bedehi='" +
                                                    MablaghBedehi + "' ,DateDaryaft='" +
                                                    Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[6].Value.ToString().Replace("'", "''") + "' ,ShomareFish='" +
                                                    Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[7].Value.ToString().Replace("'", "''") + "' where Id='" + Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString().Replace("'", "''") + "' and code_dy='" +
                                                    ClsFunction.code_dy + "'");


                // The summary lists the row Id, both amounts, DateDaryaft and ShomareFish. For
                // example, Id 4 with Talab 1500 and nothing else gives "کد:4,طلب:1500,بدهی:0,تاریخ
                // دریافت:,شماره فیش:".
                string strMablagh = "کد:" + Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString() + ",طلب:" + MavblaghTalab.ToString() +
                                 ",بدهی:" + MablaghBedehi.ToString() + ",تاریخ دریافت:" +
                                 Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[6].Value.ToString() + ",شماره فیش:" +
                                 Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[7].Value.ToString();

                ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(),
                                                               Classfrm.dRemoteDate.Month.ToString(),
                                                               Classfrm.dRemoteDate.Day.ToString()),
                                 Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" +
                                 Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", Text.Trim(), TDate.Text, strMablagh);
            
        }

        /// <summary>
        /// The close is cancelled in both branches, so the same instance can be shown again. In
        /// edit mode (DeleteButton enabled, which only Edit does) the user gets an error and the
        /// form stays. Otherwise incomplete rows are deleted, filters cleared, the data reloaded
        /// and the form hidden.
        /// </summary>
        private void Frm_AR_Avaledore_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (DeleteButton.Enabled)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0 ,"اطلاعات فوق ثبت نشده است" , "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true;
            }
            else
            {
                

                // Removes rows that still have a '0' person, last-name or Avarez id, or '0' in
                // both amounts. A blank row is inserted in exactly this state, and Save uses the
                // same condition.
                ClsFunction.FunQry(false, "delete from Table_AR_Avaledore where (Name='0' or LastName='0' or Avarez='0' or (Talab='0' and Bedehi='0')) and  code_dy='" +
                                  ClsFunction.code_dy + "'");

                try
                {
                    for (int i = 0; i < Dg.RootTable.Columns.Count; i++)
                        Dg.FilterRow.Cells[i].Value = null;
                    
                    Dg.RootTable.FilterCondition = null;
                }
                catch
                {

                }
                // Reset runs before hiding, so the next showing starts in view or entry mode with
                // freshly loaded data.
                Reset();
                e.Cancel = true;
                this.Hide();
            }

        }

        /// <summary>
        /// In entry or edit mode, turns typed text into stored ids when the cursor reaches the next
        /// column. Arriving on NameAvarez resolves the person from LastNameTag; arriving on Talab
        /// resolves the Avarez from NameAvarez. One match is written to both the grid and the
        /// table, several matches open a chooser, and no match leaves the row unchanged.
        /// </summary>
        private void Dg_CurrentCellChanged(object sender, EventArgs e)
        {
            if (SaveButton.Enabled)
            {
                try
                {

                    if (Dg.CurrentColumn == Dg.RootTable.Columns[3])
                    {
                        // The person search runs only while NameTag is empty and LastNameTag has
                        // text. Dg_CellValueChanged empties NameTag whenever LastNameTag changes,
                        // so editing the last name triggers a new LIKE search over that code_dy's
                        // people.
                        if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[2].Value.ToString() == "" && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[1].Value.ToString() != "")
                        {
                            DataTable Dt = new DataTable();


                           Dt = ClsFunction.FunQry(false,
                                              " select Name,LastName,Id,CodeKhanevar from Table_ER_Khanevar_Afrad where LastName like N'%" +
                                              ClsFunction.toPersianSQL(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[1].Value.ToString()) + "%' and code_dy='" + ClsFunction.code_dy + "'");

                            if (Dt.Rows.Count == 1)
                            {
                                Dg.SetValue(1, Dt.Rows[0]["LastName"].ToString());
                                Dg.SetValue(2, Dt.Rows[0]["Name"].ToString());
                                // The table keeps ids, not names: Name receives the person's Id
                                // and LastName its CodeKhanevar. This is the same pair DgShow
                                // joins back to produce NameTag and LastNameTag.
                                ClsFunction.FunQry(false,
                                                      "update Table_AR_Avaledore set Name='" + Dt.Rows[0]["Id"].ToString() +
                                                      "' , LastName='" + Dt.Rows[0]["CodeKhanevar"].ToString() +  "'  where Id='" +
                                                      Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "'");
                            }
                            // With several matches, the person chooser opens with Dgtype 14 and
                            // the method returns before the Avarez check.
                            if (Dt.Rows.Count > 1)
                            {
                                Classfrm.SForm_ER_Khanevar_F1.Dgtype = 14;
                                Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
                                return;
                            }
                            if (Dt.Rows.Count < 1)
                            {
                            }
                        }

                    }

                    if (Dg.CurrentColumn == Dg.RootTable.Columns[4])
                    {
                        // An Avarez counts as resolved only when the id in cell 10 and the name in
                        // cell 3 match the same Table_AR_M_Avarez row. Otherwise the name is
                        // searched with LIKE among rows with Khosusiat='1'.
                        if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[3].Value.ToString() != "")
                        {
                            DataTable dt = new DataTable();
                            dt = ClsFunction.FunQry(false,
                                                    "select Id from Table_AR_M_Avarez where Id='" + Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[ 10].Value.ToString().Replace("'", "''") + "' and Name=N'" +
                                                    ClsFunction.toPersianSQL(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[3].Value.ToString()) + "' and code_dy='" + ClsFunction.code_dy + "'");

                            if (dt.Rows.Count < 1)
                            {
                                DataTable Dt = new DataTable();

                                Dt = ClsFunction.FunQry(false,
                                                        "select Id,Name from Table_AR_M_Avarez where  code_dy='" + ClsFunction.code_dy + "' and Khosusiat='1' and Name like N'%" +
                                                        ClsFunction.toPersianSQL(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[3].Value.ToString()) + "%' ");

                                if (Dt.Rows.Count == 1)
                                {
                                    // One match writes the found name to the cell and its Id to
                                    // the row's Avarez column. Cell 10 is not set here; it shows
                                    // the stored id once DgShow reloads the rows.
                                    Dg.SetValue(3, Dt.Rows[0]["Name"].ToString());

                                    ClsFunction.FunQry(false,
                                                       "update Table_AR_Avaledore set Avarez='" + Dt.Rows[0]["Id"].ToString() +
                                                       "'  where Id='" +
                                                       Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "'");
                                }
                                // Several matches open the Avarez chooser with formtype 4 and end
                                // the handler.
                                if (Dt.Rows.Count > 1)
                                {
                                    Classfrm.SFrm_AR_M_Avarez_F1.formtype = 4;
                                    Classfrm.SFrm_AR_M_Avarez_F1.ShowDialog();
                                    return;
                                }
                                if (Dt.Rows.Count < 1)
                                {
                                }
                            }
                        }
                    }
                }
                catch
                {

                }

            }
        }

        /// <summary>
        /// Changing LastNameTag empties NameTag, which is the condition Dg_CurrentCellChanged
        /// checks before looking the person up again.
        /// </summary>
        private void Dg_CellValueChanged(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {

            if (Dg.CurrentColumn == Dg.RootTable.Columns[1])
            {
                Dg.SetValue(2, "");
            }


        }

        /// <summary>
        /// Exports the grid's contents to an .xlsx file the user picks, named after the form title
        /// by default, using ClsFunction.GetDataSetFromJanusGridEx and
        /// CreateExcelFile.CreateExcelDocument. If the export throws, the method returns without
        /// opening anything.
        /// </summary>
        private void ExportExcelButton_Click(object sender, EventArgs e)
        {
            var strFileName = string.Empty;
            SaveFileDialog strPath = new SaveFileDialog();
            strPath.Filter = "Excel files |*.xlsx";
            strPath.FilterIndex = 2;
            strPath.RestoreDirectory = true;
            strPath.FileName = Text;
            if (strPath.ShowDialog() == DialogResult.OK)
            {
                strFileName = strPath.FileName; //File Name With Path 
                try
                {
                    string filePath = strFileName;
                    CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), filePath);

                }
                catch (Exception)
                {
                    return;
                }
                try
                {
                    DataTable Dt = new DataTable();

                    // The written file is opened with its default program only when
                    // Table_TanZimat_deh has a row with ShowExcel='1'.
                    Dt = ClsFunction.FunQry(false,
                        " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (Dt.Rows.Count > 0)
                    {
                        System.Diagnostics.Process.Start(strFileName);
                    }
                }
                catch
                {
                }
            }

        }

      

        private void toolStripMenuItem3_Click(object sender, EventArgs e)
        {
            DeleteRow();
        }

        /// <summary>
        /// Deletes the current row after confirmation, then renumbers the remaining rows so the Ids
        /// stay consecutive. The amounts and summary for Amalkard are read from the grid after the
        /// database delete. This works because the grid still holds the row until DgShow reloads at
        /// the end.
        /// </summary>
        public void DeleteRow()
        {
            try
            {
                // A row with an empty Id does nothing. An exception anywhere in the method, such
                // as no current row, ends in the message asking the user to select a row.
                if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString() != null && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString() != "")
                {
                    DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید سطر جاری حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف",
                      MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                    if (dr != DialogResult.Yes)
                    {
                        return;
                    }
                    ClsFunction.FunQry(false, "delete from Table_AR_Avaledore  where Id='" +
                                  Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString().Replace("'", "''") +
                                  "' and code_dy='" + ClsFunction.code_dy + "'");

                    // Rows after the deleted one move down by one. For example, with Ids 1 to 5,
                    // deleting 3 turns 4 and 5 into 3 and 4.
                    ClsFunction.FunQry(false,
                                   "update Table_AR_Avaledore set Id=Id-1 where Id>'" +
                                   Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' ");


                    // Empty amount cells count as 0, as in UpdateRows.
                    if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[4].Value.ToString() == null || Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[4].Value.ToString() == "")
                        MavblaghTalab = 0;
                    else
                    {
                        MavblaghTalab = Convert.ToInt64(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[4].Value.ToString());
                    }

                    if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[5].Value.ToString() == null || Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[5].Value.ToString() == "")
                        MablaghBedehi = 0;
                    else
                    {
                        MablaghBedehi = Convert.ToInt64(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[5].Value.ToString());
                    }
                    string strMablagh = "کد:" + Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString() + ",طلب:" + MavblaghTalab.ToString() +
                                     ",بدهی:" + MablaghBedehi.ToString() + ",تاریخ دریافت:" +
                                     Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[6].Value.ToString() + ",شماره فیش:" +
                                     Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[7].Value.ToString();
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(),
                                                                   Classfrm.dRemoteDate.Month.ToString(),
                                                                   Classfrm.dRemoteDate.Day.ToString()),
                                     Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" +
                                     Classfrm.dRemoteDate.Second, "حذف", "دهیاری", Text.Trim(), TDate.Text, strMablagh);


                    DgShow();
                }
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,
                                      MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        private void toolStripMenuItem2_Click(object sender, EventArgs e)
        {
            InsertRow();
        }
        /// <summary>
        /// Inserts a blank row at the current row's Id. For example, with Ids 1 to 5 and the cursor
        /// on 3, rows 3, 4 and 5 become 4, 5 and 6, and the new row takes 3. It gets the date box
        /// text as DateKolli and '0' or '' elsewhere, so Save and closing delete it unless it is
        /// filled in.
        /// </summary>
        public void InsertRow()
        {
            try
            {
                // The shift must run before the insert; otherwise the new row would be renumbered
                // along with the rows above it.
                ClsFunction.FunQry(false,
                                   "update Table_AR_Avaledore set Id=Id+1 where Id>='" +
                                   Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' ");

                ClsFunction.FunQry(false,
                "insert into Table_AR_Avaledore (Id,code_dy,LastName,Name,Avarez,Talab,Bedehi,DateDaryaft,ShomareFish,DateKolli) values ('" +
                Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString().Replace("'", "''") + "','" + ClsFunction.code_dy + "','0','0','0','0','0','','','" + TDate.Text.Trim().Replace("'", "''") + "')");

                DgShow();
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,
                                      MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }

        }
        private void DeleteButton_Click(object sender, EventArgs e)
        {
            Delete();
        }

        /// <summary>
        /// After confirmation, removes every Table_AR_Avaledore row of the current code_dy and
        /// passes "حذف" with an empty summary to Amalkard. Because the Flag lock lives on those
        /// rows, it disappears with them. Reset then finds no rows and switches to entry mode with
        /// a new date.
        /// </summary>
        public void Delete()
        {
            DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کلیه اطلاعات فوق حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف",
                                                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            if (dr != DialogResult.Yes)
            {
            }
            else
            {
                ClsFunction.FunQry(false, "delete from Table_AR_Avaledore where code_dy='" + ClsFunction.code_dy + "'");
               

                ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(),
                                                               Classfrm.dRemoteDate.Month.ToString(),
                                                               Classfrm.dRemoteDate.Day.ToString()),
                                 Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" +
                                 Classfrm.dRemoteDate.Second, "حذف", "دهیاری", Text.Trim(), TDate.Text, "");

                Reset();
                TDate.Focus();
            }
        }
        private void EditButton_Click(object sender, EventArgs e)
        {
            Edit();
        }

        /// <summary>
        /// Uses the rows themselves as a lock. If any row of this code_dy has Flag='1', the form
        /// shows an error saying another user has it open. Otherwise, after confirmation, every row
        /// gets Flag='1' until Save sets them back to '0'.
        /// </summary>
        public void Edit()
        {
            {


                DataTable Dt = new DataTable();

                Dt = ClsFunction.FunQry(false,
                                   "select Id from Table_AR_Avaledore where Flag='1' and code_dy='" +
                                   ClsFunction.code_dy + "'");
                if (Dt.Rows.Count > 0)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "فرم توسط کاربر دیگری باز شده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,
                                      MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }

                else
                {
                    DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق اصلاح شود؟ ", "پیغام", "تایید", "انصراف", "انصراف",
                                                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                    if (dr != DialogResult.Yes)
                    {
                        return;
                    }
                    ClsFunction.FunQry(false, "update Table_AR_Avaledore set Flag='1' where code_dy='" + ClsFunction.code_dy + "'");
                    // Opens editing and makes the three name columns plain text boxes with
                    // condition filters. This is the same setup used when a list is started from
                    // the date box or extended with Enter.
                    Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True;
                    Dg.RootTable.Columns[1].EditType = Janus.Windows.GridEX.EditType.TextBox;
                    Dg.RootTable.Columns[1].FilterEditType = Janus.Windows.GridEX.FilterEditType.Condition;
                    Dg.RootTable.Columns[2].EditType = Janus.Windows.GridEX.EditType.TextBox;
                    Dg.RootTable.Columns[2].FilterEditType = Janus.Windows.GridEX.FilterEditType.Condition;
                    Dg.RootTable.Columns[3].EditType = Janus.Windows.GridEX.EditType.TextBox;
                    Dg.RootTable.Columns[3].FilterEditType = Janus.Windows.GridEX.FilterEditType.Condition;
                    // Enabling Delete marks edit mode: FormClosing refuses to close while it is
                    // on, and Save uses it to choose its Amalkard label.
                    SaveButton.Enabled = true;
                    DeleteButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripMenuItem2.Enabled = true;
                    toolStripMenuItem3.Enabled = true;
                }
            }
        }

        private void SaveButton_Click(object sender, EventArgs e)
        {
            Save();
        }

        /// <summary>
        /// Commits the pending cell and normalises the amounts, then checks that rows exist and
        /// asks for confirmation. It then deletes incomplete rows, clears the Flag lock, passes the
        /// action to Amalkard and resets the form.
        /// </summary>
        public void Save()
        {
            Dg.UpdateData();
            // Rows of this date with both Talab and Bedehi non-zero keep Talab and get Bedehi '0',
            // matching the Enter check in Dg_KeyDown. For example, 1200 and 300 become 1200 and 0.
            ClsFunction.FunQry(false, "update Table_AR_Avaledore set Bedehi='0' where Talab<>'0' and Bedehi<>'0' and code_dy='" +
                                          ClsFunction.code_dy + "' and DateKolli='" + TDate.Text.Replace("'", "''") + "'");
            
            DataTable Dt = new DataTable();

            Dt = ClsFunction.FunQry(false,
                                    "select Id from Table_AR_Avaledore where code_dy='" +
                                    ClsFunction.code_dy + "'");
            // With no rows there is nothing to save: only an error is shown, and the flags and
            // buttons stay as they are.
            if (Dt.Rows.Count < 1)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا اطلاعات را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,
                                      MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }

            else
            {
                DataTable Dt1 = new DataTable();

                Dt1 = ClsFunction.FunQry(false,
                                       "select Id from Table_AR_Avaledore where (Name='0' or LastName='0' or Avarez='0' or (Talab='0' and Bedehi='0')) and  code_dy='" +
                                       ClsFunction.code_dy + "'");

                // When incomplete rows exist, the question warns that they will be deleted on
                // saving; otherwise a plain save confirmation is shown. Declining either one
                // returns before anything is deleted.
                if (Dt1.Rows.Count > 0)
                {
                    DialogResult dr1 = FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات برخی سطرها ناقص است ودر صورت ثبت حذف خواهد شد ", "پیغام", "تایید", "انصراف", "انصراف",
                                                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                    if (dr1 != DialogResult.Yes)
                    {
                        return;
                    }
                }
                else
                {
                    DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟ ", "پیغام", "تایید", "انصراف", "انصراف",
                                             MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                    if (dr != DialogResult.Yes)
                    {
                        return;
                    }
                }

                ClsFunction.FunQry(false,
                                    "delete from Table_AR_Avaledore where (Name='0' or LastName='0' or Avarez='0' or (Talab='0' and Bedehi='0')) and  code_dy='" +
                                    ClsFunction.code_dy + "'");
               
               
                // Releases the lock taken by Edit.
                ClsFunction.FunQry(false, "update Table_AR_Avaledore set Flag='0' where code_dy='" + ClsFunction.code_dy + "'");

                // DeleteButton separates an edit (label "اصلاح") from a first save (label "ثبت")
                // in the Amalkard call. It is read here because Reset disables it afterwards.
                if (DeleteButton.Enabled)
                {
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(),
                                                                   Classfrm.dRemoteDate.Month.ToString(),
                                                                   Classfrm.dRemoteDate.Day.ToString()),
                                     Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" +
                                     Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", Text.Trim(), TDate.Text, "");
                
                }
                if (!DeleteButton.Enabled)
                {
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(),
                                                                   Classfrm.dRemoteDate.Month.ToString(),
                                                                   Classfrm.dRemoteDate.Day.ToString()),
                                     Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" +
                                     Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", Text.Trim(), TDate.Text, "");
                }

                Reset();

            
            }
        }
        /// <summary>
        /// Form-level shortcuts, received before the focused control because KeyPreview is on.
        /// Escape closes f1Form_ER_Zamin if it is visible, or else this form. F8 runs Edit, F4 Save
        /// and F5 Delete, each only while its button is enabled.
        /// </summary>
        private void Frm_AR_Avaledore_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape)
            {
                if (Classfrm.f1Form_ER_Zamin.Visible)
                {
                    Classfrm.f1Form_ER_Zamin.Close();
                }
                else
                {
                    Close();
                    try
                    {
                        // FormClosing cancels Close and hides the form unless edit mode refused
                        // it. When the form is no longer visible, the main-form tab titled with
                        // this form's text and the matching Articles entries are removed; after a
                        // refusal they stay.
                        if (!Visible)
                        {
                            Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[Text.Trim()]);

                            Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == Text.Trim());
                        }
                    }
                    catch
                    {

                    }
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
                if (SaveButton.Enabled)
                {
                    // Moves focus from the grid to the Save button before calling Save, as a click
                    // on the button would.
                    ActiveControl = BindingNavigator1;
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
        /// Opens SFrm_AR_Daftar in a main-form tab for the current row's person. The stored ids in
        /// cells 9 (Name) and 8 (LastName) go into the Tag of its name boxes, and the shown names
        /// go into their Text. Rows whose ids are empty or '0', such as a blank row, get the
        /// select-a-row message instead.
        /// </summary>
        private void ToolStripMenuItem1_Click(object sender, EventArgs e)
        {
            try
            {
                if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() != "" && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() != null && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() != "0" && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[9].Value.ToString() != "" && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[9].Value.ToString() != null && Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[9].Value.ToString() != "0")
                {

                    Classfrm.SFrm_AR_Daftar.HasName = true;
                    Classfrm.SForm_main1.AddNewTab(Classfrm.SFrm_AR_Daftar);

                    Classfrm.SFrm_AR_Daftar.TName.Tag = Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[9].Value.ToString();
                    Classfrm.SFrm_AR_Daftar.TLastName.Tag = Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString();
                    Classfrm.SFrm_AR_Daftar.TName.Text = Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[2].Value.ToString();
                    Classfrm.SFrm_AR_Daftar.TLastName.Text = Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[1].Value.ToString();
                    // Both date boxes are emptied, and dgshow runs last so it sees the filled name
                    // boxes.
                    Classfrm.SFrm_AR_Daftar.TAzdate.Text = "";
                    Classfrm.SFrm_AR_Daftar.TTadate.Text = "";
                    Classfrm.SFrm_AR_Daftar.dgshow();
                }
                else
                {

                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,
                                      MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                    return;
                }
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,
                                      MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// Enter or Down on a non-empty date starts a new list. It inserts the first blank row with
        /// the ClsFunction.MaxId Id and this date as DateKolli, opens the name columns for editing,
        /// reloads and locks the date, which DgShow then reads back from the first row. On an empty
        /// date the box keeps focus.
        /// </summary>
        private void TDate_KeyDown(object sender, KeyEventArgs e)
        {
            if ((e.KeyCode == Keys.Enter || e.KeyCode == Keys.Down) && TDate.Text.Trim().Trim() != "")
            {
                ClsFunction.FunQry(false,
                                "insert into Table_AR_Avaledore (Id,code_dy,LastName,Name,Avarez,Talab,Bedehi,DateDaryaft,ShomareFish,DateKolli) values ('" +
                                ClsFunction.MaxId("Table_AR_Avaledore", "", "") + "','" + ClsFunction.code_dy + "','0','0','0','0','0','','','" + TDate.Text.Replace("'", "''") + "')");

                Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True;
                Dg.RootTable.Columns[1].EditType = Janus.Windows.GridEX.EditType.TextBox;
                Dg.RootTable.Columns[1].FilterEditType = Janus.Windows.GridEX.FilterEditType.Condition;
                Dg.RootTable.Columns[2].EditType = Janus.Windows.GridEX.EditType.TextBox;
                Dg.RootTable.Columns[2].FilterEditType = Janus.Windows.GridEX.FilterEditType.Condition;
                Dg.RootTable.Columns[3].EditType = Janus.Windows.GridEX.EditType.TextBox;
                Dg.RootTable.Columns[3].FilterEditType = Janus.Windows.GridEX.FilterEditType.Condition;
                DgShow();
                TDate.Enabled = false;
            }
            else if ((e.KeyCode == Keys.Enter || e.KeyCode == Keys.Down) && TDate.Text.Trim().Trim() == "")
            {
                TDate.Focus();

            }
        }

        /// <summary>
        /// When the hidden form is shown again, the cursor goes to the date box if it is editable,
        /// which is the case in entry mode.
        /// </summary>
        private void Frm_AR_Avaledore_VisibleChanged(object sender, EventArgs e)
        {
            if (TDate.Enabled)
                TDate.Focus();
        }

        private void Dg_Validating(object sender, CancelEventArgs e)
        {

        }

        /// <summary>
        /// Starting an edit of NameAvarez sets the Avarez id cell to "0". The id-and-name match in
        /// Dg_CurrentCellChanged then no longer uses the old id, and the typed name is searched
        /// again.
        /// </summary>
        private void Dg_EditingCell(object sender, Janus.Windows.GridEX.EditingCellEventArgs e)
        {
            if(Dg.CurrentColumn == Dg.RootTable.Columns[3])
            Dg.SetValue(10, "0");


        }
    }

}
