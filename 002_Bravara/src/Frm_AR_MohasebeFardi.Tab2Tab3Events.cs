/*
 * Keeps the form's computed amount fields in step with the fields they are based on. A key-press
 * filter limits what can be typed into TArzeMabar. Two combo-box handlers clear computed fields
 * when the matching ChSaken box is unchecked. Two sets of identical KeyUp handlers recompute
 * totals: one set from TSumAvarez2 into TMabGT, TMabAvarez3 and TMabkol3, and the other from four
 * inputs into TMabTajdid, TMabAvarez4 and TMabkol4. The handlers share state only through the text
 * of these controls, and each step writes a box before the next step reads it.
 */
using System;
using System.Windows.Forms;
using Fensaro;
using Miritor;
using Bravara;
using fensaro;
using Janus.Windows.GridEX;
using calriro;



namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : System.Windows.Forms.Form
    {
        /// <summary>
        /// Refuses a key by setting e.Handled, so the character never reaches the box. The checks
        /// run in order and only ever set Handled to true, so once one check refuses the key no
        /// later check can accept it.
        /// </summary>
        private void TArzeMabar_KeyPress(object sender, KeyPressEventArgs e)
        {
            int dotIndex;
            string decimals;
            // At 10 or more trimmed characters, every key except backspace is refused.
            if (TArzeMabar.Text.Trim().Length > 9 & e.KeyChar.ToString() != ((char)(Keys.Back)).ToString())
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TArzeMabar.Text.Trim() + e.KeyChar) == 0d & e.KeyChar.ToString() != ((char)(Keys.Back)).ToString())
            {
                // Refused when ClsFunction.Val of the current text with the key appended gives 0,
                // unless the key is backspace.
                e.Handled = true;
            }
            else
            {
                // When the whole text is selected and a digit is typed, the box is overwritten
                // with that digit and the caret is moved to the end. Handled is set so the key is
                // not inserted a second time.
                if (TArzeMabar.SelectedText.Length == TArzeMabar.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TArzeMabar.Text = e.KeyChar.ToString();
                    TArzeMabar.SelectionStart = TArzeMabar.Text.Length;
                }
                // Builds the text as it would be after the key replaces the selection at the
                // caret, and refuses the key if that value is above 1000000. Example: with
                // "999999" and the caret at the end, typing '9' gives 9999999, which is refused.
                if (ClsFunction.Val(TArzeMabar.Text.Remove(TArzeMabar.SelectionStart, TArzeMabar.SelectionLength).Insert(TArzeMabar.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;
                // A second decimal point is refused.
                if (TArzeMabar.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;
                // decimals holds the digits after the decimal point. Example: for "12.34", dotIndex is 2 and decimals
                // is "34".
                dotIndex = TArzeMabar.Text.Trim().IndexOf(".");
                decimals = "";
                // The empty catch leaves decimals as "" if Substring throws, so the two-decimal check
                // below does not apply.
                try
                {
                    if (dotIndex > -1)
                        decimals = TArzeMabar.Text.Trim().Substring(dotIndex + 1, TArzeMabar.Text.Trim().Length - dotIndex - 1);
                }
                catch
                {
                }
                // With two or more digits already after the point, every key except backspace is
                // refused, wherever the caret is.
                if (e.KeyChar.ToString() != ((char)(Keys.Back)).ToString() & decimals.Length > 1)
                    e.Handled = true;
            }
        }
        /// <summary>
        /// Changing the CoZavabet2 item clears the second group's sum and its computed fields,
        /// unless ChSaken3 is checked.
        /// </summary>
        private void CoZavabet2_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (!ChSaken3.Checked)
            {
                TSumAvarez2.Clear();
                TMabAvarez3.Clear();
                TDT3.Clear();
                TMT3.Clear();
                TMabkol3.Clear();
            }
        }
        /// <summary>
        /// Follows the same pattern keyed on ChSaken4. It also clears the three TAvarez…3 inputs,
        /// so the next recalculation starts from empty fields.
        /// </summary>
        private void CoZavabet3_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (!ChSaken4.Checked)
            {
                TSumAvarez3.Clear();
                TAvarezFazayeSabz3.Clear();
                TAvarezAtash3.Clear();
                TAvarezKarshenasi3.Clear();
                TMabAvarez4.Clear();
                TDT4.Clear();
                TMT4.Clear();
                TMabkol4.Clear();
            }
        }
        /// <summary>
        /// Reads TSumAvarez2 rather than the box that raised the event. TAvarezPAval2,
        /// TAvarezDovom2 and TAvarezPDovom2 run the same steps.
        /// </summary>
        private void TAvarezAval2_KeyUp(object sender, KeyEventArgs e)
        {
            // Enter and the Up and Down arrows are skipped, so moving between fields does not
            // trigger a recalculation.
            if (e.KeyCode != Keys.Enter & e.KeyCode != Keys.Down & e.KeyCode != Keys.Up)
            {
                if (TSumAvarez2.Text.Trim() == "") TSumAvarez2.Text = "0";
                // Takes TZaribGT as a percentage of the sum times TMahT. Math.Round rounds to a
                // whole number and sends midpoints to the even neighbour. Example: sum 1000, TMahT
                // 12 and TZaribGT 5 give 600.
                TMabGT.Text = Math.Round(ClsFunction.Val(TSumAvarez2.Text.Trim()) * ClsFunction.Val(TMahT.Text) * ClsFunction.Val(TZaribGT.Text) / 100d, 0).ToString();
                // When twice TMahT is greater than the sum, the sum itself replaces the computed
                // value. Example: sum 10 and TMahT 12 give 24 > 10, so TMabGT becomes 10.
                if (ClsFunction.Val(TMahT.Text) * 2d > ClsFunction.Val(TSumAvarez2.Text.Trim()))
                    TMabGT.Text = ClsFunction.Val(TSumAvarez2.Text.Trim()).ToString();
                // Must run after TMabGT is set, because it reads that box. TAvarezKarshenasi2 300
                // plus TMabGT 600 gives 900.
                TMabAvarez3.Text = (ClsFunction.Val(TAvarezKarshenasi2.Text.Trim()) + ClsFunction.Val(TMabGT.Text)).ToString();
                // Subtracts TMT3 from the TMabAvarez3 just written. 900 minus 400 gives 500, and
                // the result may be negative.
                TMabkol3.Text = (ClsFunction.Val(TMabAvarez3.Text.Trim()) - ClsFunction.Val(TMT3.Text)).ToString();
            }


        }
        /// <summary>
        /// Runs the same steps as TAvarezAval2_KeyUp.
        /// </summary>
        private void TAvarezPAval2_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Enter & e.KeyCode != Keys.Down & e.KeyCode != Keys.Up)
            {
                if (TSumAvarez2.Text.Trim() == "") TSumAvarez2.Text = "0";
                TMabGT.Text = Math.Round(ClsFunction.Val(TSumAvarez2.Text.Trim()) * ClsFunction.Val(TMahT.Text) * ClsFunction.Val(TZaribGT.Text) / 100d, 0).ToString();
                if (ClsFunction.Val(TMahT.Text) * 2d > ClsFunction.Val(TSumAvarez2.Text.Trim()))
                    TMabGT.Text = ClsFunction.Val(TSumAvarez2.Text.Trim()).ToString();
                TMabAvarez3.Text = (ClsFunction.Val(TAvarezKarshenasi2.Text.Trim()) + ClsFunction.Val(TMabGT.Text)).ToString();
                TMabkol3.Text = (ClsFunction.Val(TMabAvarez3.Text.Trim()) - ClsFunction.Val(TMT3.Text)).ToString();
            }
        }
        /// <summary>
        /// Runs the same steps as TAvarezAval2_KeyUp.
        /// </summary>
        private void TAvarezDovom2_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Enter & e.KeyCode != Keys.Down & e.KeyCode != Keys.Up)
            {
                if (TSumAvarez2.Text.Trim() == "") TSumAvarez2.Text = "0";
                TMabGT.Text = Math.Round(ClsFunction.Val(TSumAvarez2.Text.Trim()) * ClsFunction.Val(TMahT.Text) * ClsFunction.Val(TZaribGT.Text) / 100d, 0).ToString();
                if (ClsFunction.Val(TMahT.Text) * 2d > ClsFunction.Val(TSumAvarez2.Text.Trim()))
                    TMabGT.Text = ClsFunction.Val(TSumAvarez2.Text.Trim()).ToString();
                TMabAvarez3.Text = (ClsFunction.Val(TAvarezKarshenasi2.Text.Trim()) + ClsFunction.Val(TMabGT.Text)).ToString();
                TMabkol3.Text = (ClsFunction.Val(TMabAvarez3.Text.Trim()) - ClsFunction.Val(TMT3.Text)).ToString();

            }
        }
        /// <summary>
        /// Runs the same steps as TAvarezAval2_KeyUp.
        /// </summary>
        private void TAvarezPDovom2_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Enter & e.KeyCode != Keys.Down & e.KeyCode != Keys.Up)
            {
                if (TSumAvarez2.Text.Trim() == "") TSumAvarez2.Text = "0";
                TMabGT.Text = Math.Round(ClsFunction.Val(TSumAvarez2.Text.Trim()) * ClsFunction.Val(TMahT.Text) * ClsFunction.Val(TZaribGT.Text) / 100d, 0).ToString();
                if (ClsFunction.Val(TMahT.Text) * 2d > ClsFunction.Val(TSumAvarez2.Text.Trim()))
                    TMabGT.Text = ClsFunction.Val(TSumAvarez2.Text.Trim()).ToString();
                TMabAvarez3.Text = (ClsFunction.Val(TAvarezKarshenasi2.Text.Trim()) + ClsFunction.Val(TMabGT.Text)).ToString();
                TMabkol3.Text = (ClsFunction.Val(TMabAvarez3.Text.Trim()) - ClsFunction.Val(TMT3.Text)).ToString();

            }
        }
        /// <summary>
        /// Recomputes the third group from TSumAvarez3, TAvarezFazayeSabz3, TAvarezAtash3,
        /// TAvarezKarshenasi3, TzaribTazdid and TMT4, whichever box raised the event.
        /// </summary>
        private void TAvarezHamkaf3_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Enter & e.KeyCode != Keys.Down & e.KeyCode != Keys.Up)
            {
                if (TSumAvarez3.Text.Trim() == "") TSumAvarez3.Text = "0";
                // Takes TzaribTazdid as a percentage of the sum of the four inputs, rounded to a
                // whole number. Example: inputs totalling 2000 with TzaribTazdid 10 give 200.
                TMabTajdid.Text = Math.Round((ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi3.Text.Trim())) * ClsFunction.Val(TzaribTazdid.Text) / 100d, 0).ToString();
                // Adds TMabTajdid back onto the same four inputs, so it must follow the line
                // above. Continuing the example, 200 + 2000 gives 2200.
                TMabAvarez4.Text = (ClsFunction.Val(TMabTajdid.Text) + ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi3.Text.Trim())).ToString();
                // Subtracts TMT4 from the fresh total. With TMT4 at 500, the result is 1700.
                TMabkol4.Text = (ClsFunction.Val(TMabAvarez4.Text.Trim()) - ClsFunction.Val(TMT4.Text)).ToString();
            }
        }
        /// <summary>
        /// Runs the same calculation as TAvarezHamkaf3_KeyUp.
        /// </summary>
        private void TAvarezAval3_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Enter & e.KeyCode != Keys.Down & e.KeyCode != Keys.Up)
            {
                if (TSumAvarez3.Text.Trim() == "") TSumAvarez3.Text = "0";
                TMabTajdid.Text = Math.Round((ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi3.Text.Trim())) * ClsFunction.Val(TzaribTazdid.Text) / 100d, 0).ToString();
                TMabAvarez4.Text = (ClsFunction.Val(TMabTajdid.Text) + ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi3.Text.Trim())).ToString();
                TMabkol4.Text = (ClsFunction.Val(TMabAvarez4.Text.Trim()) - ClsFunction.Val(TMT4.Text)).ToString();
            }
        }
        /// <summary>
        /// Runs the same calculation as TAvarezHamkaf3_KeyUp.
        /// </summary>
        private void TAvarezPAval3_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Enter & e.KeyCode != Keys.Down & e.KeyCode != Keys.Up)
            {
                if (TSumAvarez3.Text.Trim() == "") TSumAvarez3.Text = "0";
                TMabTajdid.Text = Math.Round((ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi3.Text.Trim())) * ClsFunction.Val(TzaribTazdid.Text) / 100d, 0).ToString();
                TMabAvarez4.Text = (ClsFunction.Val(TMabTajdid.Text) + ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi3.Text.Trim())).ToString();
                TMabkol4.Text = (ClsFunction.Val(TMabAvarez4.Text.Trim()) - ClsFunction.Val(TMT4.Text)).ToString();
            }
        }
        /// <summary>
        /// Runs the same calculation as TAvarezHamkaf3_KeyUp.
        /// </summary>
        private void TAvarezDovom3_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Enter & e.KeyCode != Keys.Down & e.KeyCode != Keys.Up)
            {
                if (TSumAvarez3.Text.Trim() == "") TSumAvarez3.Text = "0";
                TMabTajdid.Text = Math.Round((ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi3.Text.Trim())) * ClsFunction.Val(TzaribTazdid.Text) / 100d, 0).ToString();
                TMabAvarez4.Text = (ClsFunction.Val(TMabTajdid.Text) + ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi3.Text.Trim())).ToString();
                TMabkol4.Text = (ClsFunction.Val(TMabAvarez4.Text.Trim()) - ClsFunction.Val(TMT4.Text)).ToString();
            }
        }
        /// <summary>
        /// Runs the same calculation as TAvarezHamkaf3_KeyUp.
        /// </summary>
        private void TAvarezPDovom3_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Enter & e.KeyCode != Keys.Down & e.KeyCode != Keys.Up)
            {
                if (TSumAvarez3.Text.Trim() == "") TSumAvarez3.Text = "0";
                TMabTajdid.Text = Math.Round((ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi3.Text.Trim())) * ClsFunction.Val(TzaribTazdid.Text) / 100d, 0).ToString();
                TMabAvarez4.Text = (ClsFunction.Val(TMabTajdid.Text) + ClsFunction.Val(TSumAvarez3.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz3.Text.Trim()) + ClsFunction.Val(TAvarezAtash3.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi3.Text.Trim())).ToString();
                TMabkol4.Text = (ClsFunction.Val(TMabAvarez4.Text.Trim()) - ClsFunction.Val(TMT4.Text)).ToString();
            }
        }
    }
}
