/*
 * Filters keystrokes for seven numeric text boxes (TDT16 to TDT19 and TDT21 to TDT23) and puts the
 * form back into its starting state. Each box is paired with the TMabAvarez field of the same
 * number, and while that field reads zero the box takes no keys at all. Otherwise a key is dropped
 * by setting e.Handled when the value would pass 100, when it is a second dot, or when it would
 * add too many digits after the dot. The handlers share no state beyond the controls they read.
 * Reset hides a fixed set of tabs and readies TAvarez for new input.
 */
using fensaro;
using DevComponents.DotNetBar;
using System;
using System.Data.OleDb;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Runs before the character reaches TDT16, and setting e.Handled drops it. After the first
        /// gate there is no early exit, so any of the later checks can still reject the key.
        /// </summary>
        private void TDT16_KeyPress(object sender, KeyPressEventArgs e)
        {
            // A zero in TMabAvarez16 locks TDT16. Every key, backspace included, is swallowed, and
            // the return skips the remaining checks.
            if (ClsFunction.Val(TMabAvarez16.Text.Trim()) == 0.0)
            {
                e.Handled = true;
                return;
            }
            // When the whole text is selected, a digit replaces it directly and the caret moves to
            // the end. For example, "75" fully selected plus "3" gives "3". The checks below then
            // read this replaced text.
            if (TDT16.SelectedText.Length == TDT16.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TDT16.Text = e.KeyChar.ToString();
                TDT16.SelectionStart = TDT16.Text.Length;
            }
            // The 100 cap checks the text as it would read with the key placed at the caret. For
            // example, "10" plus "5" gives 105, which is rejected.
            if (ClsFunction.Val(TDT16.Text.Remove(TDT16.SelectionStart, TDT16.SelectionLength).Insert(TDT16.SelectionStart, e.KeyChar.ToString()).Trim()) > 100.0)
            {
                e.Handled = true;
            }
            // Only one decimal point is allowed, so a dot typed while the text already has one is
            // dropped.
            if (TDT16.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".")
            {
                e.Handled = true;
            }
            // The dot's index equals the number of digits before it. With the dot at index 2, the
            // trimmed text plus the key may be at most 6 characters, so "12.345" is accepted and a
            // fourth decimal is rejected. With the dot at index 1 the limit is 4, so "1.23" is the
            // longest. A dot anywhere else, or no dot, sets no limit. The length counts the whole
            // text wherever the caret sits, and backspace is exempt so digits can still be
            // deleted.
            int NoghtaLocation = TDT16.Text.Trim().IndexOf(".");
            if (e.KeyChar.ToString() != "\b" && (((TDT16.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2) | ((TDT16.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1)))
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Same filter as TDT16_KeyPress, applied to TDT17 and gated by TMabAvarez17.
        /// </summary>
        private void TDT17_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez17.Text.Trim()) == 0.0)
            {
                e.Handled = true;
                return;
            }
            if (TDT17.SelectedText.Length == TDT17.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TDT17.Text = e.KeyChar.ToString();
                TDT17.SelectionStart = TDT17.Text.Length;
            }
            if (ClsFunction.Val(TDT17.Text.Remove(TDT17.SelectionStart, TDT17.SelectionLength).Insert(TDT17.SelectionStart, e.KeyChar.ToString()).Trim()) > 100.0)
            {
                e.Handled = true;
            }
            if (TDT17.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".")
            {
                e.Handled = true;
            }
            int NoghtaLocation = TDT17.Text.Trim().IndexOf(".");
            if (e.KeyChar.ToString() != "\b" && (((TDT17.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2) | ((TDT17.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1)))
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Same filter as TDT16_KeyPress, applied to TDT18 and gated by TMabAvarez18.
        /// </summary>
        private void TDT18_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez18.Text.Trim()) == 0.0)
            {
                e.Handled = true;
                return;
            }
            if (TDT18.SelectedText.Length == TDT18.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TDT18.Text = e.KeyChar.ToString();
                TDT18.SelectionStart = TDT18.Text.Length;
            }
            // The value is taken as it would read with the selection replaced by the key, so "99"
            // with "9" selected plus "5" gives 95 and passes.
            if (ClsFunction.Val(TDT18.Text.Remove(TDT18.SelectionStart, TDT18.SelectionLength).Insert(TDT18.SelectionStart, e.KeyChar.ToString()).Trim()) > 100.0)
            {
                e.Handled = true;
            }
            if (TDT18.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".")
            {
                e.Handled = true;
            }
            int NoghtaLocation = TDT18.Text.Trim().IndexOf(".");
            if (e.KeyChar.ToString() != "\b" && (((TDT18.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2) | ((TDT18.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1)))
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Same filter as TDT16_KeyPress, applied to TDT19 and gated by TMabAvarez19.
        /// </summary>
        private void TDT19_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez19.Text.Trim()) == 0.0)
            {
                e.Handled = true;
                return;
            }
            if (TDT19.SelectedText.Length == TDT19.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TDT19.Text = e.KeyChar.ToString();
                TDT19.SelectionStart = TDT19.Text.Length;
            }
            if (ClsFunction.Val(TDT19.Text.Remove(TDT19.SelectionStart, TDT19.SelectionLength).Insert(TDT19.SelectionStart, e.KeyChar.ToString()).Trim()) > 100.0)
            {
                e.Handled = true;
            }
            if (TDT19.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".")
            {
                e.Handled = true;
            }
            int NoghtaLocation = TDT19.Text.Trim().IndexOf(".");
            if (e.KeyChar.ToString() != "\b" && (((TDT19.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2) | ((TDT19.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1)))
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Same filter as TDT16_KeyPress, applied to TDT21 and gated by TMabAvarez21.
        /// </summary>
        private void TDT21_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez21.Text.Trim()) == 0.0)
            {
                e.Handled = true;
                return;
            }
            if (TDT21.SelectedText.Length == TDT21.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TDT21.Text = e.KeyChar.ToString();
                TDT21.SelectionStart = TDT21.Text.Length;
            }
            if (ClsFunction.Val(TDT21.Text.Remove(TDT21.SelectionStart, TDT21.SelectionLength).Insert(TDT21.SelectionStart, e.KeyChar.ToString()).Trim()) > 100.0)
            {
                e.Handled = true;
            }
            if (TDT21.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".")
            {
                e.Handled = true;
            }
            int NoghtaLocation = TDT21.Text.Trim().IndexOf(".");
            if (e.KeyChar.ToString() != "\b" && (((TDT21.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2) | ((TDT21.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1)))
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Same filter as TDT16_KeyPress, applied to TDT22 and gated by TMabAvarez22.
        /// </summary>
        private void TDT22_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez22.Text.Trim()) == 0.0)
            {
                e.Handled = true;
                return;
            }
            if (TDT22.SelectedText.Length == TDT22.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TDT22.Text = e.KeyChar.ToString();
                TDT22.SelectionStart = TDT22.Text.Length;
            }
            if (ClsFunction.Val(TDT22.Text.Remove(TDT22.SelectionStart, TDT22.SelectionLength).Insert(TDT22.SelectionStart, e.KeyChar.ToString()).Trim()) > 100.0)
            {
                e.Handled = true;
            }
            if (TDT22.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".")
            {
                e.Handled = true;
            }
            int NoghtaLocation = TDT22.Text.Trim().IndexOf(".");
            // With "5.12" the dot is at index 1, so a fourth character after the dot would make
            // length 5, which is over the limit of 4 and is rejected.
            if (e.KeyChar.ToString() != "\b" && (((TDT22.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2) | ((TDT22.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1)))
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Same filter as TDT16_KeyPress, applied to TDT23 and gated by TMabAvarez23.
        /// </summary>
        private void TDT23_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez23.Text.Trim()) == 0.0)
            {
                e.Handled = true;
                return;
            }
            if (TDT23.SelectedText.Length == TDT23.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TDT23.Text = e.KeyChar.ToString();
                TDT23.SelectionStart = TDT23.Text.Length;
            }
            if (ClsFunction.Val(TDT23.Text.Remove(TDT23.SelectionStart, TDT23.SelectionLength).Insert(TDT23.SelectionStart, e.KeyChar.ToString()).Trim()) > 100.0)
            {
                e.Handled = true;
            }
            if (TDT23.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".")
            {
                e.Handled = true;
            }
            int NoghtaLocation = TDT23.Text.Trim().IndexOf(".");
            if (e.KeyChar.ToString() != "\b" && (((TDT23.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2) | ((TDT23.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1)))
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Returns the form to the state where a new TAvarez value can be entered. It only touches
        /// tab visibility, the label caption, TDeh, TAvarez and buttonX2, and leaves the TDT boxes
        /// as they are.
        /// </summary>
        public void Reset()
        {
            // ClsFunction.code_dy must be at least two characters long, because Substring(0, 2)
            // throws ArgumentOutOfRangeException otherwise. Only codes starting with "26" change
            // the caption of labelX142.
            if (ClsFunction.code_dy.Substring(0, 2) == "26")
            {
                labelX142.Text = "مساحت عرصه";
            }
            // These 23 tab items start hidden. Nothing here shows them again, so whatever reveals
            // them must run after Reset.
            tabItem3.Visible = false;
            tabItem2.Visible = false;
            tabItem5.Visible = false;
            tabItem6.Visible = false;
            tabItem9.Visible = false;
            tabItem11.Visible = false;
            tabItem12.Visible = false;
            tabItem13.Visible = false;
            tabItem14.Visible = false;
            tabItem19.Visible = false;
            tabItem23.Visible = false;
            tabItem25.Visible = false;
            tabItem27.Visible = false;
            tabItem29.Visible = false;
            tabItem31.Visible = false;
            tabItem32.Visible = false;
            tabItem21.Visible = false;
            tabItem22.Visible = false;
            tabItem35.Visible = false;
            tabItem39.Visible = false;
            tabItem41.Visible = false;
            tabItem45.Visible = false;
            tabItem50.Visible = false;
            // TDeh is refilled from the shared ClsFunction.Name_dy rather than kept from the
            // previous entry.
            TDeh.Text = ClsFunction.Name_dy;
            TAvarez.Text = "";
            // The Tag is reset to the string "0" together with the empty text, so code reading the
            // Tag sees no earlier selection.
            TAvarez.Tag = "0";
            TAvarez.Enabled = true;
            buttonX2.Enabled = true;
            // Focus comes last because a disabled control cannot take focus, and TAvarez is
            // enabled just above.
            TAvarez.Focus();
        }
    }
}
