/*
 * Handles two buttons on the Frm_AR_MohasebeFardi form. One wipes a stored calculation and resets
 * its on-screen values. The other recomputes a six-row valuation grid and derives the final
 * amounts from it. For each row of dataGridView1, BtnMohasebe3_Click turns column 2 into column 8
 * through mohasebe2Avarez. When the following row's column 2 is positive, it also turns columns 3
 * to 6 into columns 9 to 12 through mohasebe2Pish with modes 1 to 4. Column 7 is then the row sum
 * of columns 8 to 12, and TSumAvarez2 adds column 7 over all six rows. That grand total feeds
 * TMabGT, TMabAvarez3 and finally TMabkol3, so these steps must run in this order.
 */
using System;
using System.Windows.Forms;
using fensaro;
using FarsiMessageBox;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
       /// <summary>
       /// Undoes a calculation. It first removes the stored rows, then resets the grid and text
       /// boxes, so the screen no longer shows values that have just been deleted.
       /// </summary>
       private void buttonX6_Click(object sender, EventArgs e)
        {
            // Only rows with NoeA '2' are deleted, and only those for the current Id and
            // ClsFunction.code_dy. Apostrophes in TId4 are doubled so that a quote typed in the
            // box stays inside the SQL string literal.
            ClsFunction.FunQry(false, " delete  from  Table_AR_MohasebeFardiParvaneM  where  NoeA='2' and  Id = '" + TId4.Text.Trim().Replace("'", "''") + "' and  code_dy='" + ClsFunction.code_dy + "'  ");

            // Runs once per grid row. An empty grid makes the loop do nothing.
            for (int i = 0; i < dataGridView3.Rows.Count; i++)
            {
                // Starts at column 7, so columns 0 to 6 keep their contents and only the later
                // columns are set to 0.
                for (int j = 7; j < dataGridView3.ColumnCount; j++)
                    dataGridView3.Rows[i].Cells[j].Value = 0;
            }
            // The three Avarez boxes are emptied with Clear(). The sum and amount boxes below are
            // set to the empty string instead. Both approaches leave the boxes blank.
            TAvarezFazayeSabz3.Clear();
            TAvarezAtash3.Clear();
            TAvarezKarshenasi3.Clear();
            TSumAvarez3.Text = "";
            TMabAvarez4.Text = "";
            TDT4.Text = "";
            TMT4.Text = "";
            TMabkol4.Text = "";
        }

        /// <summary>
        /// Validates the inputs, fills columns 7 to 12 of dataGridView1 row by row, and then
        /// derives the summary text boxes from the grid totals. Any exception raised along the way
        /// is caught at the end and shown as a message box.
        /// </summary>
        private void BtnMohasebe3_Click(object sender, EventArgs e)
        {
            try
            {
                // The first two characters of code_dy pick the rule set. With "04", area and width
                // are not required, and the later expert-zone step is skipped.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    // The | operator evaluates every check rather than stopping at the first empty
                    // one. The result is the same: any blank required box stops the calculation.
                    if (string.IsNullOrEmpty(TNameShakhash3.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) |
                        string.IsNullOrEmpty(TDate3.Text.Trim()))
                    {
                        MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف",
                            MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }
                else
                {
                    // Outside "04", TMasahatK2 and TArzeMabar2 are also required. TArzeMabar2 is
                    // passed to every mohasebe2 call below.
                    if (string.IsNullOrEmpty(TNameShakhash3.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) |
                        string.IsNullOrEmpty(TDate3.Text.Trim()) | string.IsNullOrEmpty(TMasahatK2.Text.Trim()) |
                        string.IsNullOrEmpty(TArzeMabar2.Text.Trim()))
                    {
                        MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف",
                            MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }

                // Runs after the required-field check, so TDate3 is known to be non-empty here. If
                // ClsFunction.IsDate rejects it, nothing in the grid is changed.
                if (ClsFunction.IsDate(TDate3.Text) == false)
                {
                    MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف",
                        MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }

                //محاسبه قیمت عرصه
                DataGridViewCell A2 = dataGridView1.Rows[0].Cells[8];
                // Reads the base value from column 2 of row 0. It is converted back to a string
                // because mohasebe2Avarez takes text, together with a mode number, the date and
                // TArzeMabar2. In the "04" branch TArzeMabar2 was not required, so it can reach
                // this call empty.
                double x1 = ClsFunction.Val(dataGridView1.Rows[0].Cells[2].Value.ToString());
                x1 = mohasebe2Avarez(x1.ToString(), 1, TDate3.Text, TArzeMabar2.Text);
                // The result is stored as an "N0" string, with no decimals and with group
                // separators. For example, 1234567.6 becomes "1,234,568" in a culture that uses
                // commas. The row sum later reads it back through ClsFunction.Val.
                A2.Value = x1.ToString("N0");

                //محاسبه قیمت پیشنهادی اعیان
                if (ClsFunction.Val(dataGridView1.Rows[1].Cells[2].Value.ToString()) > 0)
                {
                    // The condition that guards this block reads column 2 of the next row, row 1,
                    // not row 0. When it is not positive, columns 9 to 12 of row 0 keep whatever
                    // they already held, and those old values still enter the row sum.
                    DataGridViewCell B2 = dataGridView1.Rows[0].Cells[9];
                    x1 = ClsFunction.Val(dataGridView1.Rows[0].Cells[3].Value.ToString());
                    // Columns 3, 4, 5 and 6 map to mohasebe2Pish modes 1, 2, 3 and 4. The same
                    // pattern repeats for every row that has this block.
                    x1 = mohasebe2Pish(x1.ToString(), 1, TDate3.Text, TArzeMabar2.Text);
                    B2.Value = x1.ToString("N0");

                    DataGridViewCell C2 = dataGridView1.Rows[0].Cells[10];
                    x1 = ClsFunction.Val(dataGridView1.Rows[0].Cells[4].Value.ToString());
                    x1 = mohasebe2Pish(x1.ToString(), 2, TDate3.Text, TArzeMabar2.Text);
                    C2.Value = x1.ToString("N0");

                    DataGridViewCell D2 = dataGridView1.Rows[0].Cells[11];
                    x1 = ClsFunction.Val(dataGridView1.Rows[0].Cells[5].Value.ToString());
                    x1 = mohasebe2Pish(x1.ToString(), 3, TDate3.Text, TArzeMabar2.Text);
                    D2.Value = x1.ToString("N0");

                    DataGridViewCell E2 = dataGridView1.Rows[0].Cells[12];
                    x1 = ClsFunction.Val(dataGridView1.Rows[0].Cells[6].Value.ToString());
                    x1 = mohasebe2Pish(x1.ToString(), 4, TDate3.Text, TArzeMabar2.Text);
                    E2.Value = x1.ToString("N0");

                }

                //جمع
                dataGridView1.Rows[0].Cells[7].Value =
                    ClsFunction.Val(dataGridView1.Rows[0].Cells[8].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[0].Cells[9].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[0].Cells[10].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[0].Cells[11].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[0].Cells[12].Value.ToString());


                //محاسبه قیمت درختان
                DataGridViewCell Aa1 = dataGridView1.Rows[1].Cells[8];
                // Row 1 passes mode 2 to mohasebe2Avarez, while row 0 passes 1 and row 2 passes 3.
                double x2 = ClsFunction.Val(dataGridView1.Rows[1].Cells[2].Value.ToString());
                x2 = mohasebe2Avarez(x2.ToString(), 2, TDate3.Text, TArzeMabar2.Text);
                Aa1.Value = x2.ToString("N0");


                // The block for row 1 is again gated on the following row. Here that is column 2
                // of row 2.
                if (ClsFunction.Val(dataGridView1.Rows[2].Cells[2].Value.ToString()) > 0)
                {
                    //محاسبه قیمت پیشنهادی درخت
                    DataGridViewCell ba = dataGridView1.Rows[1].Cells[9];
                    x2 = ClsFunction.Val(dataGridView1.Rows[1].Cells[3].Value.ToString());
                    x2 = mohasebe2Pish(x2.ToString(), 1, TDate3.Text, TArzeMabar2.Text);
                    ba.Value = x2.ToString("N0");


                    //محاسبه  پیشنهادی منبت کاری
                    DataGridViewCell ca = dataGridView1.Rows[1].Cells[10];
                    x2 = ClsFunction.Val(dataGridView1.Rows[1].Cells[4].Value.ToString());
                    x2 = mohasebe2Pish(x2.ToString(), 2, TDate3.Text, TArzeMabar2.Text);
                    ca.Value = x2.ToString("N0");


                    //محاسبه  پیشنهادی سردرب
                    DataGridViewCell Da = dataGridView1.Rows[1].Cells[11];
                    x2 = ClsFunction.Val(dataGridView1.Rows[1].Cells[5].Value.ToString());
                    x2 = mohasebe2Pish(x2.ToString(), 3, TDate3.Text, TArzeMabar2.Text);
                    Da.Value = x2.ToString("N0");

                    //محاسبه  پیشنهادی آب و برق و ابنیه
                    DataGridViewCell Ea = dataGridView1.Rows[1].Cells[12];
                    x2 = ClsFunction.Val(dataGridView1.Rows[1].Cells[6].Value.ToString());
                    x2 = mohasebe2Pish(x2.ToString(), 4, TDate3.Text, TArzeMabar2.Text);
                    Ea.Value = x2.ToString("N0");

                }

                //جمع
                dataGridView1.Rows[1].Cells[7].Value =
                    ClsFunction.Val(dataGridView1.Rows[1].Cells[8].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[1].Cells[9].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[1].Cells[10].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[1].Cells[11].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[1].Cells[12].Value.ToString());


                //محاسبه قیمت انباری
                DataGridViewCell a_a1 = dataGridView1.Rows[2].Cells[8];
                // Row 2 uses mode 3 for column 8. Rows 3, 4 and 5 also pass 3 below.
                double x3 = ClsFunction.Val(dataGridView1.Rows[2].Cells[2].Value.ToString());
                x3 = mohasebe2Avarez(x3.ToString(), 3, TDate3.Text, TArzeMabar2.Text);
                a_a1.Value = x3.ToString("N0");


                if (ClsFunction.Val(dataGridView1.Rows[3].Cells[2].Value.ToString()) > 0)
                {
                    //محاسبه قیمت پیشنهادی انباری
                    DataGridViewCell b_a = dataGridView1.Rows[2].Cells[9];
                    x3 = ClsFunction.Val(dataGridView1.Rows[2].Cells[3].Value.ToString());
                    x3 = mohasebe2Pish(x3.ToString(), 1, TDate3.Text, TArzeMabar2.Text);
                    b_a.Value = x3.ToString("N0");



                    //محاسبه قیمت پیشنهادی منبت کاری
                    DataGridViewCell c_a = dataGridView1.Rows[2].Cells[10];
                    x3 = ClsFunction.Val(dataGridView1.Rows[2].Cells[4].Value.ToString());
                    x3 = mohasebe2Pish(x3.ToString(), 2, TDate3.Text, TArzeMabar2.Text);
                    c_a.Value = x3.ToString("N0");


                    //محاسبه قیمت پیشنهادی سردرب
                    DataGridViewCell D_a = dataGridView1.Rows[2].Cells[11];
                    x3 = ClsFunction.Val(dataGridView1.Rows[2].Cells[5].Value.ToString());
                    x3 = mohasebe2Pish(x3.ToString(), 3, TDate3.Text, TArzeMabar2.Text);
                    D_a.Value = x3.ToString("N0");


                    //محاسبه قیمت پیشنهادی آب و برق و ابنیه
                    DataGridViewCell Ee = dataGridView1.Rows[2].Cells[12];
                    x3 = ClsFunction.Val(dataGridView1.Rows[2].Cells[6].Value.ToString());
                    x3 = mohasebe2Pish(x3.ToString(), 4, TDate3.Text, TArzeMabar2.Text);
                    Ee.Value = x3.ToString("N0");

                }

                //جمع
                dataGridView1.Rows[2].Cells[7].Value =
                    ClsFunction.Val(dataGridView1.Rows[2].Cells[8].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[2].Cells[9].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[2].Cells[10].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[2].Cells[11].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[2].Cells[12].Value.ToString());



                //محاسبه قیمت چاه
                DataGridViewCell a_4 = dataGridView1.Rows[3].Cells[8];
                // Row 3 also passes mode 3 to mohasebe2Avarez.
                double x4 = ClsFunction.Val(dataGridView1.Rows[3].Cells[2].Value.ToString());
                x4 = mohasebe2Avarez(x4.ToString(), 3, TDate3.Text, TArzeMabar2.Text);
                a_4.Value = x4.ToString("N0");






                // The proposal columns of row 3 are filled only when column 2 of row 4 is
                // positive.
                if (ClsFunction.Val(dataGridView1.Rows[4].Cells[2].Value.ToString()) > 0)
                {
                    //محاسبه قیمت پیشنهادی چاه
                    DataGridViewCell b_a1 = dataGridView1.Rows[3].Cells[9];
                    x4 = ClsFunction.Val(dataGridView1.Rows[3].Cells[3].Value.ToString());
                    x4 = mohasebe2Pish(x4.ToString(), 1, TDate3.Text, TArzeMabar2.Text);
                    b_a1.Value = x4.ToString("N0");


                    //محاسبه قیمت پیشنهادی منبت کاری
                    DataGridViewCell c_a1 = dataGridView1.Rows[3].Cells[10];
                    x4 = ClsFunction.Val(dataGridView1.Rows[3].Cells[4].Value.ToString());
                    x4 = mohasebe2Pish(x4.ToString(), 2, TDate3.Text, TArzeMabar2.Text);
                    c_a1.Value = x4.ToString("N0");

                    //محاسبه قیمت پیشنهادی سردرب
                    DataGridViewCell D_a_a = dataGridView1.Rows[3].Cells[11];
                    x4 = ClsFunction.Val(dataGridView1.Rows[3].Cells[5].Value.ToString());
                    x4 = mohasebe2Pish(x4.ToString(), 3, TDate3.Text, TArzeMabar2.Text);
                    D_a_a.Value = x4.ToString("N0");


                    //محاسبه قیمت پیشنهادی آب و برق و ابنیه
                    DataGridViewCell E_A = dataGridView1.Rows[3].Cells[12];
                    x4 = ClsFunction.Val(dataGridView1.Rows[3].Cells[6].Value.ToString());
                    x4 = mohasebe2Pish(x4.ToString(), 4, TDate3.Text, TArzeMabar2.Text);
                    E_A.Value = x4.ToString("N0");

                }

                //جمع
                dataGridView1.Rows[3].Cells[7].Value =
                    ClsFunction.Val(dataGridView1.Rows[3].Cells[8].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[3].Cells[9].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[3].Cells[10].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[3].Cells[11].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[3].Cells[12].Value.ToString());




                //محاسبه قیمت مادر
                DataGridViewCell a_a_a = dataGridView1.Rows[4].Cells[8];
                // Row 4 again uses mode 3, with its own column 2 as the base.
                double x5 = ClsFunction.Val(dataGridView1.Rows[4].Cells[2].Value.ToString());
                x5 = mohasebe2Avarez(x5.ToString(), 3, TDate3.Text, TArzeMabar2.Text);
                a_a_a.Value = x5.ToString("N0");

                // This is the last gated block. It checks row 5, and row 5 itself has no such
                // block.
                if (ClsFunction.Val(dataGridView1.Rows[5].Cells[2].Value.ToString()) > 0)
                {
                    //محاسبه قیمت پیشنهادی مادر
                    DataGridViewCell b = dataGridView1.Rows[4].Cells[9];
                    x5 = ClsFunction.Val(dataGridView1.Rows[4].Cells[3].Value.ToString());
                    x5 = mohasebe2Pish(x5.ToString(), 1, TDate3.Text, TArzeMabar2.Text);
                    b.Value = x5.ToString("N0");


                    //محاسبه قیمت پیشنهادی منبت کاری
                    DataGridViewCell c = dataGridView1.Rows[4].Cells[10];
                    x5 = ClsFunction.Val(dataGridView1.Rows[4].Cells[4].Value.ToString());
                    x5 = mohasebe2Pish(x5.ToString(), 2, TDate3.Text, TArzeMabar2.Text);
                    c.Value = x5.ToString("N0");


                    //محاسبه قیمت پیشنهادی سردرب
                    DataGridViewCell d = dataGridView1.Rows[4].Cells[11];
                    x5 = ClsFunction.Val(dataGridView1.Rows[4].Cells[5].Value.ToString());
                    x5 = mohasebe2Pish(x5.ToString(), 3, TDate3.Text, TArzeMabar2.Text);
                    d.Value = x5.ToString("N0");

                    //محاسبه قیمت پیشنهادی آب و برق و ابنیه
                    DataGridViewCell e1 = dataGridView1.Rows[4].Cells[12];
                    x5 = ClsFunction.Val(dataGridView1.Rows[4].Cells[6].Value.ToString());
                    x5 = mohasebe2Pish(x5.ToString(), 4, TDate3.Text, TArzeMabar2.Text);
                    e1.Value = x5.ToString("N0");

                }

                //جمع
                dataGridView1.Rows[4].Cells[7].Value =
                    ClsFunction.Val(dataGridView1.Rows[4].Cells[8].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[4].Cells[9].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[4].Cells[10].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[4].Cells[11].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[4].Cells[12].Value.ToString());


                //محاسبه قیمت تک درخت
                DataGridViewCell a_a_a_a = dataGridView1.Rows[5].Cells[8];
                // Only column 8 is computed for row 5. Its row sum therefore adds whatever columns
                // 9 to 12 already contain. The six column 7 totals are then added into TSumAvarez2
                // as an unformatted number.
                double x6 = ClsFunction.Val(dataGridView1.Rows[5].Cells[2].Value.ToString());
                x6 = mohasebe2Avarez(x6.ToString(), 3, TDate3.Text, TArzeMabar2.Text);
                a_a_a_a.Value = x6.ToString("N0");

                //جمع
                dataGridView1.Rows[5].Cells[7].Value =
                    ClsFunction.Val(dataGridView1.Rows[5].Cells[8].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[5].Cells[9].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[5].Cells[10].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[5].Cells[11].Value.ToString()) +
                    ClsFunction.Val(dataGridView1.Rows[5].Cells[12].Value.ToString());




                //جمع کل ردیف‌ها
                TSumAvarez2.Text = (ClsFunction.Val(dataGridView1.Rows[0].Cells[7].Value.ToString()) +
                                    ClsFunction.Val(dataGridView1.Rows[1].Cells[7].Value.ToString()) +
                                    ClsFunction.Val(dataGridView1.Rows[2].Cells[7].Value.ToString()) +
                                    ClsFunction.Val(dataGridView1.Rows[3].Cells[7].Value.ToString()) +
                                    ClsFunction.Val(dataGridView1.Rows[4].Cells[7].Value.ToString()) +
                                    ClsFunction.Val(dataGridView1.Rows[5].Cells[7].Value.ToString())).ToString();



                //و محاسبه پهنه كار شناسي
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    // Under "04" the expert amount is left blank. ClsFunction.Val of this box is
                    // then not used, because the "04" branch below takes TMabGT alone.
                    TAvarezKarshenasi2.Text = "";
                }
                else
                {
                    // mohasebe2Kar receives only the date. Its result is written as plain
                    // ToString() text, without "N0" formatting.
                    TAvarezKarshenasi2.Text = mohasebe2Kar(TDate3.Text).ToString();
                }

                //قيمت گذاري اطلاعات تكميلي
                TMabGT.Text = Math.Round(ClsFunction.Val(TSumAvarez2.Text.Trim()) *
                               ClsFunction.Val(TMahT.Text) *
                               ClsFunction.Val(TZaribGT.Text) / 100, 0).ToString();


                // TMabGT was set just above to Round(TSumAvarez2 × TMahT × TZaribGT / 100). This
                // check caps it at half of TSumAvarez2. Example: with a sum of 1,000,000, TMahT 12
                // and TZaribGT 10, TMabGT is 1,200,000. Doubled that is 2,400,000, which is
                // greater than 1,000,000, so the cap applies. With TMahT 6 and TZaribGT 5, TMabGT
                // is 300,000 and is kept.
                if (ClsFunction.Val(TMabGT.Text) * 2 > ClsFunction.Val(TSumAvarez2.Text.Trim()))
                {
                    // Math.Round with no mode rounds halves to even. A sum of 5 gives 2.5, which
                    // becomes 2, and a sum of 7 gives 3.5, which becomes 4.
                    TMabGT.Text = Math.Round(ClsFunction.Val(TSumAvarez2.Text.Trim()) / 2).ToString();
                }


                //محاسبه ابتدایي ارزشها
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    // Under "04" the initial amount is just the capped TMabGT, re-read through
                    // Val.
                    TMabAvarez3.Text = ClsFunction.Val(TMabGT.Text).ToString();
                }
                else
                {
                    // Otherwise the expert amount is added to TMabGT. Afterwards TMabkol3 is
                    // computed as TMabAvarez3 minus TMT3. For example, 800,000 + 500,000 =
                    // 1,300,000, and subtracting a TMT3 of 300,000 gives 1,000,000.
                    TMabAvarez3.Text = (ClsFunction.Val(TAvarezKarshenasi2.Text.Trim()) +
                                        ClsFunction.Val(TMabGT.Text)).ToString();
                }

                //محاسبه کل
                TMabkol3.Text = (ClsFunction.Val(TMabAvarez3.Text.Trim()) - ClsFunction.Val(TMT3.Text)).ToString();

            }
            catch (Exception ex)
            {
                // Any failure, such as an empty or short code_dy or a grid cell without a value,
                // ends the calculation here. Cells and boxes written before the failure keep their
                // new values.
                MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف",
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }
        }
    }
}
