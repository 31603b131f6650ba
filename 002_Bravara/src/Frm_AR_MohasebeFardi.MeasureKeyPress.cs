/*
 * Handles keys for the form's numeric text boxes: one KeyUp handler recomputes a chain of derived
 * amounts, and seventeen KeyPress handlers filter typed characters. Each KeyPress handler runs a
 * fixed sequence of tests on its own box and refuses a key by setting e.Handled to true. No step
 * sets it back to false, so a later test can add a refusal but never lift one. Together the tests
 * cap the length and the value, allow one decimal point with at most two characters after it, and,
 * in fourteen handlers, refuse a key that would make the value read as zero.
 */
using System;
using System.IO.Compression;
using System.ServiceModel;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using DevComponents.DotNetBar.Controls;
using Janus.Windows.GridEX;
using Janus.Windows.GridEX.EditControls;
using Janus.Windows.Ribbon;
using Janus.Windows.UI.CalendarCombo;
using Janus.Windows.UI.Dock;
using Janus.Windows.UI.Tab;
using Microsoft.Office.Interop.Word;
using System.Data.Odbc;
using System.Data.OleDb;
using CrystalDecisions.Shared;
using CrystalDecisions.CrystalReports.Engine;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// TMahT, TMabGT, TZaribGT, TSumAvarez2, TMabkol3, TMT3, TMabAvarez3 and TAvarezKarshenasi2
        /// are the boxes TZaribGT_KeyUp uses. It writes TMabGT, TMabAvarez3, TMabkol3 and, when
        /// blank, TSumAvarez2, and only reads the rest.
        /// </summary>
        internal fensaro.TextboxX_fensaroAll TMahT;
        internal fensaro.TextboxX_fensaroAll TMabGT;
        internal fensaro.TextboxX_fensaroAll TZaribGT;
        internal fensaro.TextboxX_fensaroAll TSumAvarez2;
        internal fensaro.TextboxX_fensaroAll TMabkol3;
        internal fensaro.TextboxX_fensaroAll TMT3;
        internal fensaro.TextboxX_fensaroAll TMabAvarez3;
        internal fensaro.TextboxX_fensaroAll TAvarezKarshenasi2;
        /// <summary>
        /// TMasahatK3 and every box declared after it has a KeyPress handler of the same name below
        /// that filters typed keys.
        /// </summary>
        internal fensaro.TextboxX_fensaroAll TMasahatK3;
        internal fensaro.TextboxX_fensaroAll TZirBana;
        internal fensaro.TextboxX_fensaroAll TMsG;
        internal fensaro.TextboxX_fensaroAll TTolG;
        internal fensaro.TextboxX_fensaroAll TArzG;
        internal fensaro.TextboxX_fensaroAll TMsV;
        internal fensaro.TextboxX_fensaroAll TMSF;
        internal fensaro.TextboxX_fensaroAll TMST;
        internal fensaro.TextboxX_fensaroAll TMasAyan;
        internal fensaro.TextboxX_fensaroAll TMArse;
        internal fensaro.TextboxX_fensaroAll TMTon;
        internal fensaro.TextboxX_fensaroAll TMMokab;
        /// <summary>
        /// TZekhamath, TArzh and TTolh are the three boxes whose handlers have no zero-value test;
        /// the other fourteen handlers apply one.
        /// </summary>
        internal fensaro.TextboxX_fensaroAll TZekhamath;
        internal fensaro.TextboxX_fensaroAll TArzh;
        internal fensaro.TextboxX_fensaroAll TTolh;
        internal fensaro.TextboxX_fensaroAll TArzD;
        internal fensaro.TextboxX_fensaroAll TMabTon;

        /// <summary>
        /// Runs the whole computation on each key release in TZaribGT, so the results follow the
        /// factor as it is typed. The steps must stay in this order because each later box is
        /// computed from text just written to an earlier one.
        /// </summary>
        private void TZaribGT_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            // A blank TSumAvarez2 is filled with "0" before the formulas read it, so the box is
            // never left empty after a recalculation.
            if (TSumAvarez2.Text.Trim() == "")
                TSumAvarez2.Text = "0";
            // Multiplies the three values, divides by 100 and rounds to a whole number; Math.Round
            // with no mode rounds halves to even. Example: TSumAvarez2 1000, TMahT 3 and TZaribGT
            // 10 give 1000*3*10/100 = 300.
            TMabGT.Text = Math.Round(ClsFunction.Val(TSumAvarez2.Text.Trim()) * ClsFunction.Val(TMahT.Text) * ClsFunction.Val(TZaribGT.Text) / 100.0, 0).ToString();
            // When twice TMahT exceeds TSumAvarez2, the product is dropped and TMabGT takes
            // TSumAvarez2 itself. With 1000 and TMahT 600, 1200 > 1000, so TMabGT becomes 1000
            // whatever the factor; with TMahT 3, 6 < 1000 and the 300 stays.
            if (ClsFunction.Val(TMahT.Text) * 2 > ClsFunction.Val(TSumAvarez2.Text.Trim()))
                TMabGT.Text = ClsFunction.Val(TSumAvarez2.Text.Trim()).ToString();
            // Reads TMabGT back from its text, so it uses the rounded or replaced value.
            // Continuing the example, TAvarezKarshenasi2 of 200 gives 200 + 300 = 500.
            TMabAvarez3.Text = (ClsFunction.Val(TAvarezKarshenasi2.Text.Trim()) + ClsFunction.Val(TMabGT.Text)).ToString();
            // With TMT3 at 50 the example ends at 500 - 50 = 450. A negative difference is written
            // as it is.
            TMabkol3.Text = (ClsFunction.Val(TMabAvarez3.Text.Trim()) - ClsFunction.Val(TMT3.Text)).ToString();
        }

        /// <summary>
        /// Filters keys for TTolh. The checks run one after another, and any of them can refuse the
        /// key. This handler has no zero-value test.
        /// </summary>
        private void TTolh_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Ten or more characters after trimming block every key except backspace. The length
            // comes from the whole current text, so a key that would replace a selection in such a
            // box is refused too.
            if (TTolh.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {

                // When the whole text is selected, a digit replaces it here instead of through the
                // box's own key handling. The key is marked handled, the text becomes that one
                // digit and the caret moves after it. An empty box also matches, because both
                // lengths are 0, so the first digit typed into an empty box is written by this
                // branch.
                if (TTolh.SelectedText.Length == TTolh.Text.Length & char.IsDigit(e.KeyChar))
                {
                    // Handled keeps the key from being inserted a second time after the text has
                    // been set.
                    e.Handled = true;
                    TTolh.Text = e.KeyChar.ToString();
                    TTolh.SelectionStart = TTolh.Text.Length;
                }
                // The limit is tested with the key placed at the caret, so "100000" followed by
                // "1" is refused because 1000001 exceeds 1000000.
                if (ClsFunction.Val(TTolh.Text.Remove(TTolh.SelectionStart, TTolh.SelectionLength).Insert(TTolh.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;
                // A second point is refused once the text holds one, even when the existing point
                // lies inside the selection the key would replace.
                if (TTolh.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                // No test refuses letters by name. Whether a letter gets through rests on how
                // ClsFunction.Val reads the candidate text in the limit test above.
                int dotIndex;
                string decimals;
                // Finds the fraction part after the point. The empty catch keeps a failed
                // substring from stopping the keystroke, and decimals then stays empty.
                dotIndex = TTolh.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TTolh.Text.Trim().Substring(dotIndex + 1, (TTolh.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                // Once two characters follow the point, every non-backspace key is refused
                // wherever the caret is. So "12.34" takes no more input, not even a digit typed
                // before the point, while "12.3" still accepts one more digit.
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Same filter as TTolh_KeyPress, applied to TArzh and also without the zero-value test.
        /// </summary>
        private void TArzh_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Trim means surrounding spaces do not count toward the ten-character cap.
            if (TArzh.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {

                // The replace branch only handles digits. A "." typed over a full selection goes
                // on to the later tests and is inserted by the box as usual if none of them
                // refuses it.
                if (TArzh.SelectedText.Length == TArzh.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TArzh.Text = e.KeyChar.ToString();
                    TArzh.SelectionStart = TArzh.Text.Length;
                }
                // The value is tested with the key placed at the caret.
                if (ClsFunction.Val(TArzh.Text.Remove(TArzh.SelectionStart, TArzh.SelectionLength).Insert(TArzh.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;
                if (TArzh.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                // dotIndex is taken from the trimmed text, the same string the substring below is
                // cut from, so both agree on positions.
                dotIndex = TArzh.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TArzh.Text.Trim().Substring(dotIndex + 1, (TArzh.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                // Backspace is the only key exempt from this test, so deleting a decimal character
                // is the way to make the box accept keys again.
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Filter for TZekhamath, step for step the same as TTolh_KeyPress, including the absent
        /// zero-value test.
        /// </summary>
        private void TZekhamath_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TZekhamath.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {

                if (TZekhamath.SelectedText.Length == TZekhamath.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TZekhamath.Text = e.KeyChar.ToString();
                    TZekhamath.SelectionStart = TZekhamath.Text.Length;
                }
                // Worked case: text "999999" with the caret at the end and key "5" gives
                // "9999995", above 1000000, so the key is refused. With "99999" the result
                // "999995" passes.
                if (ClsFunction.Val(TZekhamath.Text.Remove(TZekhamath.SelectionStart, TZekhamath.SelectionLength).Insert(TZekhamath.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;
                if (TZekhamath.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                dotIndex = TZekhamath.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TZekhamath.Text.Trim().Substring(dotIndex + 1, (TZekhamath.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                // Example: "0.5" followed by "7" passes because only one character follows the
                // point, giving "0.57"; a following "1" is then refused.
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Filter for TMMokab. It adds a zero-value test as a second branch, so a key refused there
        /// skips every remaining test.
        /// </summary>
        private void TMMokab_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TMMokab.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TMMokab.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                // The zero test appends the key to the end of the trimmed text, ignoring caret and
                // selection. It refuses any non-backspace key for which ClsFunction.Val reads the
                // result as zero. If Val reads "0" as zero, a 0 typed into an empty box is refused
                // here.
                e.Handled = true;
            }
            else
            {

                // Reached only when both the length test and the zero test let the key through.
                if (TMMokab.SelectedText.Length == TMMokab.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TMMokab.Text = e.KeyChar.ToString();
                    TMMokab.SelectionStart = TMMokab.Text.Length;
                }
                // Unlike the zero test, this limit test first removes the selection and then
                // places the key at the caret. With "250" and the "5" selected, typing 9 checks
                // "290".
                if (ClsFunction.Val(TMMokab.Text.Remove(TMMokab.SelectionStart, TMMokab.SelectionLength).Insert(TMMokab.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;

                if (TMMokab.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                dotIndex = TMMokab.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TMMokab.Text.Trim().Substring(dotIndex + 1, (TMMokab.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Filter for TMTon, step for step the same as TMMokab_KeyPress.
        /// </summary>
        private void TMTon_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TMTon.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TMTon.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                // The zero test looks at the whole text plus the key. So it judges the value the
                // box will show only when the caret is at the end and nothing is selected.
                e.Handled = true;
            }
            else
            {

                // A backspace or a point typed over a full selection never enters this branch,
                // because char.IsDigit is false for both.
                if (TMTon.SelectedText.Length == TMTon.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TMTon.Text = e.KeyChar.ToString();
                    TMTon.SelectionStart = TMTon.Text.Length;
                }
                if (ClsFunction.Val(TMTon.Text.Remove(TMTon.SelectionStart, TMTon.SelectionLength).Insert(TMTon.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;

                if (TMTon.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                dotIndex = TMTon.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TMTon.Text.Trim().Substring(dotIndex + 1, (TMTon.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                // Text set from code with more decimals, such as "3.125", is not shortened here;
                // it only blocks further non-backspace keys.
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Filter for TMabTon, matching the other zero-tested handlers.
        /// </summary>
        private void TMabTon_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TMabTon.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TMabTon.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                // Backspace is exempt from the zero test, so the box can be cleared down to empty
                // even though the remaining value would read as zero.
                e.Handled = true;
            }
            else
            {

                if (TMabTon.SelectedText.Length == TMabTon.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TMabTon.Text = e.KeyChar.ToString();
                    TMabTon.SelectionStart = TMabTon.Text.Length;
                }
                // Only a value above 1000000 is refused, so exactly 1000000 passes.
                if (ClsFunction.Val(TMabTon.Text.Remove(TMabTon.SelectionStart, TMabTon.SelectionLength).Insert(TMabTon.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;

                if (TMabTon.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                dotIndex = TMabTon.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TMabTon.Text.Trim().Substring(dotIndex + 1, (TMabTon.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Filter for TMArse, with the same steps as the other zero-tested handlers.
        /// </summary>
        private void TMArse_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TMArse.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TMArse.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {

                if (TMArse.SelectedText.Length == TMArse.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TMArse.Text = e.KeyChar.ToString();
                    TMArse.SelectionStart = TMArse.Text.Length;
                }
                // The candidate is built from the untrimmed text, because SelectionStart counts
                // positions in the text as displayed; the result is trimmed only afterwards.
                if (ClsFunction.Val(TMArse.Text.Remove(TMArse.SelectionStart, TMArse.SelectionLength).Insert(TMArse.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;

                // IndexOf finds a point anywhere, so "." is refused even when the caret sits
                // before the existing point.
                if (TMArse.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                dotIndex = TMArse.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TMArse.Text.Trim().Substring(dotIndex + 1, (TMArse.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Filter for TMasAyan, same steps as TMMokab_KeyPress.
        /// </summary>
        private void TMasAyan_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TMasAyan.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TMasAyan.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {

                // The full-selection test compares the length of SelectedText with the untrimmed
                // Text. A selection that leaves out a trailing space therefore does not count as
                // full.
                if (TMasAyan.SelectedText.Length == TMasAyan.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TMasAyan.Text = e.KeyChar.ToString();
                    TMasAyan.SelectionStart = TMasAyan.Text.Length;
                }
                if (ClsFunction.Val(TMasAyan.Text.Remove(TMasAyan.SelectionStart, TMasAyan.SelectionLength).Insert(TMasAyan.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;

                if (TMasAyan.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                dotIndex = TMasAyan.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TMasAyan.Text.Trim().Substring(dotIndex + 1, (TMasAyan.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                // Counts the characters after the point in the trimmed text. "8.0" has one, so a
                // second decimal is still allowed.
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Filter for TMST, same steps as the other zero-tested handlers.
        /// </summary>
        private void TMST_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TMST.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TMST.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                // Both parts of the zero condition use the non-short-circuit &. So ClsFunction.Val
                // runs on every key, backspace included, before the backspace exemption takes
                // effect.
                e.Handled = true;
            }
            else
            {

                if (TMST.SelectedText.Length == TMST.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TMST.Text = e.KeyChar.ToString();
                    TMST.SelectionStart = TMST.Text.Length;
                }
                // Example: text "12" with the caret between the digits and key "5" checks "152".
                if (ClsFunction.Val(TMST.Text.Remove(TMST.SelectionStart, TMST.SelectionLength).Insert(TMST.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;

                if (TMST.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                dotIndex = TMST.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TMST.Text.Trim().Substring(dotIndex + 1, (TMST.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Filter for TMSF, same steps as the other zero-tested handlers.
        /// </summary>
        private void TMSF_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TMSF.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TMSF.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {

                if (TMSF.SelectedText.Length == TMSF.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TMSF.Text = e.KeyChar.ToString();
                    // Putting the caret after the single digit lets the next key extend the number
                    // instead of landing in front of it.
                    TMSF.SelectionStart = TMSF.Text.Length;
                }
                if (ClsFunction.Val(TMSF.Text.Remove(TMSF.SelectionStart, TMSF.SelectionLength).Insert(TMSF.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;

                if (TMSF.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                dotIndex = TMSF.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TMSF.Text.Trim().Substring(dotIndex + 1, (TMSF.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Filter for TMsV, same steps as the other zero-tested handlers.
        /// </summary>
        private void TMsV_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TMsV.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TMsV.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {

                if (TMsV.SelectedText.Length == TMsV.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TMsV.Text = e.KeyChar.ToString();
                    TMsV.SelectionStart = TMsV.Text.Length;
                }
                if (ClsFunction.Val(TMsV.Text.Remove(TMsV.SelectionStart, TMsV.SelectionLength).Insert(TMsV.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;

                // As in every handler, this test only sets Handled to true. A key already refused
                // above stays refused whatever this test finds.
                if (TMsV.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                dotIndex = TMsV.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TMsV.Text.Trim().Substring(dotIndex + 1, (TMsV.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Filter for TArzG, same steps as the other zero-tested handlers.
        /// </summary>
        private void TArzG_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TArzG.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TArzG.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {

                if (TArzG.SelectedText.Length == TArzG.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TArzG.Text = e.KeyChar.ToString();
                    TArzG.SelectionStart = TArzG.Text.Length;
                }
                if (ClsFunction.Val(TArzG.Text.Remove(TArzG.SelectionStart, TArzG.SelectionLength).Insert(TArzG.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;

                // Example: "4.2" with "." typed anywhere is refused here, while "42" accepts the
                // point and becomes "42." if no other test refuses it.
                if (TArzG.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                dotIndex = TArzG.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TArzG.Text.Trim().Substring(dotIndex + 1, (TArzG.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }               
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Filter for TTolG, same steps as the other zero-tested handlers.
        /// </summary>
        private void TTolG_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TTolG.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TTolG.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {

                if (TTolG.SelectedText.Length == TTolG.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TTolG.Text = e.KeyChar.ToString();
                    TTolG.SelectionStart = TTolG.Text.Length;
                }
                // Example: "100000.0" with the caret at the end and key "1" checks "100000.01",
                // which is not above the limit, so the value test lets it pass.
                if (ClsFunction.Val(TTolG.Text.Remove(TTolG.SelectionStart, TTolG.SelectionLength).Insert(TTolG.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;

                if (TTolG.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                dotIndex = TTolG.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TTolG.Text.Trim().Substring(dotIndex + 1, (TTolG.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Filter for TMsG, same steps as the other zero-tested handlers.
        /// </summary>
        private void TMsG_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TMsG.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TMsG.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {

                if (TMsG.SelectedText.Length == TMsG.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TMsG.Text = e.KeyChar.ToString();
                    TMsG.SelectionStart = TMsG.Text.Length;
                }
                // The inserted key is the raw character, so for backspace the candidate contains a
                // "\b" character rather than having one character removed.
                if (ClsFunction.Val(TMsG.Text.Remove(TMsG.SelectionStart, TMsG.SelectionLength).Insert(TMsG.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;

                if (TMsG.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                dotIndex = TMsG.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TMsG.Text.Trim().Substring(dotIndex + 1, (TMsG.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Filter for TArzD, same steps as the other zero-tested handlers.
        /// </summary>
        private void TArzD_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TArzD.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TArzD.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {

                if (TArzD.SelectedText.Length == TArzD.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TArzD.Text = e.KeyChar.ToString();
                    TArzD.SelectionStart = TArzD.Text.Length;
                }
                if (ClsFunction.Val(TArzD.Text.Remove(TArzD.SelectionStart, TArzD.SelectionLength).Insert(TArzD.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;

                if (TArzD.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                dotIndex = TArzD.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TArzD.Text.Trim().Substring(dotIndex + 1, (TArzD.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                // The decimal test runs even when an earlier test already refused the key; it can
                // only confirm that refusal.
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Filter for TZirBana, same steps as the other zero-tested handlers.
        /// </summary>
        private void TZirBana_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TZirBana.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TZirBana.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {

                if (TZirBana.SelectedText.Length == TZirBana.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TZirBana.Text = e.KeyChar.ToString();
                    TZirBana.SelectionStart = TZirBana.Text.Length;
                }
                // The limit applies to the value after the key would be placed, not to the current
                // one. A box already above 1000000 through code therefore refuses every key that
                // keeps it above, including digits typed after the point.
                if (ClsFunction.Val(TZirBana.Text.Remove(TZirBana.SelectionStart, TZirBana.SelectionLength).Insert(TZirBana.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;

                if (TZirBana.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                dotIndex = TZirBana.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TZirBana.Text.Trim().Substring(dotIndex + 1, (TZirBana.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }

        }

        /// <summary>
        /// Filter for TMasahatK3, same steps as the other zero-tested handlers.
        /// </summary>
        private void TMasahatK3_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TMasahatK3.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TMasahatK3.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {

                if (TMasahatK3.SelectedText.Length == TMasahatK3.Text.Length & char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TMasahatK3.Text = e.KeyChar.ToString();
                    TMasahatK3.SelectionStart = TMasahatK3.Text.Length;
                }
                if (ClsFunction.Val(TMasahatK3.Text.Remove(TMasahatK3.SelectionStart, TMasahatK3.SelectionLength).Insert(TMasahatK3.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;

                if (TMasahatK3.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;

                int dotIndex;
                string decimals;
                dotIndex = TMasahatK3.Text.Trim().IndexOf(".");

                decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TMasahatK3.Text.Trim().Substring(dotIndex + 1, (TMasahatK3.Text.Trim().Length) - dotIndex - 1);
                }
                catch
                {
                }
                // Example: "60.25" refuses any further non-backspace key, and after one backspace
                // "60.2" accepts a single new decimal.
                if (e.KeyChar.ToString() != "\b" && decimals.Length > 1)
                {
                    e.Handled = true;
                }
            }
        }
    }
}
