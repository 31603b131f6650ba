/*
 * Handlers for one Windows Forms input form. Enter-key handlers move focus from one input to the
 * next, and key-press filters limit several text boxes to short positive numbers with at most two
 * decimals. Each discount combo turns its own day and amount boxes on or off. The section 22 and
 * 23 buttons compute an amount and a net amount into their result boxes, and matching buttons
 * clear those boxes. Menu items pass the form's shared selection state (Idfard, Idkhanevade,
 * Mablagh_Kol, MohlateEgdam and the ChSal checkbox) to print and message forms, so a row must be
 * selected first to set Idfard.
 */
using DevComponents.DotNetBar;
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Filters each key typed into TimeOr so the text stays a positive number of at most seven
        /// characters and two decimals. The checks use the non-short-circuit &amp; operator, so
        /// every operand is evaluated, and a later check can still block a key that an earlier one
        /// let through. Backspace ("\b") is exempt from the length, zero and decimal checks.
        /// </summary>
        private void TimeOr_KeyPress(object sender, KeyPressEventArgs e)
        {
            int dotIndex;
            string decimals;
            // Once the trimmed text is already longer than six characters, any key but backspace
            // is blocked. So "123456" can still take a seventh character, but "1234567" takes
            // nothing more.
            if (TimeOr.Text.Trim().Length > 6 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if ((ClsFunction.Val(TimeOr.Text.Trim() + e.KeyChar) == 0.0 ? 1 : 0) != 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {
                // When the whole text is selected and a digit is typed, the handler replaces the
                // text with that digit itself and puts the caret at the end. It marks the key
                // handled so the same digit is not inserted a second time.
                if (TimeOr.SelectedText.Length == TimeOr.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TimeOr.Text = e.KeyChar.ToString();
                    TimeOr.SelectionStart = TimeOr.Text.Length;
                }
                // The ceiling test reads the text as it is now, so it sees the replacement digit
                // from the step above when that step ran.
                if (ClsFunction.Val(TimeOr.Text.Trim() + e.KeyChar.ToString()) > 1000000000.0)
                    e.Handled = true;
                // A second decimal point is refused.
                if (TimeOr.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;
                // Collects the digits already after the point. The test below looks only at the
                // existing text, so "3.5" accepts one more digit and becomes "3.57", and then
                // "3.57" blocks every further key except backspace.
                dotIndex = TimeOr.Text.Trim().IndexOf(".");
                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TimeOr.Text.Trim().Substring(dotIndex + 1, TimeOr.Text.Trim().Length - dotIndex - 1);
                }
                catch
                {
                }
                if (e.KeyChar.ToString() != "\b" & decimals.Length > 1)
                    e.Handled = true;
            }
        }

        /// <summary>
        /// Enter moves to TNSOr when it is shown and to ChSaken21 otherwise. This handler leaves
        /// KeyEventArgs.Handled unset, unlike the Co1_9 group below.
        /// </summary>
        private void Co1_21_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            if (TNSOr.Visible)
                TNSOr.Focus();
            else
                ChSaken21.Focus();
        }

        /// <summary>
        /// Enter goes to Co1_21 when it is visible, otherwise to TNSOr when that is visible. When
        /// neither is visible, focus stays where it is.
        /// </summary>
        private void TimeOr_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            if (Co1_21.Visible)
                Co1_21.Focus();
            else if (!Co1_21.Visible && TNSOr.Visible)
                TNSOr.Focus();
        }

        /// <summary>
        /// Clears the four discount and result boxes of the section that has no number suffix. This
        /// is the same reset BtnDel22 and BtnDel23 perform for their own sections.
        /// </summary>
        private void buttonX4_Click(object sender, EventArgs e)
        {
            TMabAvarez.Text = "";
            TDT.Text = "";
            TMT.Text = "";
            TMabkol.Text = "";
        }
        
        /// <summary>
        /// Enter skips to the calculate button BtnMohasebe4 when ChSaken4 is hidden.
        /// </summary>
        private void CoZavabet3_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            if (!ChSaken4.Visible)
                BtnMohasebe4.Focus();
            else
                ChSaken4.Focus();
        }

        private void CZavabet20_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            ChSaken20.Focus();
        }

        private void comboAV_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            TDate.Focus();
        }
        
        /// <summary>
        /// Opens the per-person print form modally. It refuses with an error box while Idfard is
        /// still empty, which means no row has been chosen. It copies the family id, person id and
        /// the ChSal year flag into the form before ShowDialog, so the form reads them when it
        /// loads.
        /// </summary>
        private void چاپفیشتجمیعیF6ToolStripMenuItem_Click(object sender, EventArgs e)
        {
            if (Idfard == "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                Classfrm.SFrm_AR_PrintAvarez.Idkh = Idkhanevade;
                Classfrm.SFrm_AR_PrintAvarez.IdSh = Idfard;
                Classfrm.SFrm_AR_PrintAvarez.ChSal = ChSal.Checked;
                Classfrm.SFrm_AR_PrintAvarez.ShowDialog();
            }
        }

        /// <summary>
        /// Copies the same three values into SFrm_AR_PrintAvarez and then opens
        /// SFrm_AR_PrintAvarezKol. It runs without checking that Idfard is set.
        /// </summary>
        private void چاپکلیفیشToolStripMenuItem_Click(object sender, EventArgs e)
        {
            Classfrm.SFrm_AR_PrintAvarez.Idkh = Idkhanevade;
            Classfrm.SFrm_AR_PrintAvarez.IdSh = Idfard;
            Classfrm.SFrm_AR_PrintAvarez.ChSal = ChSal.Checked;
            Classfrm.SFrm_AR_PrintAvarezKol.ShowDialog();
        }
        
        /// <summary>
        /// Index 3 of a discount combo disables its TDT and TMT boxes, and any other index,
        /// including -1 when nothing is selected, enables them again. Sections 2 through 23 below
        /// repeat this exact rule, each on its own numbered combo and box pair. The boxes are only
        /// disabled, not cleared, so a value typed before switching to index 3 stays in TMT and is
        /// still subtracted by the calculate buttons.
        /// </summary>
        private void comboTakhfif_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif.SelectedIndex == 3)
            {
                TDT.Enabled = false;
                TMT.Enabled = false;
            }
            else
            {
                TDT.Enabled = true;
                TMT.Enabled = true;
            }
        }

        private void comboTakhfif2_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif2.SelectedIndex == 3)
            {
                TDT2.Enabled = false;
                TMT2.Enabled = false;
            }
            else
            {
                TDT2.Enabled = true;
                TMT2.Enabled = true;
            }
        }

        private void comboTakhfif21_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif21.SelectedIndex == 3)
            {
                TDT21.Enabled = false;
                TMT21.Enabled = false;
            }
            else
            {
                TDT21.Enabled = true;
                TMT21.Enabled = true;
            }
        }

        private void comboTakhfif20_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif20.SelectedIndex == 3)
            {
                TDT20.Enabled = false;
                TMT20.Enabled = false;
            }
            else
            {
                TDT20.Enabled = true;
                TMT20.Enabled = true;
            }
        }

        private void comboTakhfif19_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif19.SelectedIndex == 3)
            {
                TDT19.Enabled = false;
                TMT19.Enabled = false;
            }
            else
            {
                TDT19.Enabled = true;
                TMT19.Enabled = true;
            }
        }

        private void comboTakhfif18_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif18.SelectedIndex == 3)
            {
                TDT18.Enabled = false;
                TMT18.Enabled = false;
            }
            else
            {
                TDT18.Enabled = true;
                TMT18.Enabled = true;
            }
        }

        private void comboTakhfif17_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif17.SelectedIndex == 3)
            {
                TDT17.Enabled = false;
                TMT17.Enabled = false;
            }
            else
            {
                TDT17.Enabled = true;
                TMT17.Enabled = true;
            }
        }

        private void comboTakhfif16_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif16.SelectedIndex == 3)
            {
                TDT16.Enabled = false;
                TMT16.Enabled = false;
            }
            else
            {
                TDT16.Enabled = true;
                TMT16.Enabled = true;
            }
        }

        private void comboTakhfif15_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif15.SelectedIndex == 3)
            {
                TDT15.Enabled = false;
                TMT15.Enabled = false;
            }
            else
            {
                TDT15.Enabled = true;
                TMT15.Enabled = true;
            }
        }

        private void comboTakhfif14_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif14.SelectedIndex == 3)
            {
                TDT14.Enabled = false;
                TMT14.Enabled = false;
            }
            else
            {
                TDT14.Enabled = true;
                TMT14.Enabled = true;
            }
        }

        private void comboTakhfif13_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif13.SelectedIndex == 3)
            {
                TDT13.Enabled = false;
                TMT13.Enabled = false;
            }
            else
            {
                TDT13.Enabled = true;
                TMT13.Enabled = true;
            }
        }

        private void comboTakhfif12_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif12.SelectedIndex == 3)
            {
                TDT12.Enabled = false;
                TMT12.Enabled = false;
            }
            else
            {
                TDT12.Enabled = true;
                TMT12.Enabled = true;
            }
        }

        private void comboTakhfif11_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif11.SelectedIndex == 3)
            {
                TDT11.Enabled = false;
                TMT11.Enabled = false;
            }
            else
            {
                TDT11.Enabled = true;
                TMT11.Enabled = true;
            }
        }

        private void comboTakhfif10_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif10.SelectedIndex == 3)
            {
                TDT10.Enabled = false;
                TMT10.Enabled = false;
            }
            else
            {
                TDT10.Enabled = true;
                TMT10.Enabled = true;
            }
        }

        private void comboTakhfif9_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif9.SelectedIndex == 3)
            {
                TDT9.Enabled = false;
                TMT9.Enabled = false;
            }
            else
            {
                TDT9.Enabled = true;
                TMT9.Enabled = true;
            }
        }

        private void comboTakhfif8_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif8.SelectedIndex == 3)
            {
                TDT8.Enabled = false;
                TMT8.Enabled = false;
            }
            else
            {
                TDT8.Enabled = true;
                TMT8.Enabled = true;
            }
        }

        private void comboTakhfif7_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif7.SelectedIndex == 3)
            {
                TDT7.Enabled = false;
                TMT7.Enabled = false;
            }
            else
            {
                TDT7.Enabled = true;
                TMT7.Enabled = true;
            }
        }

        private void comboTakhfif6_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif6.SelectedIndex == 3)
            {
                TDT6.Enabled = false;
                TMT6.Enabled = false;
            }
            else
            {
                TDT6.Enabled = true;
                TMT6.Enabled = true;
            }
        }

        private void comboTakhfif5_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif5.SelectedIndex == 3)
            {
                TDT5.Enabled = false;
                TMT5.Enabled = false;
            }
            else
            {
                TDT5.Enabled = true;
                TMT5.Enabled = true;
            }
        }

        private void comboTakhfif4_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif4.SelectedIndex == 3)
            {
                TDT4.Enabled = false;
                TMT4.Enabled = false;
            }
            else
            {
                TDT4.Enabled = true;
                TMT4.Enabled = true;
            }
        }

        private void comboTakhfif3_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif3.SelectedIndex == 3)
            {
                TDT3.Enabled = false;
                TMT3.Enabled = false;
            }
            else
            {
                TDT3.Enabled = true;
                TMT3.Enabled = true;
            }
        }

        /// <summary>
        /// The TMT22 box toggled here is the one BtnMohasebe22 subtracts from the gross amount.
        /// </summary>
        private void comboTakhfif22_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif22.SelectedIndex == 3)
            {
                TDT22.Enabled = false;
                TMT22.Enabled = false;
            }
            else
            {
                TDT22.Enabled = true;
                TMT22.Enabled = true;
            }
        }

        /// <summary>
        /// The TMT23 box toggled here is the one BtnMohasebe23 subtracts from the gross amount.
        /// </summary>
        private void comboTakhfif23_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboTakhfif23.SelectedIndex == 3)
            {
                TDT23.Enabled = false;
                TMT23.Enabled = false;
            }
            else
            {
                TDT23.Enabled = true;
                TMT23.Enabled = true;
            }
        }

        /// <summary>
        /// Applies the same key rules as TimeOr_KeyPress to Time22: at most seven characters, no
        /// value of zero, a ceiling of 1,000,000,000, one decimal point and at most two decimals.
        /// Time22 is the multiplier in BtnMohasebe22.
        /// </summary>
        private void Time22_KeyPress(object sender, KeyPressEventArgs e)
        {
            int dotIndex;
            string decimals;
            if (Time22.Text.Trim().Length > 6 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if ((ClsFunction.Val(Time22.Text.Trim() + e.KeyChar) == 0.0 ? 1 : 0) != 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {
                // Selecting everything and typing a digit replaces the text with that digit.
                if (Time22.SelectedText.Length == Time22.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    Time22.Text = e.KeyChar.ToString();
                    Time22.SelectionStart = Time22.Text.Length;
                }
                if (ClsFunction.Val(Time22.Text.Trim() + e.KeyChar.ToString()) > 1000000000.0)
                    e.Handled = true;
                if (Time22.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;
                // The decimal limit counts the digits already after the point, before the new key
                // is added.
                dotIndex = Time22.Text.Trim().IndexOf(".");
                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = Time22.Text.Trim().Substring(dotIndex + 1, Time22.Text.Trim().Length - dotIndex - 1);
                }
                catch
                {
                }
                if (e.KeyChar.ToString() != "\b" & decimals.Length > 1)
                    e.Handled = true;
            }
        }

        /// <summary>
        /// Computes section 22 as gross = Time22 × Mablagh22 and net = gross − TMT22. For example,
        /// 2.5 × 40000 gives 100000, and a TMT22 of 10000 leaves 90000. TAvarez, which all sections
        /// share, is one of the required fields. The | operator evaluates every emptiness test
        /// before the branch is chosen.
        /// </summary>
        private void BtnMohasebe22_Click(object sender, EventArgs e)
        {
            try
            {
                if (string.IsNullOrEmpty(Mablagh22.Text.Trim()) | string.IsNullOrEmpty(Time22.Text.Trim()) | string.IsNullOrEmpty(TNameShakhash22.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate22.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else if (!ClsFunction.IsDate(TDate22.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else
                {
                    // The results are written with double.ToString(), so they follow the current
                    // culture's number format.
                    double num1 = ClsFunction.Val(Time22.Text) * ClsFunction.Val(Mablagh22.Text);
                    TMabAvarez22.Text = num1.ToString();
                    TMabkol22.Text = (num1 - ClsFunction.Val(TMT22.Text)).ToString();
                }
            }
            catch
            {
            }
        }

        private void BtnDel22_Click(object sender, EventArgs e)
        {
            TMabAvarez22.Text = "";
            TDT22.Text = "";
            TMT22.Text = "";
            TMabkol22.Text = "";
        }

        /// <summary>
        /// Computes section 23 from a rate stored in the database instead of a typed amount: gross
        /// = TedadD23 × TMabAsle and net = gross − TMT23. The rate comes from the newest row of the
        /// coefficient table that matches the two combo indexes and the current code_dy.
        /// </summary>
        private void BtnMohasebe23_Click(object sender, EventArgs e)
        {
            try
            {
                // TedadD23, TNameShakhash23, the shared TAvarez and TDate23 must all be non-blank.
                if (string.IsNullOrEmpty(NoeD23.SelectedIndex.ToString()) | string.IsNullOrEmpty(OmreD23.SelectedIndex.ToString()) | TedadD23.Text.Trim() == "" | string.IsNullOrEmpty(TNameShakhash23.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate23.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else if (!ClsFunction.IsDate(TDate23.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else
                {
                    string str2 = "";
                    // When ChSal is checked, the query is limited to rows whose TDateAsA falls
                    // inside the year taken from the first four characters of date_roze. For a
                    // year prefix YYYY, it matches the strings "YYYY/01/01" through "YYYY/12/30".
                    // This works as a plain string comparison because the dates are in a
                    // fixed-width year/month/day format.
                    if (ChSal.Checked)
                        str2 = "  and  TDateAsA>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateAsA<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
                    // The combo SelectedIndex values go straight into the query, so an unselected
                    // combo sends -1. IdZ is fixed to '10'. ORDER BY Id DESC makes Rows[0] the
                    // matching row with the highest Id.
                    DataTable dataCommand = ClsFunction.FunQry(false, "select  TMabAsle  from Table_ER_ZarayebListGathderakht where  IdZ='10' and TMOhitBAs=" + NoeD23.SelectedIndex + " and TMOhitBTa= " + OmreD23.SelectedIndex + " and code_dy='" + ClsFunction.code_dy + "' " + str2 + "   ORDER BY Id DESC");
                    // With no matching row, the handler shows an error and writes no result.
                    if (dataCommand.Rows.Count < 1)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب عوارض را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    }
                    else
                    {
                        // For example, a TedadD23 of 3 with a TMabAsle of 50000 gives 150000, and
                        // a TMT23 of 20000 leaves 130000.
                        double num = ClsFunction.Val(TedadD23.Text) * ClsFunction.Val(dataCommand.Rows[0]["TMabAsle"].ToString());
                        TMabAvarez23.Text = num.ToString();
                        TMabkol23.Text = (num - ClsFunction.Val(TMT23.Text)).ToString();
                    }
                }
            }
            catch
            {
            }
        }

        /// <summary>
        /// Resets the section 23 discount and result boxes, so the next BtnMohasebe23 run starts
        /// from empty fields.
        /// </summary>
        private void BtnDel23_Click(object sender, EventArgs e)
        {
            TMabAvarez23.Text = "";
            TDT23.Text = "";
            TMT23.Text = "";
            TMabkol23.Text = "";
        }
        
        /// <summary>
        /// Shows the payable total Mablagh_Kol and the deadline MohlateEgdam in an information box,
        /// headed with Classfrm.DehyariName. Like the per-person print item, it requires a selected
        /// row (Idfard not empty).
        /// </summary>
        private void toolStripMenuItem3_Click(object sender, EventArgs e)
        {
            if (Idfard == "")
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                string text = " دهیاری " + Classfrm.DehyariName + ": مبلغ قابل پرداخت : " + Mablagh_Kol.ToString() + Environment.NewLine + " مهلت قابل پرداخت : " + MohlateEgdam;
                FarsiMessageBox.MsgBox.ShowMessage(0, text, "پیغام", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// Sends the year id, code_dy, total, person and family ids, the TAvarez text and the
        /// deadline to SFormRep.printSmsFardi. Any exception from this call, not only one caused by
        /// a missing selection, is reported with the same "select a row" error box.
        /// </summary>
        private void toolStripMenuItem4_Click(object sender, EventArgs e)
        {
            try
            {
                Classfrm.SFormRep.printSmsFardi(ClsFunction.IdSalmali, ClsFunction.code_dy, Mablagh_Kol.ToString(), Idfard, Idkhanevade, TAvarez.Text.Trim(), MohlateEgdam.ToString().Trim());
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// From here on, the Enter handlers set e.Handled before moving focus, which marks the
        /// Return key as handled for this control. Co1_9 goes to TMasahatHerfa when it is visible
        /// and to TDate9 otherwise.
        /// </summary>
        private void Co1_9_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            if (!TMasahatHerfa.Visible)
                TDate9.Focus();
            else
                TMasahatHerfa.Focus();
        }

        /// <summary>
        /// NoeD23, then OmreD23, then TedadD23 is the Enter order through the section 23 inputs
        /// that BtnMohasebe23 reads.
        /// </summary>
        private void NoeD23_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            OmreD23.Focus();
        }

        private void OmreD23_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            TedadD23.Focus();
        }

        /// <summary>
        /// Enter moves from Co1_6 straight to its date box TDate6.
        /// </summary>
        private void Co1_6_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            TDate6.Focus();
        }

        private void Co1_7_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            TDate7.Focus();
        }

        /// <summary>
        /// Enter moves from Co1_19 to TMetrMorabe.
        /// </summary>
        private void Co1_19_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            TMetrMorabe.Focus();
        }

        /// <summary>
        /// Enter moves from Co1_18 to TMasahatArse, whose key filter is defined below.
        /// </summary>
        private void Co1_18_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            TMasahatArse.Focus();
        }

        private void Co1_16_KeyDown(object sender, KeyEventArgs e)
        {
        }

        private void Co1_13_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            TNS.Focus();
        }

        /// <summary>
        /// Enter moves from Co2_13 to TMArse.
        /// </summary>
        private void Co2_13_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            TMArse.Focus();
        }

        private void Co2_11_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            TDate11.Focus();
        }

        private void Co1_11_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            TMST.Focus();
        }

        private void Co1_10_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            TDate10.Focus();
        }

        /// <summary>
        /// Enter moves from Co1_8 to its second combo Co2_8, and from there to TMabK.
        /// </summary>
        private void Co1_8_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            Co2_8.Focus();
        }

        private void Co2_8_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            TMabK.Focus();
        }
        
        /// <summary>
        /// Limits TMasahatArse to digits with one optional point and two decimals, with none of the
        /// length, zero or ceiling checks the Time boxes use. The three checks run in order, and
        /// any one of them can block the key.
        /// </summary>
        private void TMasahatArse_KeyPress(object sender, KeyPressEventArgs e)
        {
            // The unanchored pattern "\.\d\d" matches anywhere in the text. Once "7.52" has been
            // typed, every key except backspace is blocked, wherever the caret is.
            if (Regex.IsMatch(TMasahatArse.Text, "\\.\\d\\d") && Convert.ToChar(e.KeyChar) != '\b')
                e.Handled = true;
            // Anything other than control characters, digits and '.' is refused.
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && (e.KeyChar != '.' && Convert.ToChar(e.KeyChar) != '\b'))
                e.Handled = true;
            // A second '.' is refused. This test reads the sender's text, while the regex above
            // always reads TMasahatArse.Text, so the two checks only agree when this handler is
            // attached to TMasahatArse.
            if (e.KeyChar != '.' || ((TextBox) sender).Text.IndexOf('.') <= -1)
                return;
            e.Handled = true;
        }

        /// <summary>
        /// Standard Windows Forms disposal: the designer's components container is disposed only on
        /// an explicit Dispose (disposing true) and only when it exists. base.Dispose always runs
        /// afterward to release the form itself.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
                components.Dispose();
            base.Dispose(disposing);
        }
    }
}
