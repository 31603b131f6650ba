/*
 * Keeps three text boxes per numbered row in step as the user types, all measured against that
 * row's TMabAvarez box. In rows 16 to 23, the user types a figure into TMT and the percentage of
 * TMabAvarez goes into TDT. In rows 5 to 14, the user types a percentage into TDT and the matching
 * figure goes into TMT. Both paths then set TMabkol to TMabAvarez minus TMT, and if that remainder
 * goes negative they clear the box just typed in and recompute from it. KeyPress handlers for rows
 * 5 to 23 swallow typed characters while TMabAvarez reads as zero; the text boxes themselves hold
 * all the state.
 */
using System;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Runs after each key release in TMT16, so it reads the text as already changed by that
        /// keystroke and refreshes TDT16 and TMabkol16 from it.
        /// </summary>
        private void TMT16_KeyUp(object sender, KeyEventArgs e)
        {
            // Percentage of TMabAvarez16 to two decimals; for example, TMT16 = 250 and
            // TMabAvarez16 = 1000 gives 250 * 100 / 1000 = 25.
            TDT16.Text = Math.Round(ClsFunction.Val(TMT16.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez16.Text), 2).ToString();
            // With double arithmetic, a 0/0 result prints as "NaN", which this line blanks out so
            // the box does not show it.
            if (TDT16.Text == "NaN") TDT16.Text = "";
            // The remainder uses the figure the user typed, not the rounded percentage; with 250
            // against 1000 it is 750.
            TMabkol16.Text = (ClsFunction.Val(TMabAvarez16.Text.Trim()) - ClsFunction.Val(TMT16.Text)).ToString();
            // A negative remainder means TMT16 is larger than TMabAvarez16; for example, 1200
            // against 1000 gives -200.
            if (ClsFunction.Val(TMabkol16.Text.Trim()) < 0)
            {
                // Clearing comes first so that the two lines below recompute TDT16 and TMabkol16
                // from the emptied box rather than from the rejected figure.
                TMT16.Text = "";
                TDT16.Text = Math.Round(ClsFunction.Val(TMT16.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez16.Text), 2).ToString();
                TMabkol16.Text = (ClsFunction.Val(TMabAvarez16.Text.Trim()) - ClsFunction.Val(TMT16.Text)).ToString();
            }
        }

        /// <summary>
        /// Same steps as the row-16 handler, but every control it reads and writes carries the
        /// suffix 17; a formula change has to be repeated in each numbered copy.
        /// </summary>
        private void TMT17_KeyUp(object sender, KeyEventArgs e)
        {
            // Two-decimal rounding; for example, TMT17 = 1 and TMabAvarez17 = 3 gives 100 / 3 =
            // 33.333…, which shows as 33.33.
            TDT17.Text = Math.Round(ClsFunction.Val(TMT17.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez17.Text), 2).ToString();
            if (TDT17.Text == "NaN") TDT17.Text = "";
            TMabkol17.Text = (ClsFunction.Val(TMabAvarez17.Text.Trim()) - ClsFunction.Val(TMT17.Text)).ToString();
            if (ClsFunction.Val(TMabkol17.Text.Trim()) < 0)
            {
                // Setting Text in code does not raise KeyUp, so clearing TMT17 here cannot
                // re-enter this handler.
                TMT17.Text = "";
                TDT17.Text = Math.Round(ClsFunction.Val(TMT17.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez17.Text), 2).ToString();
                TMabkol17.Text = (ClsFunction.Val(TMabAvarez17.Text.Trim()) - ClsFunction.Val(TMT17.Text)).ToString();
            }
        }

        /// <summary>
        /// Row-18 copy; TMabAvarez18 is only read, never changed, so it is the fixed base for both
        /// derived boxes.
        /// </summary>
        private void TMT18_KeyUp(object sender, KeyEventArgs e)
        {
            TDT18.Text = Math.Round(ClsFunction.Val(TMT18.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez18.Text), 2).ToString();
            if (TDT18.Text == "NaN") TDT18.Text = "";
            TMabkol18.Text = (ClsFunction.Val(TMabAvarez18.Text.Trim()) - ClsFunction.Val(TMT18.Text)).ToString();
            // Example: with TMabAvarez18 = 500, typing 600 gives a remainder of -100, which sends
            // control into the reset branch.
            if (ClsFunction.Val(TMabkol18.Text.Trim()) < 0)
            {
                TMT18.Text = "";
                TDT18.Text = Math.Round(ClsFunction.Val(TMT18.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez18.Text), 2).ToString();
                TMabkol18.Text = (ClsFunction.Val(TMabAvarez18.Text.Trim()) - ClsFunction.Val(TMT18.Text)).ToString();
            }
        }

        /// <summary>
        /// Row-19 copy; because KeyUp also fires for keys that do not change text, such as arrows,
        /// the recalculation simply repeats with the same result.
        /// </summary>
        private void TMT19_KeyUp(object sender, KeyEventArgs e)
        {
            TDT19.Text = Math.Round(ClsFunction.Val(TMT19.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez19.Text), 2).ToString();
            if (TDT19.Text == "NaN") TDT19.Text = "";
            TMabkol19.Text = (ClsFunction.Val(TMabAvarez19.Text.Trim()) - ClsFunction.Val(TMT19.Text)).ToString();
            if (ClsFunction.Val(TMabkol19.Text.Trim()) < 0)
            {
                TMT19.Text = "";
                TDT19.Text = Math.Round(ClsFunction.Val(TMT19.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez19.Text), 2).ToString();
                TMabkol19.Text = (ClsFunction.Val(TMabAvarez19.Text.Trim()) - ClsFunction.Val(TMT19.Text)).ToString();
            }
        }

        /// <summary>
        /// Row-20 copy of the figure-to-percentage update.
        /// </summary>
        private void TMT20_KeyUp(object sender, KeyEventArgs e)
        {
            TDT20.Text = Math.Round(ClsFunction.Val(TMT20.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez20.Text), 2).ToString();
            if (TDT20.Text == "NaN") TDT20.Text = "";
            TMabkol20.Text = (ClsFunction.Val(TMabAvarez20.Text.Trim()) - ClsFunction.Val(TMT20.Text)).ToString();
            // Equality (a remainder of exactly zero) is allowed, so TMT20 may equal TMabAvarez20
            // in full.
            if (ClsFunction.Val(TMabkol20.Text.Trim()) < 0)
            {
                TMT20.Text = "";
                TDT20.Text = Math.Round(ClsFunction.Val(TMT20.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez20.Text), 2).ToString();
                TMabkol20.Text = (ClsFunction.Val(TMabAvarez20.Text.Trim()) - ClsFunction.Val(TMT20.Text)).ToString();
            }
        }

        /// <summary>
        /// Row-21 copy; TDT21 is written in code only, so typing into it does not update TMT21
        /// here.
        /// </summary>
        private void TMT21_KeyUp(object sender, KeyEventArgs e)
        {
            TDT21.Text = Math.Round(ClsFunction.Val(TMT21.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez21.Text), 2).ToString();
            if (TDT21.Text == "NaN") TDT21.Text = "";
            TMabkol21.Text = (ClsFunction.Val(TMabAvarez21.Text.Trim()) - ClsFunction.Val(TMT21.Text)).ToString();
            if (ClsFunction.Val(TMabkol21.Text.Trim()) < 0)
            {
                TMT21.Text = "";
                TDT21.Text = Math.Round(ClsFunction.Val(TMT21.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez21.Text), 2).ToString();
                TMabkol21.Text = (ClsFunction.Val(TMabAvarez21.Text.Trim()) - ClsFunction.Val(TMT21.Text)).ToString();
            }
        }

        /// <summary>
        /// Row-22 copy of the same three steps: percentage, remainder, then reset if the remainder
        /// is negative.
        /// </summary>
        private void TMT22_KeyUp(object sender, KeyEventArgs e)
        {
            TDT22.Text = Math.Round(ClsFunction.Val(TMT22.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez22.Text), 2).ToString();
            if (TDT22.Text == "NaN") TDT22.Text = "";
            TMabkol22.Text = (ClsFunction.Val(TMabAvarez22.Text.Trim()) - ClsFunction.Val(TMT22.Text)).ToString();
            if (ClsFunction.Val(TMabkol22.Text.Trim()) < 0)
            {
                TMT22.Text = "";
                TDT22.Text = Math.Round(ClsFunction.Val(TMT22.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez22.Text), 2).ToString();
                TMabkol22.Text = (ClsFunction.Val(TMabAvarez22.Text.Trim()) - ClsFunction.Val(TMT22.Text)).ToString();
            }
        }

        /// <summary>
        /// Row-23 copy; it is the last row in the TMT-to-TDT group.
        /// </summary>
        private void TMT23_KeyUp(object sender, KeyEventArgs e)
        {
            TDT23.Text = Math.Round(ClsFunction.Val(TMT23.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez23.Text), 2).ToString();
            if (TDT23.Text == "NaN") TDT23.Text = "";
            TMabkol23.Text = (ClsFunction.Val(TMabAvarez23.Text.Trim()) - ClsFunction.Val(TMT23.Text)).ToString();
            if (ClsFunction.Val(TMabkol23.Text.Trim()) < 0)
            {
                TMT23.Text = "";
                TDT23.Text = Math.Round(ClsFunction.Val(TMT23.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez23.Text), 2).ToString();
                TMabkol23.Text = (ClsFunction.Val(TMabAvarez23.Text.Trim()) - ClsFunction.Val(TMT23.Text)).ToString();
            }
        }
        /// <summary>
        /// Blocks typing into TMT5 while TMabAvarez5 reads as zero, so no figure can be entered
        /// against a zero base.
        /// </summary>
        private void TMT5_KeyPress(object sender, KeyPressEventArgs e)
        {
            // The zero test runs on each character typed, so entry is allowed again as soon as
            // TMabAvarez5 holds a non-zero value.
            if (ClsFunction.Val(TMabAvarez5.Text.Trim())==0)
            {
                // Marking the event handled discards the character before it reaches the box; this
                // applies to every key that raises KeyPress, Backspace included.
                e.Handled = true;
            }
        }

        private void TMT6_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez6.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        private void TMT7_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez7.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        private void TMT8_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez8.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        private void TMT9_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez9.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Row-10 copy of the zero-base guard; it reads TMabAvarez10 and nothing else.
        /// </summary>
        private void TMT10_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez10.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        private void TMT11_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez11.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        private void TMT12_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez12.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        private void TMT13_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez13.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        private void TMT14_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez14.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        private void TMT15_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez15.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Row-16 guard; paired with TMT16_KeyUp, it keeps the percentage division from running on
        /// user input while TMabAvarez16 reads as zero.
        /// </summary>
        private void TMT16_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez16.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        private void TMT17_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez17.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        private void TMT18_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez18.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        private void TMT19_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez19.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        private void TMT20_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez20.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        private void TMT21_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez21.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        private void TMT22_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez22.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Last guard in the series; rows 5 to 23 each have one, all with the same test.
        /// </summary>
        private void TMT23_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez23.Text.Trim())==0)
            {
                e.Handled = true;
            }
        }
        /// <summary>
        /// Reverse direction for row 5: the user types a percentage into TDT5, and this derives the
        /// whole figure for TMT5 and then the remainder.
        /// </summary>
        private void TDT5_KeyUp(object sender, KeyEventArgs e)
        {
            // Percentage times base over 100, rounded to a whole number; for example, TDT5 = 12.5
            // and TMabAvarez5 = 2000 gives 250. Math.Round rounds a midpoint to the even
            // neighbour, so 2.5% of 100 gives 2, not 3.
            TMT5.Text = Math.Round((ClsFunction.Val(TDT5.Text.Trim()) * ClsFunction.Val(TMabAvarez5.Text.Trim()) / 100), 0).ToString();
            // The remainder is taken from the rounded TMT5 text just written, so TMT5 plus
            // TMabkol5 always adds back to TMabAvarez5.
            TMabkol5.Text = (ClsFunction.Val(TMabAvarez5.Text.Trim()) - ClsFunction.Val(TMT5.Text)).ToString();
            // A percentage above 100 drives the remainder below zero; for example, 150% of 2000
            // gives 3000 and a remainder of -1000.
            if (ClsFunction.Val(TMabkol5.Text.Trim()) < 0)
            {
                // Clearing the typed percentage first makes the next two lines rebuild TMT5 and
                // TMabkol5 from the emptied TDT5.
                TDT5.Text = "";
                TMT5.Text = Math.Round((ClsFunction.Val(TDT5.Text.Trim()) * ClsFunction.Val(TMabAvarez5.Text.Trim()) / 100), 0).ToString();
                TMabkol5.Text = (ClsFunction.Val(TMabAvarez5.Text.Trim()) - ClsFunction.Val(TMT5.Text)).ToString();
            }
        }

        /// <summary>
        /// Row-6 copy of the percentage-to-figure update; it divides only by the constant 100, so
        /// no NaN check is needed here.
        /// </summary>
        private void TDT6_KeyUp(object sender, KeyEventArgs e)
        {
            TMT6.Text = Math.Round((ClsFunction.Val(TDT6.Text.Trim()) * ClsFunction.Val(TMabAvarez6.Text.Trim()) / 100), 0).ToString();
            TMabkol6.Text = (ClsFunction.Val(TMabAvarez6.Text.Trim()) - ClsFunction.Val(TMT6.Text)).ToString();
            if (ClsFunction.Val(TMabkol6.Text.Trim()) < 0)
            {
                TDT6.Text = "";
                TMT6.Text = Math.Round((ClsFunction.Val(TDT6.Text.Trim()) * ClsFunction.Val(TMabAvarez6.Text.Trim()) / 100), 0).ToString();
                TMabkol6.Text = (ClsFunction.Val(TMabAvarez6.Text.Trim()) - ClsFunction.Val(TMT6.Text)).ToString();
            }
        }

        /// <summary>
        /// Row-7 copy; writing TMT7 in code raises neither KeyPress nor KeyUp for TMT7, so neither
        /// the guard nor any handler on that box runs.
        /// </summary>
        private void TDT7_KeyUp(object sender, KeyEventArgs e)
        {
            TMT7.Text = Math.Round((ClsFunction.Val(TDT7.Text.Trim()) * ClsFunction.Val(TMabAvarez7.Text.Trim()) / 100), 0).ToString();
            TMabkol7.Text = (ClsFunction.Val(TMabAvarez7.Text.Trim()) - ClsFunction.Val(TMT7.Text)).ToString();
            if (ClsFunction.Val(TMabkol7.Text.Trim()) < 0)
            {
                TDT7.Text = "";
                TMT7.Text = Math.Round((ClsFunction.Val(TDT7.Text.Trim()) * ClsFunction.Val(TMabAvarez7.Text.Trim()) / 100), 0).ToString();
                TMabkol7.Text = (ClsFunction.Val(TMabAvarez7.Text.Trim()) - ClsFunction.Val(TMT7.Text)).ToString();
            }
        }

        /// <summary>
        /// Row-8 copy of the same three steps.
        /// </summary>
        private void TDT8_KeyUp(object sender, KeyEventArgs e)
        {
            TMT8.Text = Math.Round((ClsFunction.Val(TDT8.Text.Trim()) * ClsFunction.Val(TMabAvarez8.Text.Trim()) / 100), 0).ToString();
            TMabkol8.Text = (ClsFunction.Val(TMabAvarez8.Text.Trim()) - ClsFunction.Val(TMT8.Text)).ToString();
            if (ClsFunction.Val(TMabkol8.Text.Trim()) < 0)
            {
                TDT8.Text = "";
                TMT8.Text = Math.Round((ClsFunction.Val(TDT8.Text.Trim()) * ClsFunction.Val(TMabAvarez8.Text.Trim()) / 100), 0).ToString();
                TMabkol8.Text = (ClsFunction.Val(TMabAvarez8.Text.Trim()) - ClsFunction.Val(TMT8.Text)).ToString();
            }
        }

        /// <summary>
        /// Row-9 copy; example: 10% of 45 is 4.5, which rounds to the even 4, leaving 41 in
        /// TMabkol9.
        /// </summary>
        private void TDT9_KeyUp(object sender, KeyEventArgs e)
        {
            TMT9.Text = Math.Round((ClsFunction.Val(TDT9.Text.Trim()) * ClsFunction.Val(TMabAvarez9.Text.Trim()) / 100), 0).ToString();
            TMabkol9.Text = (ClsFunction.Val(TMabAvarez9.Text.Trim()) - ClsFunction.Val(TMT9.Text)).ToString();
            if (ClsFunction.Val(TMabkol9.Text.Trim()) < 0)
            {
                TDT9.Text = "";
                TMT9.Text = Math.Round((ClsFunction.Val(TDT9.Text.Trim()) * ClsFunction.Val(TMabAvarez9.Text.Trim()) / 100), 0).ToString();
                TMabkol9.Text = (ClsFunction.Val(TMabAvarez9.Text.Trim()) - ClsFunction.Val(TMT9.Text)).ToString();
            }
        }

        /// <summary>
        /// Row-10 copy; a change to the formula or rounding must be repeated in each numbered copy
        /// from 5 to 14.
        /// </summary>
        private void TDT10_KeyUp(object sender, KeyEventArgs e)
        {
            TMT10.Text = Math.Round((ClsFunction.Val(TDT10.Text.Trim()) * ClsFunction.Val(TMabAvarez10.Text.Trim()) / 100), 0).ToString();
            TMabkol10.Text = (ClsFunction.Val(TMabAvarez10.Text.Trim()) - ClsFunction.Val(TMT10.Text)).ToString();
            if (ClsFunction.Val(TMabkol10.Text.Trim()) < 0)
            {
                TDT10.Text = "";
                TMT10.Text = Math.Round((ClsFunction.Val(TDT10.Text.Trim()) * ClsFunction.Val(TMabAvarez10.Text.Trim()) / 100), 0).ToString();
                TMabkol10.Text = (ClsFunction.Val(TMabAvarez10.Text.Trim()) - ClsFunction.Val(TMT10.Text)).ToString();
            }
        }

        /// <summary>
        /// Row-11 copy of the percentage-to-figure update.
        /// </summary>
        private void TDT11_KeyUp(object sender, KeyEventArgs e)
        {
            TMT11.Text = Math.Round((ClsFunction.Val(TDT11.Text.Trim()) * ClsFunction.Val(TMabAvarez11.Text.Trim()) / 100), 0).ToString();
            TMabkol11.Text = (ClsFunction.Val(TMabAvarez11.Text.Trim()) - ClsFunction.Val(TMT11.Text)).ToString();
            if (ClsFunction.Val(TMabkol11.Text.Trim()) < 0)
            {
                TDT11.Text = "";
                TMT11.Text = Math.Round((ClsFunction.Val(TDT11.Text.Trim()) * ClsFunction.Val(TMabAvarez11.Text.Trim()) / 100), 0).ToString();
                TMabkol11.Text = (ClsFunction.Val(TMabAvarez11.Text.Trim()) - ClsFunction.Val(TMT11.Text)).ToString();
            }
        }

        /// <summary>
        /// Row-12 copy; a zero TMabAvarez12 yields 0 for TMT12 and 0 for the remainder, whatever
        /// the percentage.
        /// </summary>
        private void TDT12_KeyUp(object sender, KeyEventArgs e)
        {
            TMT12.Text = Math.Round((ClsFunction.Val(TDT12.Text.Trim()) * ClsFunction.Val(TMabAvarez12.Text.Trim()) / 100), 0).ToString();
            TMabkol12.Text = (ClsFunction.Val(TMabAvarez12.Text.Trim()) - ClsFunction.Val(TMT12.Text)).ToString();
            if (ClsFunction.Val(TMabkol12.Text.Trim()) < 0)
            {
                TDT12.Text = "";
                TMT12.Text = Math.Round((ClsFunction.Val(TDT12.Text.Trim()) * ClsFunction.Val(TMabAvarez12.Text.Trim()) / 100), 0).ToString();
                TMabkol12.Text = (ClsFunction.Val(TMabAvarez12.Text.Trim()) - ClsFunction.Val(TMT12.Text)).ToString();
            }
        }

        /// <summary>
        /// Row-13 copy of the same three steps.
        /// </summary>
        private void TDT13_KeyUp(object sender, KeyEventArgs e)
        {
            TMT13.Text = Math.Round((ClsFunction.Val(TDT13.Text.Trim()) * ClsFunction.Val(TMabAvarez13.Text.Trim()) / 100), 0).ToString();
            TMabkol13.Text = (ClsFunction.Val(TMabAvarez13.Text.Trim()) - ClsFunction.Val(TMT13.Text)).ToString();
            if (ClsFunction.Val(TMabkol13.Text.Trim()) < 0)
            {
                TDT13.Text = "";
                TMT13.Text = Math.Round((ClsFunction.Val(TDT13.Text.Trim()) * ClsFunction.Val(TMabAvarez13.Text.Trim()) / 100), 0).ToString();
                TMabkol13.Text = (ClsFunction.Val(TMabAvarez13.Text.Trim()) - ClsFunction.Val(TMT13.Text)).ToString();
            }
        }

        /// <summary>
        /// Row-14 copy; it is the last row in the TDT-to-TMT group.
        /// </summary>
        private void TDT14_KeyUp(object sender, KeyEventArgs e)
        {
            TMT14.Text = Math.Round((ClsFunction.Val(TDT14.Text.Trim()) * ClsFunction.Val(TMabAvarez14.Text.Trim()) / 100), 0).ToString();
            TMabkol14.Text = (ClsFunction.Val(TMabAvarez14.Text.Trim()) - ClsFunction.Val(TMT14.Text)).ToString();
            if (ClsFunction.Val(TMabkol14.Text.Trim()) < 0)
            {
                TDT14.Text = "";
                TMT14.Text = Math.Round((ClsFunction.Val(TDT14.Text.Trim()) * ClsFunction.Val(TMabAvarez14.Text.Trim()) / 100), 0).ToString();
                TMabkol14.Text = (ClsFunction.Val(TMabAvarez14.Text.Trim()) - ClsFunction.Val(TMT14.Text)).ToString();
            }
        }
    }
}
