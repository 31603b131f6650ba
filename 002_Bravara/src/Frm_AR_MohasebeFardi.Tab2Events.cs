/*
 * Runs the second tab's charge calculation and keeps its fields consistent as the user types. The
 * calculate button checks the required fields, fills the charge and instalment cells of the six
 * dataGridView2 rows through mohasebe2Avarez and mohasebe2Pish, totals each row into column 7 and
 * all rows into TSumAvarez. It then adds TAvarezFazayeSabz, TAvarezKarshenasi and TAvarezAtash to
 * give TMabAvarez2, and subtracts TMT2 to give the balance TMabkol2. When code_dy starts with
 * "04", those three boxes are cleared and the grid sum alone is the total. The KeyUp handlers redo
 * the same total and balance when a single box is edited. A change of rule or date clears the
 * results unless ChSaken2 is checked, and TMasahatK has a keypress filter for the area.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using calriro;
using fensaro;
using Miritor;
using DevComponents.DotNetBar.Controls;
using Janus.Windows.GridEX;

namespace Bravara
{
    /// <summary>
    /// نمایشگر فرم محاسبه عوارض فردی
    /// </summary>
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Every step sits in one try block, so any exception is shown as a message box and the
        /// grid keeps whatever cells were already written. That covers a null cell Value, which
        /// throws on ToString, a grid with fewer than six rows, or a code_dy shorter than two
        /// characters.
        /// </summary>
        private void BtnMohasebe2_Click_1(object sender, EventArgs e)
        {
            try
            {
                // For "04" codes only the name, charge and date are required. Other codes also
                // need TMasahatK and TArzeMabar, because the fire-charge lookup below filters on
                // TMasahatK.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    if (string.IsNullOrEmpty(TNameShakhash2.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate2.Text.Trim()))
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }
                else if (string.IsNullOrEmpty(TNameShakhash2.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate2.Text.Trim()) | string.IsNullOrEmpty(TMasahatK.Text.Trim()) | string.IsNullOrEmpty(TArzeMabar.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                // The date is checked only after the required-field test, and a date refused by
                // ClsFunction.IsDate returns before any grid cell changes.
                if (!ClsFunction.IsDate(TDate2.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                // Row 0: the base amount in column 2 goes through mohasebe2Avarez with index 1,
                // the date and TArzeMabar. The result is written to column 8 formatted "N0": group
                // separators and no decimals, so 1234567.6 shows as 1,234,568 under a
                // comma-grouping culture.
                DataGridViewCell avarezCell0 = dataGridView2.Rows[0].Cells[8];
                double amount = ClsFunction.Val(dataGridView2.Rows[0].Cells[2].Value.ToString());
                amount = mohasebe2Avarez(amount.ToString(), 1, TDate2.Text, TArzeMabar.Text);
                avarezCell0.Value = amount.ToString("N0");
                // A row's instalment columns 9 to 12 are recalculated only when the next row's
                // column 2 is above zero. Columns 3 to 6 each feed mohasebe2Pish with indices 1 to
                // 4. Otherwise columns 9 to 12 keep their earlier values, and those values still
                // enter the row total.
                if (ClsFunction.Val(dataGridView2.Rows[1].Cells[2].Value.ToString()) > 0)
                {
                    DataGridViewCell pish1Cell0 = dataGridView2.Rows[0].Cells[9];
                    amount = ClsFunction.Val(dataGridView2.Rows[0].Cells[3].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 1, TDate2.Text, TArzeMabar.Text);
                    pish1Cell0.Value = amount.ToString("N0");
                    DataGridViewCell pish2Cell0 = dataGridView2.Rows[0].Cells[10];
                    amount = ClsFunction.Val(dataGridView2.Rows[0].Cells[4].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 2, TDate2.Text, TArzeMabar.Text);
                    pish2Cell0.Value = amount.ToString("N0");
                    DataGridViewCell pish3Cell0 = dataGridView2.Rows[0].Cells[11];
                    amount = ClsFunction.Val(dataGridView2.Rows[0].Cells[5].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 3, TDate2.Text, TArzeMabar.Text);
                    pish3Cell0.Value = amount.ToString("N0");
                    DataGridViewCell pish4Cell0 = dataGridView2.Rows[0].Cells[12];
                    amount = ClsFunction.Val(dataGridView2.Rows[0].Cells[6].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 4, TDate2.Text, TArzeMabar.Text);
                    pish4Cell0.Value = amount.ToString("N0");
                }
                // Column 7 is the plain sum of columns 8 to 12 and is stored as a number, not "N0"
                // text. Example: 1000 in column 8 and 100 in each instalment column gives 1400.
                dataGridView2.Rows[0].Cells[7].Value = (ClsFunction.Val(dataGridView2.Rows[0].Cells[8].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[0].Cells[9].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[0].Cells[10].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[0].Cells[11].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[0].Cells[12].Value.ToString()));
                // Row 1 follows the same steps with index 2 for mohasebe2Avarez, and its
                // instalments depend on row 2's column 2.
                DataGridViewCell avarezCell1 = dataGridView2.Rows[1].Cells[8];
                amount = ClsFunction.Val(dataGridView2.Rows[1].Cells[2].Value.ToString());
                amount = mohasebe2Avarez(amount.ToString(), 2, TDate2.Text, TArzeMabar.Text);
                avarezCell1.Value = amount.ToString("N0");
                if (ClsFunction.Val(dataGridView2.Rows[2].Cells[2].Value.ToString()) > 0)
                {
                    DataGridViewCell pish1Cell1 = dataGridView2.Rows[1].Cells[9];
                    amount = ClsFunction.Val(dataGridView2.Rows[1].Cells[3].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 1, TDate2.Text, TArzeMabar.Text);
                    pish1Cell1.Value = amount.ToString("N0");
                    DataGridViewCell pish2Cell1 = dataGridView2.Rows[1].Cells[10];
                    amount = ClsFunction.Val(dataGridView2.Rows[1].Cells[4].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 2, TDate2.Text, TArzeMabar.Text);
                    pish2Cell1.Value = amount.ToString("N0");
                    DataGridViewCell pish3Cell1 = dataGridView2.Rows[1].Cells[11];
                    amount = ClsFunction.Val(dataGridView2.Rows[1].Cells[5].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 3, TDate2.Text, TArzeMabar.Text);
                    pish3Cell1.Value = amount.ToString("N0");
                    DataGridViewCell pish4Cell1 = dataGridView2.Rows[1].Cells[12];
                    amount = ClsFunction.Val(dataGridView2.Rows[1].Cells[6].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 4, TDate2.Text, TArzeMabar.Text);
                    pish4Cell1.Value = amount.ToString("N0");
                }
                dataGridView2.Rows[1].Cells[7].Value = (ClsFunction.Val(dataGridView2.Rows[1].Cells[8].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[1].Cells[9].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[1].Cells[10].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[1].Cells[11].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[1].Cells[12].Value.ToString()));
                // Row 2 repeats the pattern. From here on, every remaining row passes 3 as the
                // second argument of mohasebe2Avarez.
                DataGridViewCell avarezCell2 = dataGridView2.Rows[2].Cells[8];
                amount = ClsFunction.Val(dataGridView2.Rows[2].Cells[2].Value.ToString());
                amount = mohasebe2Avarez(amount.ToString(), 3, TDate2.Text, TArzeMabar.Text);
                avarezCell2.Value = amount.ToString("N0");
                if (ClsFunction.Val(dataGridView2.Rows[3].Cells[2].Value.ToString()) > 0)
                {
                    DataGridViewCell pish1Cell2 = dataGridView2.Rows[2].Cells[9];
                    amount = ClsFunction.Val(dataGridView2.Rows[2].Cells[3].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 1, TDate2.Text, TArzeMabar.Text);
                    pish1Cell2.Value = amount.ToString("N0");
                    DataGridViewCell pish2Cell2 = dataGridView2.Rows[2].Cells[10];
                    amount = ClsFunction.Val(dataGridView2.Rows[2].Cells[4].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 2, TDate2.Text, TArzeMabar.Text);
                    pish2Cell2.Value = amount.ToString("N0");
                    DataGridViewCell pish3Cell2 = dataGridView2.Rows[2].Cells[11];
                    amount = ClsFunction.Val(dataGridView2.Rows[2].Cells[5].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 3, TDate2.Text, TArzeMabar.Text);
                    pish3Cell2.Value = amount.ToString("N0");
                    DataGridViewCell pish4Cell2 = dataGridView2.Rows[2].Cells[12];
                    amount = ClsFunction.Val(dataGridView2.Rows[2].Cells[6].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 4, TDate2.Text, TArzeMabar.Text);
                    pish4Cell2.Value = amount.ToString("N0");
                }
                dataGridView2.Rows[2].Cells[7].Value = (ClsFunction.Val(dataGridView2.Rows[2].Cells[8].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[2].Cells[9].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[2].Cells[10].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[2].Cells[11].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[2].Cells[12].Value.ToString()));
                DataGridViewCell avarezCell3 = dataGridView2.Rows[3].Cells[8];
                amount = ClsFunction.Val(dataGridView2.Rows[3].Cells[2].Value.ToString());
                amount = mohasebe2Avarez(amount.ToString(), 3, TDate2.Text, TArzeMabar.Text);
                avarezCell3.Value = amount.ToString("N0");
                if (ClsFunction.Val(dataGridView2.Rows[4].Cells[2].Value.ToString()) > 0)
                {
                    DataGridViewCell pish1Cell3 = dataGridView2.Rows[3].Cells[9];
                    amount = ClsFunction.Val(dataGridView2.Rows[3].Cells[3].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 1, TDate2.Text, TArzeMabar.Text);
                    pish1Cell3.Value = amount.ToString("N0");
                    DataGridViewCell pish2Cell3 = dataGridView2.Rows[3].Cells[10];
                    amount = ClsFunction.Val(dataGridView2.Rows[3].Cells[4].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 2, TDate2.Text, TArzeMabar.Text);
                    pish2Cell3.Value = amount.ToString("N0");
                    DataGridViewCell pish3Cell3 = dataGridView2.Rows[3].Cells[11];
                    amount = ClsFunction.Val(dataGridView2.Rows[3].Cells[5].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 3, TDate2.Text, TArzeMabar.Text);
                    pish3Cell3.Value = amount.ToString("N0");
                    DataGridViewCell pish4Cell3 = dataGridView2.Rows[3].Cells[12];
                    amount = ClsFunction.Val(dataGridView2.Rows[3].Cells[6].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 4, TDate2.Text, TArzeMabar.Text);
                    pish4Cell3.Value = amount.ToString("N0");
                }
                dataGridView2.Rows[3].Cells[7].Value = (ClsFunction.Val(dataGridView2.Rows[3].Cells[8].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[3].Cells[9].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[3].Cells[10].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[3].Cells[11].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[3].Cells[12].Value.ToString()));
                DataGridViewCell avarezCell4 = dataGridView2.Rows[4].Cells[8];
                amount = ClsFunction.Val(dataGridView2.Rows[4].Cells[2].Value.ToString());
                amount = mohasebe2Avarez(amount.ToString(), 3, TDate2.Text, TArzeMabar.Text);
                avarezCell4.Value = amount.ToString("N0");
                if (ClsFunction.Val(dataGridView2.Rows[5].Cells[2].Value.ToString()) > 0)
                {
                    DataGridViewCell pish1Cell4 = dataGridView2.Rows[4].Cells[9];
                    amount = ClsFunction.Val(dataGridView2.Rows[4].Cells[3].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 1, TDate2.Text, TArzeMabar.Text);
                    pish1Cell4.Value = amount.ToString("N0");
                    DataGridViewCell pish2Cell4 = dataGridView2.Rows[4].Cells[10];
                    amount = ClsFunction.Val(dataGridView2.Rows[4].Cells[4].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 2, TDate2.Text, TArzeMabar.Text);
                    pish2Cell4.Value = amount.ToString("N0");
                    DataGridViewCell pish3Cell4 = dataGridView2.Rows[4].Cells[11];
                    amount = ClsFunction.Val(dataGridView2.Rows[4].Cells[5].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 3, TDate2.Text, TArzeMabar.Text);
                    pish3Cell4.Value = amount.ToString("N0");
                    DataGridViewCell pish4Cell4 = dataGridView2.Rows[4].Cells[12];
                    amount = ClsFunction.Val(dataGridView2.Rows[4].Cells[6].Value.ToString());
                    amount = mohasebe2Pish(amount.ToString(), 4, TDate2.Text, TArzeMabar.Text);
                    pish4Cell4.Value = amount.ToString("N0");
                }
                dataGridView2.Rows[4].Cells[7].Value = (ClsFunction.Val(dataGridView2.Rows[4].Cells[8].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[4].Cells[9].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[4].Cells[10].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[4].Cells[11].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[4].Cells[12].Value.ToString()));
                // Row 5 is the last row, so it has no next row to check. Only its charge cell is
                // recalculated, and its columns 9 to 12 are summed as they already stand.
                DataGridViewCell avarezCell5 = dataGridView2.Rows[5].Cells[8];
                amount = ClsFunction.Val(dataGridView2.Rows[5].Cells[2].Value.ToString());
                amount = mohasebe2Avarez(amount.ToString(), 3, TDate2.Text, TArzeMabar.Text);
                avarezCell5.Value = amount.ToString("N0");
                dataGridView2.Rows[5].Cells[7].Value = (ClsFunction.Val(dataGridView2.Rows[5].Cells[8].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[5].Cells[9].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[5].Cells[10].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[5].Cells[11].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[5].Cells[12].Value.ToString()));
                // TSumAvarez is the sum of the six column-7 totals. It must be set before the
                // total lines below, which read it back from the text box.
                TSumAvarez.Text = (ClsFunction.Val(dataGridView2.Rows[0].Cells[7].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[1].Cells[7].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[2].Cells[7].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[3].Cells[7].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[4].Cells[7].Value.ToString()) + ClsFunction.Val(dataGridView2.Rows[5].Cells[7].Value.ToString())).ToString();
                // For "04" codes the three side-charge boxes are emptied. TMabAvarez2 then equals
                // TSumAvarez alone.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    TAvarezFazayeSabz.Text = "";
                    TAvarezKarshenasi.Text = "";
                    TAvarezAtash.Text = "";
                }
                else
                {
                    // mohasebe2AvarezFs and mohasebe2Kar take only the date. The fire charge
                    // instead comes from a table lookup.
                    TAvarezFazayeSabz.Text = mohasebe2AvarezFs(TDate2.Text).ToString();
                    TAvarezKarshenasi.Text = mohasebe2Kar(TDate2.Text).ToString();
                    DataTable table = new DataTable();
                    string condition = "";
                    // Apostrophes in the date are doubled so the value stays inside its quoted SQL
                    // literal.
                    string date = TDate2.Text.Replace("'", "''");
                    // Matches rows whose TDateAsA to TDateTaA range contains the date and whose
                    // TMasahatTaA upper bound is at least the area in TMasahatK.
                    condition =
                    "  and  TDateAsA<='" + date + "'  and  TDateTaA>='" + date + "' and TMasahatTaA>='" + ClsFunction.Val(TMasahatK.Text) + "'   ";
                    // The first two items of Co1_2 select CoKA '0'. Any later item selects CoKA
                    // '1'.
                    if (Co1_2.SelectedIndex < 2) condition += " and CoKA='0' "; else condition += "  and CoKA='1'  ";
                    // IdZ is fixed at '3'. Sorting ascending by TMasahatTaA puts the smallest
                    // bracket that still covers the area first. Example: bounds 100, 500 and 1000
                    // with area 320 leave 500 and 1000, and the 500 row's TMabAt is used.
                    table = ClsFunction.FunQry(false, "select TMabAt  from    Table_ER_ZarayebListAtash  where    code_dy='" + ClsFunction.code_dy + "' and IdZ='3'   " + condition + "  ORDER BY TMasahatTaA   ");
                    // With no matching bracket the fire charge is "0" rather than blank, so the
                    // total below still adds up.
                    if (table.Rows.Count > 0)
                    {
                        TAvarezAtash.Text = ClsFunction.Val(table.Rows[0][0].ToString()).ToString();
                    }
                    else TAvarezAtash.Text = "0";
                }
                // The total is TSumAvarez alone for "04" codes and TSumAvarez plus the three side
                // charges otherwise. Example: 10000 + 500 + 300 + 200 = 11000.
                if (ClsFunction.code_dy.Substring(0, 2) == "04") TMabAvarez2.Text = ClsFunction.Val(TSumAvarez.Text.Trim()).ToString();
                else TMabAvarez2.Text = (ClsFunction.Val(TSumAvarez.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz.Text.Trim()) + ClsFunction.Val(TAvarezAtash.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi.Text.Trim())).ToString();
                // The balance is the total minus TMT2. Example: 11000 − 4000 = 7000. It goes
                // negative when TMT2 exceeds the total.
                TMabkol2.Text = (ClsFunction.Val(TMabAvarez2.Text.Trim()) - ClsFunction.Val(TMT2.Text)).ToString();
            }
            catch (Exception ex)
            {
                // The exception text is shown in the same right-aligned message box as the
                // validation errors, and nothing is rolled back.
                FarsiMessageBox.MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }
        /// <summary>
        /// Enter moves focus to ChSaken2 when it is visible, otherwise straight to the calculate
        /// button.
        /// </summary>
        private void CoZavabet_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                if (ChSaken2.Visible == false) BtnMohasebe2.Focus();
                else ChSaken2.Focus();
            }
        }
        /// <summary>
        /// Enter is marked handled. A checked ChSaken2 sends focus to TMabAvarez2, whose KeyUp
        /// recalculates only the balance. An unchecked box sends it to the calculate button.
        /// </summary>
        private void ChSaken2_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken2.Checked & e.KeyCode == Keys.Return) TMabAvarez2.Focus();
            if ((ChSaken2.Checked == false) & e.KeyCode == Keys.Return) BtnMohasebe2.Focus();
        }
        /// <summary>
        /// Enter is consumed here and focus moves to BindingNavigator1.
        /// </summary>
        private void TSharh2_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                BindingNavigator1.Select();
            }
        }
        /// <summary>
        /// The three side-charge KeyUp handlers share one body. Enter and the Up and Down arrows
        /// are skipped, so moving between fields does not recalculate. An empty TSumAvarez is
        /// written back as "0" in the visible box before the total and balance are rebuilt.
        /// </summary>
        private void TAvarezFazayeSabz_KeyUp(object sender, KeyEventArgs e)
        {
            if ((e.KeyCode != Keys.Return) & (e.KeyCode != Keys.Down) & (e.KeyCode != Keys.Up))
            {
                if (TSumAvarez.Text.Trim() == "") TSumAvarez.Text = "0";
                TMabAvarez2.Text = (ClsFunction.Val(TSumAvarez.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz.Text.Trim()) + ClsFunction.Val(TAvarezAtash.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi.Text.Trim())).ToString();
                TMabkol2.Text = (ClsFunction.Val(TMabAvarez2.Text.Trim()) - ClsFunction.Val(TMT2.Text)).ToString();
            }
        }
        /// <summary>
        /// Same recalculation as TAvarezFazayeSabz_KeyUp, run when TAvarezAtash is edited.
        /// </summary>
        private void TAvarezAtash_KeyUp(object sender, KeyEventArgs e)
        {
            if ((e.KeyCode != Keys.Return) & (e.KeyCode != Keys.Down) & (e.KeyCode != Keys.Up))
            {
                if (TSumAvarez.Text.Trim() == "") TSumAvarez.Text = "0";
                TMabAvarez2.Text = (ClsFunction.Val(TSumAvarez.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz.Text.Trim()) + ClsFunction.Val(TAvarezAtash.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi.Text.Trim())).ToString();
                TMabkol2.Text = (ClsFunction.Val(TMabAvarez2.Text.Trim()) - ClsFunction.Val(TMT2.Text)).ToString();
            }
        }
        /// <summary>
        /// Same recalculation again, run when TAvarezKarshenasi is edited.
        /// </summary>
        private void TAvarezKarshenasi_KeyUp(object sender, KeyEventArgs e)
        {
            if ((e.KeyCode != Keys.Return) & (e.KeyCode != Keys.Down) & (e.KeyCode != Keys.Up))
            {
                if (TSumAvarez.Text.Trim() == "") TSumAvarez.Text = "0";
                TMabAvarez2.Text = (ClsFunction.Val(TSumAvarez.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz.Text.Trim()) + ClsFunction.Val(TAvarezAtash.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi.Text.Trim())).ToString();
                TMabkol2.Text = (ClsFunction.Val(TMabAvarez2.Text.Trim()) - ClsFunction.Val(TMT2.Text)).ToString();
            }
        }
        /// <summary>
        /// Editing the total directly recalculates only the balance. A typed total stands until the
        /// calculate button or a side-charge edit overwrites it.
        /// </summary>
        private void TMabAvarez2_KeyUp(object sender, KeyEventArgs e)
        {
            if ((e.KeyCode != Keys.Return) & (e.KeyCode != Keys.Down) & (e.KeyCode != Keys.Up))
            {
                TMabkol2.Text = (ClsFunction.Val(TMabAvarez2.Text.Trim()) - ClsFunction.Val(TMT2.Text)).ToString();
            }
        }
        /// <summary>
        /// Changing the rule clears all results and payment fields unless ChSaken2 is checked.
        /// </summary>
        private void CoZavabet_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (ChSaken2.Checked == false)
            {
                TSumAvarez.Clear();
                TAvarezFazayeSabz.Clear();
                TAvarezAtash.Clear();
                TAvarezKarshenasi.Clear();
                TMabAvarez2.Clear();
                TDT2.Clear();
                TMT2.Clear();
                TMabkol2.Clear();
            }
        }
        /// <summary>
        /// Runs on every key release in the date box, including arrow and Enter keys, so any key
        /// there clears the results unless ChSaken2 is checked.
        /// </summary>
        private void TDate2_KeyUp(object sender, KeyEventArgs e)
        {
            if (ChSaken2.Checked == false)
            {
                TSumAvarez.Clear();
                TAvarezFazayeSabz.Clear();
                TAvarezAtash.Clear();
                TAvarezKarshenasi.Clear();
                TMabAvarez2.Clear();
                TDT2.Clear();
                TMT2.Clear();
                TMabkol2.Clear();
            }
        }
        /// <summary>
        /// Filters area input to at most 10 characters, a value no higher than 1,000,000, one
        /// decimal point and two decimal places. Backspace gets through the length, zero and
        /// decimal checks.
        /// </summary>
        private void TMasahatK_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Once ten or more characters are present, every key but Backspace is refused and the
            // remaining checks are skipped.
            if (TMasahatK.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }
            // Refuses a key that would leave the text parsing to zero. Example: typing "0" into an
            // empty box gives "0", which is refused.
            if (ClsFunction.Val(TMasahatK.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }
            // When the whole text is selected, a typed digit replaces it directly and the caret
            // moves to the end. The checks below then run against this new text.
            if (TMasahatK.SelectedText.Length == TMasahatK.Text.Length & char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TMasahatK.Text = e.KeyChar.ToString();
                TMasahatK.SelectionStart = TMasahatK.Text.Length;
            }
            // Builds the text as it would be after the key replaces the current selection, and
            // refuses it above 1,000,000. Example: "999999" with the caret at the end and "9"
            // typed gives 9999999, which is refused.
            if (ClsFunction.Val(TMasahatK.Text.Remove(TMasahatK.SelectionStart, TMasahatK.SelectionLength).Insert(TMasahatK.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000.0) e.Handled = true;
            // A second decimal point is refused.
            if (TMasahatK.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".") e.Handled = true;
            // decimals holds the digits after the point. Example: for "12.34", dotIndex is 2 and
            // decimals is "34".
            int dotIndex = TMasahatK.Text.Trim().IndexOf(".");
            string decimals = "";
            try
            {
                // The empty catch leaves decimals as "" if Substring throws, so the two-decimal
                // check below does not apply.
                if (dotIndex > -1) decimals = TMasahatK.Text.Trim().Substring(dotIndex + 1, TMasahatK.Text.Trim().Length - dotIndex - 1);
            }
            catch
            {
            }
            // This checks the existing text, not the caret position. With two decimals already
            // present, a digit typed before the point is refused too.
            if (e.KeyChar.ToString() != "\b" & decimals.Length > 1) e.Handled = true;
        }
    }
}
