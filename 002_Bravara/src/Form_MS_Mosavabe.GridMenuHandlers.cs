/*
 * Event handlers for a form that keeps one H_Table_Jalase record and five child tables, with each
 * child row tied to that record by IdJ and code_dy. Dg1 to Dg5 map in order to
 * H_Table_JalaseDastorKar, H_Table_JalaseMadoein, H_Table_JalaseShekatkonandegan,
 * H_Table_JalaseMBahs and H_Table_JalaseMMosavabe. Each grid has a menu handler that opens a gap
 * in the Id sequence at the selected row and inserts there, and another that deletes the selected
 * row after a confirmation. Every change is written to the database at once through
 * ClsFunction.FunQry, using SQL built from Id.Text, ClsFunction.code_dy and the current grid row,
 * and the menu handlers then call dgshow to reload the grids. IdShow fills the header fields from
 * the record that matches Id.Text, and Id_KeyUp calls it after every key release.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Janus.Windows.GridEX;

namespace Bravara
{
    public partial class Form_MS_Mosavabe : Form
    {
        /// <summary>
        /// Saves the edited text of the current Dg5 row into H_Table_JalaseMMosavabe. If no header
        /// record exists yet, one is created first, so a child row is never written under an IdJ
        /// with no H_Table_Jalase row. Any exception is discarded without a message, and in that
        /// case SetEdite is not reached.
        /// </summary>
        private void Dg5_CellEdited(object sender, ColumnActionEventArgs e)
        {
            try
            {
                // An empty cell is turned into an empty string so the ToString calls below cannot
                // throw and an empty text is stored.
                if (Dg5.CurrentRow.Cells[1].Value == null) Dg5.CurrentRow.Cells[1].Value = "";

                DataTable dt = new DataTable();
                // Looks up the header record by Id.Text and code_dy to decide whether it has to be
                // inserted before the child row.
                dt = ClsFunction.FunQry(false, "select * from H_Table_Jalase where Id='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dt.Rows.Count < 1)
                {
                    string idx = ClsFunction.MaxId("H_Table_Jalase", Id.Text.Trim(), "");
                    ClsFunction.FunQry(false, " insert into H_Table_Jalase( Id, code_dy, DateJs, SaatS1, SaatS2, SaatP1, SaatP2, OnvanJs, Mahal, Sharh)" +
                                 "values('" + idx + "','" + ClsFunction.code_dy + "','" + DateJs.Text.Replace("'", "''") + "','" + ClsFunction.Val(SaatS1.Text) + "','" + ClsFunction.Val(SaatS2.Text) + "','" + ClsFunction.Val(SaatP1.Text) + "','" + ClsFunction.Val(SaatP2.Text) + "',N'" + ClsFunction.toPersianSQL(OnvanJs.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Mahal.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Sharh.Text.Trim()) + "')  ");
                    Id.Text = idx;
                }
                // The child row is matched on the grid row's own Id together with IdJ and code_dy.
                // That triple decides between the insert and update branches.
                dt = ClsFunction.FunQry(false, "select Id from H_Table_JalaseMMosavabe where Id='" + ClsFunction.Val(Dg5.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dt.Rows.Count < 1)
                {
                    // A new child row gets its Id from MaxId scoped to the current IdJ rather than
                    // from the grid cell. The grid's Id and the stored Id can therefore differ
                    // until the grids are reloaded.
                    ClsFunction.FunQry(false, " insert into H_Table_JalaseMMosavabe( IdJ, Id, code_dy, MMosavabe)values('" + ClsFunction.Val(Id.Text) + "','" + ClsFunction.MaxId("H_Table_JalaseMMosavabe", "", " and IdJ='" + Id.Text.Trim().Replace("'", "''") + "' ") + "','" + ClsFunction.code_dy + "',N'" + Dg5.CurrentRow.Cells[1].Value.ToString().Replace("'", "''") + "')  ");
                }
                else
                {
                    // An existing row only has its MMosavabe text replaced. Its Id and IdJ stay
                    // the same.
                    ClsFunction.FunQry(false, " update H_Table_JalaseMMosavabe set MMosavabe = N'" + Dg5.CurrentRow.Cells[1].Value.ToString().Replace("'", "''") + "' where  Id='" + ClsFunction.Val(Dg5.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                }
                // Runs only after all the queries above have succeeded.
                SetEdite();
            }
            catch { }
        }

        /// <summary>
        /// Inserts an empty Dg1 row (H_Table_JalaseDastorKar) at the position of the selected row
        /// and pushes that row and all later rows down by one.
        /// </summary>
        private void ایجادسطرToolStripMenuItem_Click(object sender, EventArgs e)
        {
            try
            {
                // Blocks editing when the save button is disabled and Id.Text is not blank. The
                // non-short-circuit & evaluates both sides, but the result is the same as &&. With
                // a blank Id the edit always goes ahead.
                if (!SaveToolStripButton.Enabled & Id.Text.Trim() != "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + Id.Text.Trim() + " ثبت شده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                // Opens a gap first. For example, if the selected row has Id 3 and the rows are 1
                // to 5, rows 3, 4 and 5 become 4, 5 and 6. The insert below can then take Id 3
                // without a duplicate. The order matters, because inserting first would give the
                // new row Id 4 as well.
                ClsFunction.FunQry(false, "update H_Table_JalaseDastorKar set Id = Id+1 where  Id>='" + ClsFunction.Val(Dg1.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                // Only IdJ, Id and code_dy are set. The row's other columns are left to whatever
                // the table supplies.
                ClsFunction.FunQry(false, " insert into H_Table_JalaseDastorKar( IdJ, Id, code_dy)values('" + ClsFunction.Val(Id.Text) + "','" + ClsFunction.Val(Dg1.CurrentRow.Cells["Id"].Value.ToString()) + "','" + ClsFunction.code_dy + "')  ");
                // Reloads the grids so that the shifted Ids and the new row are shown.
                dgshow();
            }
            catch
            {
                // Any exception, such as one raised while reading the current row's Id cell, ends
                // here and shows an error message. A query that fails after the update has run
                // leaves the shifted Ids in place.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب کنید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// Deletes the selected Dg1 row from H_Table_JalaseDastorKar after the same edit guard and
        /// a Yes/No confirmation.
        /// </summary>
        private void حذفسطرToolStripMenuItem_Click(object sender, EventArgs e)
        {
            try
            {
                if (!SaveToolStripButton.Enabled & Id.Text.Trim() != "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + Id.Text.Trim() + " ثبت شده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                // Only an explicit Yes continues. Any other result returns without touching the
                // table.
                System.Windows.Forms.DialogResult drDialogResult1 = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید ردیف انتخابی حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (drDialogResult1 != System.Windows.Forms.DialogResult.Yes)
                {
                    return;
                }
                // The remaining rows are not renumbered, so deleting Id 3 from rows 1 to 5 leaves
                // 1, 2, 4 and 5. A later insert at row 4 shifts 4 and 5 and reuses 4.
                ClsFunction.FunQry(false, "delete from H_Table_JalaseDastorKar  where  Id='" + ClsFunction.Val(Dg1.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                dgshow();
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب کنید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// Same shift-then-insert sequence as the Dg1 insert handler, applied to Dg2 and
        /// H_Table_JalaseMadoein.
        /// </summary>
        private void toolStripMenuItem1_Click(object sender, EventArgs e)
        {
            try
            {
                if (!SaveToolStripButton.Enabled & Id.Text.Trim() != "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + Id.Text.Trim() + " ثبت شده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                // Shifts every Dg2 row whose Id is at or above the selected one, but only within
                // the current IdJ and code_dy.
                ClsFunction.FunQry(false, "update H_Table_JalaseMadoein set Id = Id+1 where  Id>='" + ClsFunction.Val(Dg2.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                ClsFunction.FunQry(false, " insert into H_Table_JalaseMadoein( IdJ, Id, code_dy)values('" + ClsFunction.Val(Id.Text) + "','" + ClsFunction.Val(Dg2.CurrentRow.Cells["Id"].Value.ToString()) + "','" + ClsFunction.code_dy + "')  ");
                dgshow();
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب کنید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// Confirmed delete of the selected Dg2 row from H_Table_JalaseMadoein, under the same
        /// guard and the same error message.
        /// </summary>
        private void toolStripMenuItem2_Click(object sender, EventArgs e)
        {
            try
            {
                if (!SaveToolStripButton.Enabled & Id.Text.Trim() != "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + Id.Text.Trim() + " ثبت شده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                System.Windows.Forms.DialogResult drDialogResult1 = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید ردیف انتخابی حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (drDialogResult1 != System.Windows.Forms.DialogResult.Yes)
                {
                    return;
                }
                ClsFunction.FunQry(false, "delete from H_Table_JalaseMadoein  where  Id='" + ClsFunction.Val(Dg2.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                dgshow();
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب کنید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// Shift-then-insert for Dg3 and H_Table_JalaseShekatkonandegan. The update must run before
        /// the insert so the new row's Id is free.
        /// </summary>
        private void toolStripMenuItem3_Click(object sender, EventArgs e)
        {
            try
            {
                if (!SaveToolStripButton.Enabled & Id.Text.Trim() != "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + Id.Text.Trim() + " ثبت شده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                ClsFunction.FunQry(false, "update H_Table_JalaseShekatkonandegan set Id = Id+1 where  Id>='" + ClsFunction.Val(Dg3.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                ClsFunction.FunQry(false, " insert into H_Table_JalaseShekatkonandegan( IdJ, Id, code_dy)values('" + ClsFunction.Val(Id.Text) + "','" + ClsFunction.Val(Dg3.CurrentRow.Cells["Id"].Value.ToString()) + "','" + ClsFunction.code_dy + "')  ");
                dgshow();
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب کنید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// Confirmed delete of the selected Dg3 row from H_Table_JalaseShekatkonandegan. The Ids
        /// are not compacted afterwards.
        /// </summary>
        private void toolStripMenuItem4_Click(object sender, EventArgs e)
        {
            try
            {
                if (!SaveToolStripButton.Enabled & Id.Text.Trim() != "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + Id.Text.Trim() + " ثبت شده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                System.Windows.Forms.DialogResult drDialogResult1 = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید ردیف انتخابی حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (drDialogResult1 != System.Windows.Forms.DialogResult.Yes)
                {
                    return;
                }
                ClsFunction.FunQry(false, "delete from H_Table_JalaseShekatkonandegan  where  Id='" + ClsFunction.Val(Dg3.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                dgshow();
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب کنید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// Shift-then-insert for Dg4 and H_Table_JalaseMBahs, keyed by the selected row's Id, IdJ
        /// and code_dy.
        /// </summary>
        private void toolStripMenuItem5_Click(object sender, EventArgs e)
        {
            try
            {
                if (!SaveToolStripButton.Enabled & Id.Text.Trim() != "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + Id.Text.Trim() + " ثبت شده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                ClsFunction.FunQry(false, "update H_Table_JalaseMBahs set Id = Id+1 where  Id>='" + ClsFunction.Val(Dg4.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                ClsFunction.FunQry(false, " insert into H_Table_JalaseMBahs( IdJ, Id, code_dy)values('" + ClsFunction.Val(Id.Text) + "','" + ClsFunction.Val(Dg4.CurrentRow.Cells["Id"].Value.ToString()) + "','" + ClsFunction.code_dy + "')  ");
                dgshow();
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب کنید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// Confirmed delete of the selected Dg4 row from H_Table_JalaseMBahs, then a reload through
        /// dgshow.
        /// </summary>
        private void toolStripMenuItem6_Click(object sender, EventArgs e)
        {
            try
            {
                if (!SaveToolStripButton.Enabled & Id.Text.Trim() != "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + Id.Text.Trim() + " ثبت شده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                System.Windows.Forms.DialogResult drDialogResult1 = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید ردیف انتخابی حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (drDialogResult1 != System.Windows.Forms.DialogResult.Yes)
                {
                    return;
                }
                ClsFunction.FunQry(false, "delete from H_Table_JalaseMBahs  where  Id='" + ClsFunction.Val(Dg4.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                dgshow();
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب کنید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// Shift-then-insert for Dg5 and H_Table_JalaseMMosavabe. The new row has no MMosavabe text
        /// until Dg5_CellEdited saves one.
        /// </summary>
        private void toolStripMenuItem7_Click(object sender, EventArgs e)
        {
            try
            {
                if (!SaveToolStripButton.Enabled & Id.Text.Trim() != "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + Id.Text.Trim() + " ثبت شده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                ClsFunction.FunQry(false, "update H_Table_JalaseMMosavabe set Id = Id+1 where  Id>='" + ClsFunction.Val(Dg5.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                ClsFunction.FunQry(false, " insert into H_Table_JalaseMMosavabe( IdJ, Id, code_dy)values('" + ClsFunction.Val(Id.Text) + "','" + ClsFunction.Val(Dg5.CurrentRow.Cells["Id"].Value.ToString()) + "','" + ClsFunction.code_dy + "')  ");
                dgshow();
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب کنید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// Confirmed delete of the selected Dg5 row from H_Table_JalaseMMosavabe. Like the other
        /// deletes, it leaves a gap in the Ids.
        /// </summary>
        private void toolStripMenuItem8_Click(object sender, EventArgs e)
        {
            try
            {
                if (!SaveToolStripButton.Enabled & Id.Text.Trim() != "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + Id.Text.Trim() + " ثبت شده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                System.Windows.Forms.DialogResult drDialogResult1 = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید ردیف انتخابی حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (drDialogResult1 != System.Windows.Forms.DialogResult.Yes)
                {
                    return;
                }
                ClsFunction.FunQry(false, "delete from H_Table_JalaseMMosavabe  where  Id='" + ClsFunction.Val(Dg5.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                dgshow();
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب کنید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// Handles Enter in Dg1 by saving the cell and then moving the cursor. Any other key does
        /// nothing, and any exception in this handler is ignored.
        /// </summary>
        private void Dg1_KeyDown(object sender, KeyEventArgs e)
        {
            try
            {
                if (e.KeyCode == Keys.Enter)
                {
                    // Calls the Dg1 edit handler directly, with null sender and arguments, so that
                    // it runs before any row is added or the cursor moves.
                    Dg1_CellEdited(null, null);
                    // Three cases. On the last row at column 1, a new row is appended. On an
                    // earlier row at column 1, the cursor moves down one row. In any other column
                    // it moves one column right. An exception from moving past the last column is
                    // swallowed by the catch.
                    if (Dg1.CurrentRow.RowIndex == Dg1.RowCount - 1 && Dg1.CurrentColumn.Index == 1)
                    {
                        // The appended row gets its Id from MaxId scoped to the current IdJ, so it
                        // lands after the existing rows rather than in the shifted sequence the
                        // menu insert uses.
                        ClsFunction.FunQry(false, " insert into H_Table_JalaseDastorKar( IdJ, Id, code_dy)values('" + ClsFunction.Val(Id.Text) + "','" + ClsFunction.MaxId("H_Table_JalaseDastorKar", "", " and IdJ='" + Id.Text.Trim().Replace("'", "''") + "' ") + "','" + ClsFunction.code_dy + "')  ");
                        dgshow();
                        // After the reload, the cursor is placed on the new last row at column 1
                        // so typing can continue there.
                        Dg1.Row = Dg1.RowCount - 1;
                        Dg1.CurrentColumn = Dg1.RootTable.Columns[1];
                    }
                    else if (Dg1.CurrentRow.RowIndex != Dg1.RowCount - 1 && Dg1.CurrentColumn.Index == 1)
                    {
                        // Moves down while staying in column 1, so pressing Enter repeatedly walks
                        // the first editable column.
                        Dg1.Row = Dg1.Row + 1;
                        Dg1.CurrentColumn = Dg1.RootTable.Columns[1];
                    }
                    else
                        Dg1.CurrentColumn = Dg1.RootTable.Columns[Dg1.CurrentColumn.Index+1];
                }
            }
            catch { }
        }

        /// <summary>
        /// Fills the header fields from the H_Table_Jalase record whose Id and code_dy match, or
        /// clears them when none exists. Then it reloads the grids in both cases.
        /// </summary>
        public void IdShow()
        {
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "select * from H_Table_Jalase where Id='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (dt.Rows.Count > 0)
            {
                Id.Enabled = true;
                // Every field is read from the last returned row, so if several records match, the
                // last one in result order wins.
                DateJs.Text = dt.Rows[dt.Rows.Count - 1]["DateJs"].ToString();
                // Each one-character hour or minute value is given a leading zero, so "7" shows as
                // "07" and "12" is left unchanged. An empty value has length 0 and is copied as it
                // is.
                if (dt.Rows[dt.Rows.Count - 1]["SaatS1"].ToString().Length == 1)
                {
                    SaatS1.Text = "0" + dt.Rows[dt.Rows.Count - 1]["SaatS1"].ToString();
                }
                else SaatS1.Text = dt.Rows[dt.Rows.Count - 1]["SaatS1"].ToString();
                if (dt.Rows[dt.Rows.Count - 1]["SaatS2"].ToString().Length == 1)
                {
                    SaatS2.Text = "0" + dt.Rows[dt.Rows.Count - 1]["SaatS2"].ToString();
                }
                else SaatS2.Text = dt.Rows[dt.Rows.Count - 1]["SaatS2"].ToString();
                if (dt.Rows[dt.Rows.Count - 1]["SaatP1"].ToString().Length == 1)
                {
                    SaatP1.Text = "0" + dt.Rows[dt.Rows.Count - 1]["SaatP1"].ToString();
                }
                else SaatP1.Text = dt.Rows[dt.Rows.Count - 1]["SaatP1"].ToString();
                if (dt.Rows[dt.Rows.Count - 1]["SaatP2"].ToString().Length == 1)
                {
                    SaatP2.Text = "0" + dt.Rows[dt.Rows.Count - 1]["SaatP2"].ToString();
                }
                else SaatP2.Text = dt.Rows[dt.Rows.Count - 1]["SaatP2"].ToString();
                OnvanJs.Text = dt.Rows[dt.Rows.Count - 1]["OnvanJs"].ToString();
                Mahal.Text = dt.Rows[dt.Rows.Count - 1]["Mahal"].ToString();
                Sharh.Text = dt.Rows[dt.Rows.Count - 1]["Sharh"].ToString();
                TozihatM.Text = dt.Rows[dt.Rows.Count - 1]["TozihatM"].ToString();
            }
            // The not-found branch resets the form for a new record. Id.Enabled is set to true in
            // both branches.
            if (dt.Rows.Count < 1)
            {
                Id.Enabled = true;
                // A new record starts with Fensaro.set_data.date_roze as its date, while every
                // other header field is emptied.
                DateJs.Text = Fensaro.set_data.date_roze;
                SaatS1.Text = "";
                TozihatM.Text = "";
                SaatS2.Text = "";
                SaatP1.Text = "";
                SaatP2.Text = "";
                OnvanJs.Text = "";
                Mahal.Text = "";
                Sharh.Text = "";
                // Each grid filter is cleared inside its own try, so a failure on one grid does
                // not stop the others from being cleared.
                try { Dg1.RootTable.FilterCondition = null; }
                catch { }
                try { Dg2.RootTable.FilterCondition = null; }
                catch { }
                try { Dg3.RootTable.FilterCondition = null; }
                catch { }
                try { Dg4.RootTable.FilterCondition = null; }
                catch { }
                try { Dg5.RootTable.FilterCondition = null; }
                catch { }
            }
            // Runs whether or not a record was found, so the grids always follow the current
            // Id.Text.
            dgshow();
        }

        /// <summary>
        /// Runs IdShow after every key release in Id, so typing "12" queries "1" first and then
        /// "12", and the form follows each intermediate value.
        /// </summary>
        private void Id_KeyUp(object sender, KeyEventArgs e)
        {
            IdShow();
        }
    }
}
