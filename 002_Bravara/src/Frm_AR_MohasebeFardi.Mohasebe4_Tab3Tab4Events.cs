/*
 * Validates the inputs, fills six rows of dataGridView3 through mohasebe2Avarez and mohasebe2Pish,
 * totals them into TSumAvarez3, looks up a fire charge in Table_ER_ZarayebListAtash, and derives
 * TMabTajdid, TMabAvarez4 and TMabkol4 from those totals. The first two characters of
 * ClsFunction.code_dy choose between two sets of rules, both for the required fields and for the
 * final amounts. Three TextChanged handlers keep textboxX_Fensaro80 equal to the sum of three
 * charge boxes. KeyUp handlers recompute the amounts whenever a coefficient, a discount percent or
 * TMabTajdid is typed. KeyPress handlers cap the two coefficient boxes and block the TMT boxes
 * while their base amount is zero.
 */
using System;
using System.Data;
using System.Windows.Forms;
using FarsiMessageBox;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Runs the calculation in a fixed order: validate, fill the grid row by row, total it, set
        /// the extra charges, then derive the final amounts. Each step reads text written by an
        /// earlier one, so reordering the blocks changes the results. An exception stops the run at
        /// that point and is shown as a message. Causes include a null cell Value on ToString, a
        /// code_dy shorter than two characters and a failed query. Cells and boxes written before
        /// the failure keep their new values, and those after it stay as they were.
        /// </summary>
        private void BtnMohasebe4_Click(object sender, EventArgs e)
        {
            try
            {
                // When code_dy starts with "04", only the name, TAvarez and date are required. Any
                // other prefix also requires TMasahatK3 and TArzeMabar3. Because of Trim,
                // whitespace-only input counts as empty.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                 {
                    if (string.IsNullOrEmpty(TNameShakhash4.Text.Trim()) || 
                        string.IsNullOrEmpty(TAvarez.Text.Trim()) || 
                        string.IsNullOrEmpty(TDate4.Text.Trim()) )
                    {
                        // Returns before any grid cell or box is touched, so the previous results
                        // stay on screen.
                        MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }
                else
                    {
                    if (string.IsNullOrEmpty(TNameShakhash4.Text.Trim()) || 
                        string.IsNullOrEmpty(TAvarez.Text.Trim()) || 
                        string.IsNullOrEmpty(TDate4.Text.Trim()) ||
                        string.IsNullOrEmpty(TMasahatK3.Text.Trim()) ||
                        string.IsNullOrEmpty(TArzeMabar3.Text.Trim()) )
                    {
                        MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }

                // The date is checked only after the required fields, and this same TDate4 text
                // goes to every helper below.
                if (!ClsFunction.IsDate(TDate4.Text))
                {
                    MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }

                //avarez
                var dataGridViewCell4 = dataGridView3.Rows[0].Cells[8];
                // Each row follows one pattern: column 2 goes through mohasebe2Avarez into column
                // 8, shown with N0 grouping and no decimals. The integer passed second is 1 for
                // row 0, 2 for row 1 and 3 for rows 2 through 5.
                var num4 = ClsFunction.Val(dataGridView3.Rows[0].Cells[2].Value.ToString());
                num4 = mohasebe2Avarez(num4.ToString(), 1, TDate4.Text, TArzeMabar3.Text);
                dataGridViewCell4.Value = num4.ToString("N0");


                // Columns 3 to 6 of a row go through mohasebe2Pish, with parts 1 to 4, into
                // columns 9 to 12. This happens only when column 2 of the next row is above zero.
                // Otherwise those four cells keep whatever they held before, and the row total
                // still adds them.
                if (ClsFunction.Val(dataGridView3.Rows[1].Cells[2].Value.ToString()) > 0)
                    {
                    var dataGridViewCell5 = dataGridView3.Rows[0].Cells[9];
                    var num5 = ClsFunction.Val(dataGridView3.Rows[0].Cells[3].Value.ToString());
                    // TArzeMabar3 is passed even for "04" codes, where it was not required to be
                    // filled.
                    num5 = mohasebe2Pish(num5.ToString(), 1, TDate4.Text, TArzeMabar3.Text);
                    dataGridViewCell5.Value = num5.ToString("N0");

                    var dataGridViewCell6 = dataGridView3.Rows[0].Cells[10];
                    var num6 = ClsFunction.Val(dataGridView3.Rows[0].Cells[4].Value.ToString());
                    num6 = mohasebe2Pish(num6.ToString(), 2, TDate4.Text, TArzeMabar3.Text);
                    dataGridViewCell6.Value = num6.ToString("N0");

                    var dataGridViewCell7 = dataGridView3.Rows[0].Cells[11];
                    var num7 = ClsFunction.Val(dataGridView3.Rows[0].Cells[5].Value.ToString());
                    num7 = mohasebe2Pish(num7.ToString(), 3, TDate4.Text, TArzeMabar3.Text);
                    dataGridViewCell7.Value = num7.ToString("N0");

                    var dataGridViewCell8 = dataGridView3.Rows[0].Cells[12];
                    var num8 = ClsFunction.Val(dataGridView3.Rows[0].Cells[6].Value.ToString());
                    num8 = mohasebe2Pish(num8.ToString(), 4, TDate4.Text, TArzeMabar3.Text);
                    dataGridViewCell8.Value = num8.ToString("N0");
                }

                // Column 7 is the row total of columns 8 to 12, parsed back from their cell text.
                // For example, cells reading 1000, 200, 0, 0 and 0 give 1200. It is stored as the
                // value Val returns, not as N0 text, and must run after the cells above are
                // written.
                dataGridView3.Rows[0].Cells[7].Value = ClsFunction.Val(dataGridView3.Rows[0].Cells[8].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[0].Cells[9].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[0].Cells[10].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[0].Cells[11].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[0].Cells[12].Value.ToString());

                //avarez
                var dataGridViewCell9 = dataGridView3.Rows[1].Cells[8];
                var num9 = ClsFunction.Val(dataGridView3.Rows[1].Cells[2].Value.ToString());
                // Row 1 repeats the row 0 steps with 2 as the second argument.
                num9 = mohasebe2Avarez(num9.ToString(), 2, TDate4.Text, TArzeMabar3.Text);
                dataGridViewCell9.Value = num9.ToString("N0");

                // The gate again looks one row ahead: row 2 column 2 decides whether columns 9 to
                // 12 of row 1 are recalculated.
                if (ClsFunction.Val(dataGridView3.Rows[2].Cells[2].Value.ToString()) > 0)
                    {
                        var dataGridViewCell5 = dataGridView3.Rows[1].Cells[9];
                        var num5 = ClsFunction.Val(dataGridView3.Rows[1].Cells[3].Value.ToString());
                        num5 = mohasebe2Pish(num5.ToString(), 1, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell5.Value = num5.ToString("N0");

                        var dataGridViewCell6 = dataGridView3.Rows[1].Cells[10];
                        var num6 = ClsFunction.Val(dataGridView3.Rows[1].Cells[4].Value.ToString());
                        num6 = mohasebe2Pish(num6.ToString(), 2, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell6.Value = num6.ToString("N0");

                        var dataGridViewCell7 = dataGridView3.Rows[1].Cells[11];
                        var num7 = ClsFunction.Val(dataGridView3.Rows[1].Cells[5].Value.ToString());
                        num7 = mohasebe2Pish(num7.ToString(), 3, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell7.Value = num7.ToString("N0");

                        var dataGridViewCell8 = dataGridView3.Rows[1].Cells[12];
                        var num8 = ClsFunction.Val(dataGridView3.Rows[1].Cells[6].Value.ToString());
                        num8 = mohasebe2Pish(num8.ToString(), 4, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell8.Value = num8.ToString("N0");
                }

                dataGridView3.Rows[1].Cells[7].Value = ClsFunction.Val(dataGridView3.Rows[1].Cells[8].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[1].Cells[9].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[1].Cells[10].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[1].Cells[11].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[1].Cells[12].Value.ToString());

                //avarez
                var dataGridViewCell10 = dataGridView3.Rows[2].Cells[8];
                var num10 = ClsFunction.Val(dataGridView3.Rows[2].Cells[2].Value.ToString());
                num10 = mohasebe2Avarez(num10.ToString(), 3, TDate4.Text, TArzeMabar3.Text);
                dataGridViewCell10.Value = num10.ToString("N0");

                if (ClsFunction.Val(dataGridView3.Rows[3].Cells[2].Value.ToString()) > 0)
                    {
                        var dataGridViewCell5 = dataGridView3.Rows[2].Cells[9];
                        var num5 = ClsFunction.Val(dataGridView3.Rows[2].Cells[3].Value.ToString());
                        num5 = mohasebe2Pish(num5.ToString(), 1, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell5.Value = num5.ToString("N0");

                        var dataGridViewCell6 = dataGridView3.Rows[2].Cells[10];
                        var num6 = ClsFunction.Val(dataGridView3.Rows[2].Cells[4].Value.ToString());
                        num6 = mohasebe2Pish(num6.ToString(), 2, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell6.Value = num6.ToString("N0");

                        var dataGridViewCell7 = dataGridView3.Rows[2].Cells[11];
                        var num7 = ClsFunction.Val(dataGridView3.Rows[2].Cells[5].Value.ToString());
                        num7 = mohasebe2Pish(num7.ToString(), 3, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell7.Value = num7.ToString("N0");

                        var dataGridViewCell8 = dataGridView3.Rows[2].Cells[12];
                        var num8 = ClsFunction.Val(dataGridView3.Rows[2].Cells[6].Value.ToString());
                        num8 = mohasebe2Pish(num8.ToString(), 4, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell8.Value = num8.ToString("N0");
                }

                dataGridView3.Rows[2].Cells[7].Value = ClsFunction.Val(dataGridView3.Rows[2].Cells[8].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[2].Cells[9].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[2].Cells[10].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[2].Cells[11].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[2].Cells[12].Value.ToString());

                //avarez
                var dataGridViewCell11 = dataGridView3.Rows[3].Cells[8];
                var num11 = ClsFunction.Val(dataGridView3.Rows[3].Cells[2].Value.ToString());
                // Rows 3, 4 and 5 pass the same 3 as row 2.
                num11 = mohasebe2Avarez(num11.ToString(), 3, TDate4.Text, TArzeMabar3.Text);
                dataGridViewCell11.Value = num11.ToString("N0");

                // Row 4 column 2 gates the part columns of row 3, and row 5 column 2 gates those
                // of row 4.
                if (ClsFunction.Val(dataGridView3.Rows[4].Cells[2].Value.ToString()) > 0)
                    {
                        var dataGridViewCell5 = dataGridView3.Rows[3].Cells[9];
                        var num5 = ClsFunction.Val(dataGridView3.Rows[3].Cells[3].Value.ToString());
                        num5 = mohasebe2Pish(num5.ToString(), 1, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell5.Value = num5.ToString("N0");

                        var dataGridViewCell6 = dataGridView3.Rows[3].Cells[10];
                        var num6 = ClsFunction.Val(dataGridView3.Rows[3].Cells[4].Value.ToString());
                        num6 = mohasebe2Pish(num6.ToString(), 2, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell6.Value = num6.ToString("N0");

                        var dataGridViewCell7 = dataGridView3.Rows[3].Cells[11];
                        var num7 = ClsFunction.Val(dataGridView3.Rows[3].Cells[5].Value.ToString());
                        num7 = mohasebe2Pish(num7.ToString(), 3, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell7.Value = num7.ToString("N0");

                        var dataGridViewCell8 = dataGridView3.Rows[3].Cells[12];
                        var num8 = ClsFunction.Val(dataGridView3.Rows[3].Cells[6].Value.ToString());
                        num8 = mohasebe2Pish(num8.ToString(), 4, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell8.Value = num8.ToString("N0");
                }

                dataGridView3.Rows[3].Cells[7].Value = ClsFunction.Val(dataGridView3.Rows[3].Cells[8].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[3].Cells[9].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[3].Cells[10].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[3].Cells[11].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[3].Cells[12].Value.ToString());

                //avarez
                var dataGridViewCell12 = dataGridView3.Rows[4].Cells[8];
                var num12 = ClsFunction.Val(dataGridView3.Rows[4].Cells[2].Value.ToString());
                num12 = mohasebe2Avarez(num12.ToString(), 3, TDate4.Text, TArzeMabar3.Text);
                dataGridViewCell12.Value = num12.ToString("N0");

                if (ClsFunction.Val(dataGridView3.Rows[5].Cells[2].Value.ToString()) > 0)
                    {
                        var dataGridViewCell5 = dataGridView3.Rows[4].Cells[9];
                        var num5 = ClsFunction.Val(dataGridView3.Rows[4].Cells[3].Value.ToString());
                        num5 = mohasebe2Pish(num5.ToString(), 1, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell5.Value = num5.ToString("N0");

                        var dataGridViewCell6 = dataGridView3.Rows[4].Cells[10];
                        var num6 = ClsFunction.Val(dataGridView3.Rows[4].Cells[4].Value.ToString());
                        num6 = mohasebe2Pish(num6.ToString(), 2, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell6.Value = num6.ToString("N0");

                        var dataGridViewCell7 = dataGridView3.Rows[4].Cells[11];
                        var num7 = ClsFunction.Val(dataGridView3.Rows[4].Cells[5].Value.ToString());
                        num7 = mohasebe2Pish(num7.ToString(), 3, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell7.Value = num7.ToString("N0");

                        var dataGridViewCell8 = dataGridView3.Rows[4].Cells[12];
                        var num8 = ClsFunction.Val(dataGridView3.Rows[4].Cells[6].Value.ToString());
                        num8 = mohasebe2Pish(num8.ToString(), 4, TDate4.Text, TArzeMabar3.Text);
                        dataGridViewCell8.Value = num8.ToString("N0");
                }

                dataGridView3.Rows[4].Cells[7].Value = ClsFunction.Val(dataGridView3.Rows[4].Cells[8].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[4].Cells[9].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[4].Cells[10].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[4].Cells[11].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[4].Cells[12].Value.ToString());

                //avarez
                var dataGridViewCell13 = dataGridView3.Rows[5].Cells[8];
                var num13 = ClsFunction.Val(dataGridView3.Rows[5].Cells[2].Value.ToString());
                // Row 5 is the last row, so there is no next row to test and its columns 9 to 12
                // are never written here. Its total adds them as they already stand.
                num13 = mohasebe2Avarez(num13.ToString(), 3, TDate4.Text, TArzeMabar3.Text);
                dataGridViewCell13.Value = num13.ToString("N0");

                dataGridView3.Rows[5].Cells[7].Value = ClsFunction.Val(dataGridView3.Rows[5].Cells[8].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[5].Cells[9].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[5].Cells[10].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[5].Cells[11].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[5].Cells[12].Value.ToString());

                //jame avarez
                TSumAvarez3.Text = (ClsFunction.Val(dataGridView3.Rows[0].Cells[7].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[1].Cells[7].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[2].Cells[7].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[3].Cells[7].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[4].Cells[7].Value.ToString()) + ClsFunction.Val(dataGridView3.Rows[5].Cells[7].Value.ToString())).ToString();

                // Setting TSumAvarez3 to the sum of the six row totals raises
                // TSumAvarez3_TextChanged when the text changes. For "04" codes the three extra
                // charges are then cleared, and each clearing that changes text raises its own
                // TextChanged, which recomputes textboxX_Fensaro80.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    TAvarezFazayeSabz3.Text = "";
                    TAvarezKarshenasi3.Text = "";
                    TAvarezAtash3.Text = "";
                }
                else
                {
                    //avarez fazayeSabz
                    TAvarezFazayeSabz3.Text = mohasebe2AvarezFs(TDate4.Text).ToString();

                    // mohasebe2AvarezFs and mohasebe2Kar take only the date. Both boxes and the
                    // fire charge must be written before the final amounts are derived from them.
                    TAvarezKarshenasi3.Text = mohasebe2Kar(TDate4.Text).ToString();

                    var dataTable = new DataTable();
                    var txtload = "";
                    // Single quotes in the date are doubled so the text stays inside its quoted
                    // SQL literal.
                    var date = TDate4.Text.Replace("'", "''");

                    // The date must fall between TDateAsA and TDateTaA, both ends included. The
                    // row's upper area bound TMasahatTaA must be at least the entered area, so an
                    // area of 120 matches bands ending at 120, 150 and above.
                    txtload += "  and  TDateAsA<='" + date + "'" + "  and  TDateTaA>='" + date + "'" + " and TMasahatTaA>='" + ClsFunction.Val(TMasahatK3.Text) + "'   ";
                    // Combo indexes 0 and 1 select CoKA 0, and any other index selects 1. No
                    // selection gives -1, which also counts as below 2.
                    if (Co1_4.SelectedIndex < 2) txtload += " and CoKA='0' "; else txtload += "  and CoKA='1'  ";
                    // Rows are sorted by upper area bound, so row 0 is the smallest band that
                    // still covers the area. If no row matches, the fire charge is 0.
                    dataTable = ClsFunction.FunQry(false, "select TMabAt  from    Table_ER_ZarayebListAtash  where    code_dy='" + ClsFunction.code_dy + "' and IdZ='3'   " + txtload + "  ORDER BY TMasahatTaA   ");
                    if (dataTable.Rows.Count > 0) TAvarezAtash3.Text = ClsFunction.Val(dataTable.Rows[0][0].ToString()).ToString();
                    else TAvarezAtash3.Text = "0";
                }
                // TMabTajdid becomes editable after a calculation, so a hand-typed amount can
                // replace it and is carried on by TMabTajdid_KeyUp.
                TMabTajdid.Enabled = true;

                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    // For "04" codes, TMabTajdid is the grid sum times TzaribTazdid as a percent,
                    // rounded to whole units with Math.Round's round-half-to-even rule. For
                    // example, 1234567 at 10 gives 123456.7, shown as 123457. TMabAvarez4 equals
                    // it, and TMabkol4 subtracts TMT4.
                    TMabTajdid.Text = System.Math.Round(ClsFunction.Val(TSumAvarez3.Text.Trim()) * ClsFunction.Val(TzaribTazdid.Text) / 100, 0).ToString();
                    TMabAvarez4.Text = ClsFunction.Val(TMabTajdid.Text).ToString();
                    TMabkol4.Text = (ClsFunction.Val(TMabAvarez4.Text.Trim()) - ClsFunction.Val(TMT4.Text)).ToString();
                }
                else
                    {
                    // For other codes, TAvarezFazayeSabz3 and TAvarezAtash3 join the grid sum
                    // before the percentage, and TAvarezKarshenasi3 is added afterwards without
                    // the coefficient. For example, 1000000, 200000 and 50000 at 10 give 125000,
                    // plus 30000 makes TMabAvarez4 155000.
                    TMabTajdid.Text = System.Math.Round((ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim())) * ClsFunction.Val(TzaribTazdid.Text) / 100, 0).ToString();
                    TMabAvarez4.Text = (ClsFunction.Val(TMabTajdid.Text)+ ClsFunction.Val(TAvarezKarshenasi3.Text.Trim())).ToString();
                    TMabkol4.Text = (ClsFunction.Val(TMabAvarez4.Text.Trim()) - ClsFunction.Val(TMT4.Text)).ToString();
                }

            }
            catch (Exception ex)
            {
                // Only ex.Message is shown; nothing is rolled back.
                MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// textboxX_Fensaro80 is kept as TSumAvarez3 plus TAvarezFazayeSabz3 plus TAvarezAtash3.
        /// All three TextChanged handlers compute the same sum, so whichever field changes last
        /// leaves it current. Errors are swallowed and keep the previous value.
        /// </summary>
        private void TSumAvarez3_TextChanged(object sender, EventArgs e)
        {
            try
            {
                textboxX_Fensaro80.Text = (ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim())).ToString();
            }
            catch { }
        }

        /// <summary>
        /// Same sum as TSumAvarez3_TextChanged, raised when TAvarezAtash3 changes.
        /// </summary>
        private void TAvarezAtash3_TextChanged(object sender, EventArgs e)
        {
            try
            {
                textboxX_Fensaro80.Text = (ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim())).ToString();
            }
            catch { }
        }

        /// <summary>
        /// Same sum as TSumAvarez3_TextChanged, raised when TAvarezFazayeSabz3 changes.
        /// </summary>
        private void TAvarezFazayeSabz3_TextChanged(object sender, EventArgs e)
        {
            try
            {
                textboxX_Fensaro80.Text = (ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim())).ToString();
            }
            catch { }
        }

        private void TAvarezHamkaf3_TextChanged(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Recomputes the final amounts as TzaribTazdid is typed, without checking the code_dy
        /// prefix. TSumAvarez3 is first rewritten in its Val form, which may raise its TextChanged.
        /// No try block guards these steps.
        /// </summary>
        private void TzaribTazdid_KeyUp(object sender, KeyEventArgs e)
        {
            //jame avarez
            TSumAvarez3.Text = ClsFunction.Val(TSumAvarez3.Text.Trim()).ToString();
            // Here TAvarezKarshenasi3 is inside the percentage base, and TMabAvarez4 is TMabTajdid
            // plus the whole base. For example, 1000, 200, 50 and 100 make 1350; at 10 percent
            // TMabTajdid is 135 and TMabAvarez4 is 1485.
            TMabTajdid.Text = (System.Math.Round((ClsFunction.Val(TSumAvarez3.Text.Trim())+ ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi3.Text.Trim())) * ClsFunction.Val(TzaribTazdid.Text) / 100, 0)).ToString();
            TMabAvarez4.Text = (ClsFunction.Val(TMabTajdid.Text) + ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi3.Text.Trim())).ToString();
            TMabkol4.Text = (ClsFunction.Val(TMabAvarez4.Text.Trim()) - ClsFunction.Val(TMT4.Text)).ToString();
        }
        /// <summary>
        /// Runs after TMabTajdid is edited by hand. It keeps the typed value and rebuilds
        /// TMabAvarez4 as TMabTajdid plus the four charges, then TMabkol4 as that minus TMT4.
        /// </summary>
        private void TMabTajdid_KeyUp(object sender, KeyEventArgs e)
        {
            //jame avarez
            TSumAvarez3.Text = ClsFunction.Val(TSumAvarez3.Text.Trim()).ToString();
            TMabAvarez4.Text = (ClsFunction.Val(TMabTajdid.Text) + ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi3.Text.Trim())).ToString();
            TMabkol4.Text = (ClsFunction.Val(TMabAvarez4.Text.Trim()) - ClsFunction.Val(TMT4.Text)).ToString();
        }

        /// <summary>
        /// TMT3 is TDT3 percent of TMabAvarez3, rounded, and TMabkol3 is what remains. For example,
        /// 15 percent of 2000 gives 300 and leaves 1700. TMT3 is recomputed only while TMabAvarez3
        /// is above zero; otherwise its current text is used as it stands.
        /// </summary>
        private void TDT3_KeyUp(object sender, KeyEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez3.Text) > 0)
                TMT3.Text = System.Math.Round(ClsFunction.Val(TDT3.Text.Trim()) * ClsFunction.Val(TMabAvarez3.Text.Trim()) / 100, 0).ToString();
            TMabkol3.Text = (ClsFunction.Val(TMabAvarez3.Text.Trim()) - ClsFunction.Val(TMT3.Text)).ToString();
            // A negative remainder, such as 150 percent of 2000 giving -1000, clears TDT3 and
            // repeats both steps from the cleared text.
            if (ClsFunction.Val(TMabkol3.Text.Trim()) < 0)
            {
                TDT3.Text = "";
                if (ClsFunction.Val(TMabAvarez3.Text) > 0)
                    TMT3.Text = System.Math.Round(ClsFunction.Val(TDT3.Text.Trim()) * ClsFunction.Val(TMabAvarez3.Text.Trim()) / 100, 0).ToString();
                TMabkol3.Text = (ClsFunction.Val(TMabAvarez3.Text.Trim()) - ClsFunction.Val(TMT3.Text)).ToString();
            }
        }

        /// <summary>
        /// Same rule as TDT3_KeyUp for TDT4, TMT4, TMabAvarez4 and TMabkol4. TMabkol4 here replaces
        /// what the button or the other KeyUp handlers last wrote.
        /// </summary>
        private void TDT4_KeyUp(object sender, KeyEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez4.Text) > 0)
                TMT4.Text = System.Math.Round(ClsFunction.Val(TDT4.Text.Trim()) * ClsFunction.Val(TMabAvarez4.Text.Trim()) / 100, 0).ToString();
            TMabkol4.Text = (ClsFunction.Val(TMabAvarez4.Text.Trim()) - ClsFunction.Val(TMT4.Text)).ToString();
            if (ClsFunction.Val(TMabkol4.Text.Trim()) < 0)
            {
                TDT4.Text = "";
                if (ClsFunction.Val(TMabAvarez4.Text) > 0)
                    TMT4.Text = System.Math.Round(ClsFunction.Val(TDT4.Text.Trim()) * ClsFunction.Val(TMabAvarez4.Text.Trim()) / 100, 0).ToString();
                TMabkol4.Text = (ClsFunction.Val(TMabAvarez4.Text.Trim()) - ClsFunction.Val(TMT4.Text)).ToString();
            }
        }

        /// <summary>
        /// Blocks every key that raises KeyPress, backspace included, while TMabAvarez3 is zero.
        /// TMT3 can be typed into only once TMabAvarez3 is nonzero.
        /// </summary>
        private void TMT3_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez3.Text.Trim()) == 0)
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Same block for TMT4 while TMabAvarez4 is zero.
        /// </summary>
        private void TMT4_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez4.Text.Trim()) == 0)
            {
                e.Handled = true;
            }
        }
        private void TZaribGT_KeyPress(object sender, KeyPressEventArgs e)
        {
            // The value is checked as it would read with the key placed at the caret, so digits
            // that would push it above 50 are rejected. Control keys such as backspace go through
            // the same check.
            if (ClsFunction.Val(TZaribGT.Text.Remove(TZaribGT.SelectionStart, TZaribGT.SelectionLength).Insert(TZaribGT.SelectionStart, e.KeyChar.ToString()).Trim()) > 50)
                e.Handled = true;
        }
        /// <summary>
        /// Same caret-aware check as TZaribGT_KeyPress, with a cap of 100. After 10, typing 0 gives
        /// 100 and is allowed, while typing 1 gives 101 and is rejected.
        /// </summary>
        private void TzaribTazdid_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TzaribTazdid.Text.Remove(TzaribTazdid.SelectionStart, TzaribTazdid.SelectionLength).Insert(TzaribTazdid.SelectionStart, e.KeyChar.ToString()).Trim()) > 100)
                e.Handled = true;
        }



    }
}
