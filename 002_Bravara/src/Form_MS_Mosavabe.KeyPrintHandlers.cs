/*
 * Handles the form's key, mouse and click events for grids Dg2–Dg5, the time boxes and the print
 * buttons. Pressing Enter in a grid moves the cursor one cell to the right. At the row's last
 * column it drops to column 1 of the next row, and on the last row it inserts a database row keyed
 * to Id.Text, reloads through dgshow and lands on the new row. Dg2 and Dg3 also open
 * Form_MS_Ashgas, on a new row or on F1, and copy the chosen person into the current row. The
 * print handlers collect a name from Dg2, up to four lines from Dg1 and the time fields, and pass
 * them to Classfrm.SFormRep.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using Janus.Data;
using Janus.Windows.GridEX;
using FarsiMessageBox;
using Fensaro;
using Miritor;

namespace Bravara
{
    public partial class Form_MS_Mosavabe : Form
    {

        /// <summary>
        /// Enter and F1 are handled in separate try blocks, so an exception while handling Enter,
        /// such as a missing current row, is swallowed without reaching the user.
        /// </summary>
        private void Dg2_KeyDown(object sender, KeyEventArgs e)
        {
            // One picker variable serves both the Enter branch and the F1 branch, and each branch
            // creates a fresh instance before showing it.
            Form_MS_Ashgas Frm_MS_Ashgas = default;

            try
            {
                if (e.KeyCode == Keys.Enter)
                {
                    // The edit handler runs before any navigation or insert, so the value just
                    // typed is processed while the row it belongs to is still current, ahead of
                    // dgshow rebuilding the grid.
                    Dg2_CellEdited(null, null);
                    // The non-short-circuit & evaluates both sides. A null CurrentRow or
                    // CurrentColumn therefore throws into the catch instead of acting. Example:
                    // RowCount 3, row index 2, column 6 takes this branch, while row 1 at column 6
                    // takes the next one.
                    if (Dg2.CurrentRow.RowIndex == Dg2.RowCount - 1 & Dg2.CurrentColumn.Index == 6)
                    {
                        // The new row's Id is whatever ClsFunction.MaxId returns for rows with the
                        // same IdJ, and ErsalDavatName starts as '0'. The IdJ value goes through
                        // ClsFunction.Val, while the filter text has its quotes doubled.
                        ClsFunction.FunQry(false, " insert into  H_Table_JalaseMadoein( IdJ, Id, code_dy,ErsalDavatName)values('" + ClsFunction.Val(Id.Text) + "','" + ClsFunction.MaxId(" H_Table_JalaseMadoein", "", " and IdJ='" + Id.Text.Trim().Replace("'", "''") + "' ") + "','" + ClsFunction.code_dy + "','0')  ");
                        // The reload must finish before the selection moves. Row RowCount - 1 is
                        // the new row only when dgshow lists it last.
                        dgshow();
                        Dg2.Row = Dg2.RowCount - 1;
                        Dg2.CurrentColumn = Dg2.RootTable.Columns[1];
                        // The picker is modal, so the fill below runs only after it closes.
                        // BtnEsho is set before ShowDialog so that the dialog opens with it in
                        // effect.
                        Frm_MS_Ashgas = new Form_MS_Ashgas();
                        Frm_MS_Ashgas.BtnEsho = true;

                        Frm_MS_Ashgas.ShowDialog();
                        // An empty TName means nothing was chosen, and the row is left blank.
                        // Otherwise cell 1 gets TCodeMeli, cell 2 TName, cell 3 TFamili and cell 4
                        // TTelhon.
                        if (Frm_MS_Ashgas.TName != "")
                        {
                            { var withBlock = Dg2.CurrentRow; withBlock.Cells[2].Value = Frm_MS_Ashgas.TName; withBlock.Cells[3].Value = Frm_MS_Ashgas.TFamili; withBlock.Cells[1].Value = Frm_MS_Ashgas.TCodeMeli; withBlock.Cells[4].Value = Frm_MS_Ashgas.TTelhon; }
                            // Calling the edit handler again passes the values set by code through
                            // the same path as typed ones.
                            Dg2_CellEdited(null, null);
                        }
                    }

                    else if (Dg2.CurrentRow.RowIndex != Dg2.RowCount - 1 & Dg2.CurrentColumn.Index == 6)
                    {
                        // On a row that is not the last, the last column wraps to column 1 of the
                        // next row without touching the database.
                        Dg2.Row = Dg2.Row + 1;
                        Dg2.CurrentColumn = Dg2.RootTable.Columns[1];
                    }

                    else
                        Dg2.CurrentColumn = Dg2.RootTable.Columns[Dg2.CurrentColumn.Index + 1];

                }
            }
            catch
            {
            }

            try
            {
                if (e.KeyCode == Keys.F1)
                {
                    // If cell 0 of the current row is null, ToString throws and the catch skips
                    // the picker entirely.
                    string Ncode = Dg2.CurrentRow.Cells[0].Value.ToString();
                    Frm_MS_Ashgas = new Form_MS_Ashgas();
                    Frm_MS_Ashgas.BtnEsho = true;
                    Frm_MS_Ashgas.ShowDialog();
                    if (Frm_MS_Ashgas.TName != "")
                    {
                        { var withBlock = Dg2.CurrentRow; withBlock.Cells[2].Value = Frm_MS_Ashgas.TName; withBlock.Cells[3].Value = Frm_MS_Ashgas.TFamili; withBlock.Cells[1].Value = Frm_MS_Ashgas.TCodeMeli; withBlock.Cells[4].Value = Frm_MS_Ashgas.TTelhon; }
                        Dg2_CellEdited(null, null);
                    }
                }
            }
            catch
            {
            }

        }


        /// <summary>
        /// Follows the Dg2 pattern with two differences: the wrap column is 10, and the picker
        /// fills only cells 1–3, with no phone number.
        /// </summary>
        private void Dg3_KeyDown(object sender, KeyEventArgs e)
        {
            Form_MS_Ashgas Frm_MS_Ashgas = default;
            try
            {
                if (e.KeyCode == Keys.Enter)
                {
                    Dg3_CellEdited(null, null);
                    if (Dg3.CurrentRow.RowIndex == Dg3.RowCount - 1 & Dg3.CurrentColumn.Index == 10)
                    {
                        // A new row also starts with geybat and Movajah set to '0'.
                        ClsFunction.FunQry(false, " insert into    H_Table_JalaseShekatkonandegan( IdJ, Id, code_dy,geybat,Movajah)values('" + ClsFunction.Val(Id.Text) + "','" + ClsFunction.MaxId("   H_Table_JalaseShekatkonandegan", "", " and IdJ='" + Id.Text.Trim().Replace("'", "''") + "' ") + "','" + ClsFunction.code_dy + "','0','0')  ");
                        dgshow();
                        Dg3.Row = Dg3.RowCount - 1;
                        Dg3.CurrentColumn = Dg3.RootTable.Columns[1];
                        Frm_MS_Ashgas = new Form_MS_Ashgas();
                        Frm_MS_Ashgas.BtnEsho = true;
                        Frm_MS_Ashgas.ShowDialog();
                        if (Frm_MS_Ashgas.TName != "")
                        {
                            { var withBlock = Dg3.CurrentRow; withBlock.Cells[2].Value = Frm_MS_Ashgas.TName; withBlock.Cells[3].Value = Frm_MS_Ashgas.TFamili; withBlock.Cells[1].Value = Frm_MS_Ashgas.TCodeMeli; }
                            Dg3_CellEdited(null, null);
                        }
                    }

                    else if (Dg3.CurrentRow.RowIndex != Dg3.RowCount - 1 & Dg3.CurrentColumn.Index == 10)
                    {
                        Dg3.Row = Dg3.Row + 1;
                        Dg3.CurrentColumn = Dg3.RootTable.Columns[1];
                    }

                    else
                        Dg3.CurrentColumn = Dg3.RootTable.Columns[Dg3.CurrentColumn.Index + 1];


                }
            }
            catch
            {
            }

            try
            {
                // F1 fills the current row from the picker whichever column has focus, and it
                // overwrites cells 1–3 if a name was chosen.
                if (e.KeyCode == Keys.F1)
                {
                    string Ncode = Dg3.CurrentRow.Cells[0].Value.ToString();
                    Frm_MS_Ashgas = new Form_MS_Ashgas();
                    Frm_MS_Ashgas.BtnEsho = true;

                    Frm_MS_Ashgas.ShowDialog();
                    if (Frm_MS_Ashgas.TName != "")
                    {
                        { var withBlock = Dg3.CurrentRow; withBlock.Cells[2].Value = Frm_MS_Ashgas.TName; withBlock.Cells[3].Value = Frm_MS_Ashgas.TFamili; withBlock.Cells[1].Value = Frm_MS_Ashgas.TCodeMeli; }
                        Dg3_CellEdited(null, null);
                    }
                }
            }
            catch
            {
            }

        }


        /// <summary>
        /// Uses the same Enter walk with column 3 as the wrap point and no picker, so a new row
        /// stays empty until typed in.
        /// </summary>
        private void Dg4_KeyDown(object sender, KeyEventArgs e)
        {
            try
            {
                if (e.KeyCode == Keys.Enter)
                {
                    Dg4_CellEdited(null, null);
                    if (Dg4.CurrentRow.RowIndex == Dg4.RowCount - 1 & Dg4.CurrentColumn.Index == 3)
                    {
                        // Only IdJ, Id and code_dy are written, so the grid's other columns start
                        // as the database leaves them.
                        ClsFunction.FunQry(false, " insert into  H_Table_JalaseMBahs( IdJ, Id, code_dy)values('" + ClsFunction.Val(Id.Text) + "','" + ClsFunction.MaxId(" H_Table_JalaseMBahs", "", " and IdJ='" + Id.Text.Trim().Replace("'", "''") + "' ") + "','" + ClsFunction.code_dy + "')  ");
                        dgshow();
                        Dg4.Row = Dg4.RowCount - 1;
                        Dg4.CurrentColumn = Dg4.RootTable.Columns[1];
                    }

                    else if (Dg4.CurrentRow.RowIndex != Dg4.RowCount - 1 & Dg4.CurrentColumn.Index == 3)
                    {
                        Dg4.Row = Dg4.Row + 1;
                        Dg4.CurrentColumn = Dg4.RootTable.Columns[1];
                    }

                    else
                        Dg4.CurrentColumn = Dg4.RootTable.Columns[Dg4.CurrentColumn.Index + 1];

                }
            }
            catch
            {
            }

        }


        /// <summary>
        /// The wrap column is 1, the same column the cursor returns to. On any row but the last,
        /// Enter in column 1 therefore just moves down a row, and from column 0 it steps to column
        /// 1.
        /// </summary>
        private void Dg5_KeyDown(object sender, KeyEventArgs e)
        {
            try
            {
                if (e.KeyCode == Keys.Enter)
                {
                    Dg5_CellEdited(null, null);
                    if (Dg5.CurrentRow.RowIndex == Dg5.RowCount - 1 & Dg5.CurrentColumn.Index == 1)
                    {
                        ClsFunction.FunQry(false, " insert into  H_Table_JalaseMMosavabe( IdJ, Id, code_dy)values('" + ClsFunction.Val(Id.Text) + "','" + ClsFunction.MaxId(" H_Table_JalaseMMosavabe", "", " and IdJ='" + Id.Text.Trim().Replace("'", "''") + "' ") + "','" + ClsFunction.code_dy + "')  ");
                        dgshow();
                        Dg5.Row = Dg5.RowCount - 1;
                        Dg5.CurrentColumn = Dg5.RootTable.Columns[1];
                    }

                    else if (Dg5.CurrentRow.RowIndex != Dg5.RowCount - 1 & Dg5.CurrentColumn.Index == 1)
                    {
                        Dg5.Row = Dg5.Row + 1;
                        Dg5.CurrentColumn = Dg5.RootTable.Columns[1];
                    }

                    else
                        Dg5.CurrentColumn = Dg5.RootTable.Columns[Dg5.CurrentColumn.Index + 1];

                }
            }
            catch
            {
            }
        }


        /// <summary>
        /// F1 runs the same steps as ButtonX5_Click. TDeh is read from ClsFunction.Name_dy only
        /// after Lode and Reset have both run.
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

        private void ButtonX5_Click(object sender, EventArgs e)
        {
            // NoeMali and NoeBarname are set before Lode is called, so the load sees the new
            // values.
            calriro.set_narmafzar.NoeMali = 3;
            calriro.set_data.NoeBarname = "Dehyari";
            calriro.set_data.Lode();
            Reset();
            TDeh.Text = ClsFunction.Name_dy;
        }


        private void PrintToolStripButton_Click(object sender, EventArgs e)
        {
            try
            {
                // The recipient is cells 2 and 3 of Dg2's current row joined by a space. A missing
                // row or a null cell throws to the catch.
                string nameFamili = Dg2.CurrentRow.Cells[2].Value.ToString().Trim() + " " + Dg2.CurrentRow.Cells[3].Value.ToString().Trim();
                string R1 = "";
                string R2 = "";
                string R3 = "";
                string R4 = "";

                // Only the first four Dg1 rows are used, each numbered by its prefix. With two
                // rows, R1 and R2 are filled and R3 and R4 stay empty strings, and a fifth row is
                // ignored.
                if (Dg1.RowCount > 0)
                    R1 = "-1 " + Dg1.GetRow(0).Cells[1].Value.ToString().Trim();

                if (Dg1.RowCount > 1)
                    R2 = "-2 " + Dg1.GetRow(1).Cells[1].Value.ToString().Trim();

                if (Dg1.RowCount > 2)
                    R3 = "-3 " + Dg1.GetRow(2).Cells[1].Value.ToString().Trim();

                if (Dg1.RowCount > 3)
                    R4 = "-4 " + Dg1.GetRow(3).Cells[1].Value.ToString().Trim();




                // The start time goes through ClsFunction.Val, so it prints as the numeric values
                // joined by a colon rather than as the typed text.
                Classfrm.SFormRep.PrintDavatName(nameFamili, OnvanJs.Text.Trim(), DateJs.Text, ClsFunction.Val(SaatS1.Text).ToString() + ":" + ClsFunction.Val(SaatS2.Text).ToString(), R1, R2, R3, R4, Mahal.Text.Trim());

            }
            catch
            {
                // Every failure in the block, whatever its cause, shows this same message.
                MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب کنید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        private void Id_TextChanged_1(object sender, EventArgs e)
        {
           
        }

        private void SaatS2_KeyPress(object sender, KeyPressEventArgs e)
        {
            // The key is rejected when the text with the key placed at the caret is above 60. The
            // exception is exactly two characters selected, since those are being replaced. "6"
            // then "1" gives 61 and is refused; 60 itself is accepted.
            if (ClsFunction.Val(SaatS2.Text.Remove(SaatS2.SelectionStart, SaatS2.SelectionLength).Insert(SaatS2.SelectionStart, e.KeyChar.ToString()).Trim()) > 60 & SaatS2.SelectedText.Length != 2)
                e.Handled = true;
        }

        private void SaatS1_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Follows the minutes rule with a limit of 24. "2" then "5" makes 25 and is refused,
            // while 24 is accepted.
            if (ClsFunction.Val(SaatS1.Text.Remove(SaatS1.SelectionStart, SaatS1.SelectionLength).Insert(SaatS1.SelectionStart, e.KeyChar.ToString()).Trim()) > 24 & SaatS1.SelectedText.Length != 2)
                e.Handled = true;
        }

        private void SaatP2_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Caps SaatP2 at 60, the same limit as SaatS2.
            if (ClsFunction.Val(SaatP2.Text.Remove(SaatP2.SelectionStart, SaatP2.SelectionLength).Insert(SaatP2.SelectionStart, e.KeyChar.ToString()).Trim()) > 60 & SaatP2.SelectedText.Length != 2)
                e.Handled = true;
        }

        private void SaatP1_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Caps SaatP1 at 24, the same limit as SaatS1.
            if (ClsFunction.Val(SaatP1.Text.Remove(SaatP1.SelectionStart, SaatP1.SelectionLength).Insert(SaatP1.SelectionStart, e.KeyChar.ToString()).Trim()) > 24 & SaatP1.SelectedText.Length != 2)
                e.Handled = true;
        }

        private void buttonX3_Click(object sender, EventArgs e)
        {
            // Nothing is copied unless the user confirms with Yes.
            System.Windows.Forms.DialogResult res = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید بارگذاری انجام شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);

            if (res == System.Windows.Forms.DialogResult.Yes)
            {
                // Copies every H_Table_JalaseMadoein row with this IdJ and code_dy, shifting each
                // Id by MaxId's result. If MaxId yields 5, source Ids 1 and 2 become 6 and 7. No
                // target columns are listed, so the select order must match the table. Columns
                // without a source start empty, and geybat and Movajah start as '0'.
                ClsFunction.FunQry(false, " insert into H_Table_JalaseShekatkonandegan select IdJ, " + ClsFunction.MaxId("H_Table_JalaseShekatkonandegan", "", " and IdJ='" + Id.Text.Trim().Replace("'", "''") + "' ") + "+ Id as Id , code_dy, CodeMeli, Name, Famili,  '' as DateDavat, '' as Semat, '' as Vorod, '' as Khoroj, '0' as geybat, '0' as Movajah, '' as Dalilegeybat  from H_Table_JalaseMadoein where IdJ='" + ClsFunction.Val(Id.Text.Trim()).ToString() + "' and code_dy='" + ClsFunction.code_dy + "' ");
                dgshow();
            }
            else
            {
                // Declining only moves focus to DateJs.
                DateJs.Focus();
            }
        }

        private void Dg2_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                // Cell 6 gets today's date only when it is empty, column 5 has focus and cell 5
                // reads false. A date already there is never overwritten.
                if (Dg2.CurrentRow.Cells[6].Value.ToString().Trim() == "" & Dg2.CurrentColumn.Index == 5 & !Convert.ToBoolean(Dg2.CurrentRow.Cells[5].Value))
                    Dg2.CurrentRow.Cells[6].Value = Fensaro.set_data.date_roze;
            }
            catch
            {
            }
        }

        private void Dg2_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                // The Space-key version of the mouse rule, so toggling column 5 from the keyboard
                // fills the date the same way.
                if (e.KeyCode == Keys.Space & Dg2.CurrentRow.Cells[6].Value.ToString().Trim() == "" & Dg2.CurrentColumn.Index == 5 & !Convert.ToBoolean(Dg2.CurrentRow.Cells[5].Value))
                    Dg2.CurrentRow.Cells[6].Value = Fensaro.set_data.date_roze;
            }
            catch
            {
            }
        }

        private void toolStripButton2_Click_1(object sender, EventArgs e)
        {
            try
            {
                // Unlike the invitation print, the times go as typed text, and any failure is
                // ignored silently with no message.
                Classfrm.SFormRep.PrintSoratjalase(Id.Text.Trim(), SaatS1.Text.Trim() + ":" + SaatS2.Text.Trim(), SaatP1.Text.Trim() + ":" + SaatP2.Text.Trim());
            }
            catch
            {
            }
        }

        private void فرمA5ToolStripMenuItem_Click(object sender, EventArgs e)
        {
            try
            {
                // NoeChap is set before the row is read, so it keeps its new value even if the
                // print below throws.
                NoeChap = "5";

                string nameFamili = Dg2.CurrentRow.Cells[2].Value.ToString().Trim() + " " + Dg2.CurrentRow.Cells[3].Value.ToString().Trim();
                string R1 = "";
                string R2 = "";
                string R3 = "";
                string R4 = "";

                if (Dg1.RowCount > 0)
                    R1 = "-1 " + Dg1.GetRow(0).Cells[1].Value.ToString().Trim();

                if (Dg1.RowCount > 1)
                    R2 = "-2 " + Dg1.GetRow(1).Cells[1].Value.ToString().Trim();

                if (Dg1.RowCount > 2)
                    R3 = "-3 " + Dg1.GetRow(2).Cells[1].Value.ToString().Trim();

                if (Dg1.RowCount > 3)
                    R4 = "-4 " + Dg1.GetRow(3).Cells[1].Value.ToString().Trim();




                // Builds the same arguments as the toolbar print button and calls the same print
                // method.
                Classfrm.SFormRep.PrintDavatName(nameFamili, OnvanJs.Text.Trim(), DateJs.Text, ClsFunction.Val(SaatS1.Text).ToString() + ":" + ClsFunction.Val(SaatS2.Text).ToString(), R1, R2, R3, R4, Mahal.Text.Trim());

            }
            catch
            {
                MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب کنید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        private void فرمA4ToolStripMenuItem_Click(object sender, EventArgs e)
        {
            try
            {
                // Builds the same data as the A5 item but sets NoeChap to "4" and calls
                // PrintDavatName4.
                NoeChap = "4";

                string nameFamili = Dg2.CurrentRow.Cells[2].Value.ToString().Trim() + " " + Dg2.CurrentRow.Cells[3].Value.ToString().Trim();
                string R1 = "";
                string R2 = "";
                string R3 = "";
                string R4 = "";

                if (Dg1.RowCount > 0)
                    R1 = "-1 " + Dg1.GetRow(0).Cells[1].Value.ToString().Trim();

                if (Dg1.RowCount > 1)
                    R2 = "-2 " + Dg1.GetRow(1).Cells[1].Value.ToString().Trim();

                if (Dg1.RowCount > 2)
                    R3 = "-3 " + Dg1.GetRow(2).Cells[1].Value.ToString().Trim();

                if (Dg1.RowCount > 3)
                    R4 = "-4 " + Dg1.GetRow(3).Cells[1].Value.ToString().Trim();



                Classfrm.SFormRep.PrintDavatName4(nameFamili, OnvanJs.Text.Trim(), DateJs.Text, ClsFunction.Val(SaatS1.Text).ToString() + ":" + ClsFunction.Val(SaatS2.Text).ToString(), R1, R2, R3, R4, Mahal.Text.Trim());

            }
            catch
            {
                MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب کنید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            // Child components are disposed only on an explicit dispose, not from a finalizer, and
            // the base class is called in either case.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

    }
}
