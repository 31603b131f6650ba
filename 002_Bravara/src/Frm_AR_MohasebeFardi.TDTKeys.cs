/*
 * Keeps each row's percentage box (TDT) in step with its amount boxes on this form. The KeyPress
 * handlers for rows 5 to 15 filter keystrokes so a percentage stays at or below 100 with a short
 * fractional part, and refuse all input while the row's TMabAvarez amount is zero. The KeyUp
 * handlers for rows 15 to 23 turn the percentage into a rounded deduction (TMT) and the remainder
 * (TMabkol). Row 15 also adds a rate read from the database on top of the remainder. KeyPress runs
 * before a character enters the text and KeyUp after, so the KeyUp math reads the text that
 * results.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Forms;
using System.Data.OleDb;
using Janus.Windows.GridEX;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {


        /// <summary>
        /// Recalculates row 15 on every key release: TMT15 is TDT15 percent of TMabAvarez15,
        /// rounded by Math.Round, and TMabkol15 is what remains. Example: amount 2000 at 10 percent
        /// gives a deduction of 200 and a remainder of 1800. A rate is then looked up and charged
        /// on that remainder.
        /// </summary>
        private void TDT15_KeyUp(object sender, KeyEventArgs e)
        {

            TMT15.Text = Math.Round(ClsFunction.Val(TDT15.Text.Trim()) * ClsFunction.Val(TMabAvarez15.Text.Trim()) / 100).ToString();
            TMabkol15.Text = (ClsFunction.Val(TMabAvarez15.Text.Trim()) - ClsFunction.Val(TMT15.Text)).ToString();
            // A negative remainder means the percentage was above 100. For example, 120 percent of
            // 1000 gives 1200 and a remainder of -200. The percentage is then emptied and both
            // boxes are worked out again from the cleared text.
            if (ClsFunction.Val(TMabkol15.Text.Trim()) < 0)
            {
                TDT15.Text = "";
                TMT15.Text = Math.Round(ClsFunction.Val(TDT15.Text.Trim()) * ClsFunction.Val(TMabAvarez15.Text.Trim()) / 100).ToString();
                TMabkol15.Text = (ClsFunction.Val(TMabAvarez15.Text.Trim()) - ClsFunction.Val(TMT15.Text)).ToString();
            }

              // MB is the remainder after the deduction, the base that the rate below is charged
              // on.
              double MB = Math.Round(ClsFunction.Val(TMabkol15.Text));
          
            DataTable dtgen = new DataTable();
            // maliat stays 0 unless both lookups find a row; TMabArzesh15 then shows 0 and
            // TMabkolN15 equals MB.
            double maliat = 0;
            // The rate applies only if the item whose Id is TAvarez.Tag is marked with Arzesh 1
            // for the current code_dy. ToString is called on Tag, so Tag must be set before a key
            // is released in TDT15.
            dtgen = ClsFunction.FunQry(false, " select Name from Table_AR_M_Avarez  where Arzesh='1' and  Id='" + TAvarez.Tag.ToString().Replace("'", "''") + "' " + "and code_dy='" + ClsFunction.code_dy + "' ");
            if (dtgen.Rows.Count > 0)
            {
                // Single quotes are doubled so the date text stays one SQL string literal; the
                // same date bounds both ends of the range test below.
                string dateText = TDate15.Text.Replace("'", "''");
                // Looks for a setting whose date_as to date_ta range contains the row 15 date and
                // whose five code columns, trimmed and joined with '/', equal code_dy.
                dtgen = ClsFunction.FunQry(false, " SELECT malyat,avarez  from arzesh_seting  where  date_as <='" + dateText + "' and   date_ta >='" + dateText + "'  and    rtrim( ltrim(code_a))+'/'+ rtrim(ltrim(code_sh))+'/'+ rtrim(ltrim(code_b)) +'/'+ rtrim(ltrim(code_da)) +'/'+ rtrim(ltrim(code_dy))  ='" + ClsFunction.code_dy + "' ");
                // Only the first matching row counts, and its malyat and avarez values are added;
                // for example, 6 and 3 give a rate of 9.
                if (dtgen.Rows.Count > 0)
                    maliat = ClsFunction.Val(dtgen.Rows[0][0].ToString()) + ClsFunction.Val(dtgen.Rows[0][1].ToString());
            }
        
            // Example: MB 1800 with a rate of 9 gives Math.Round(162) = 162 here and 1962 in
            // TMabkolN15. The next line works out the rounded charge again instead of reading it
            // back from the box.
            TMabArzesh15.Text = (Math.Round(MB * maliat / 100)).ToString();
            TMabkolN15.Text = (MB + Math.Round(MB * maliat / 100)).ToString();
        }

        /// <summary>
        /// Same deduction and remainder as row 15 but without the rate lookup, so rows 16 to 23 set
        /// no TMabArzesh or TMabkolN box here.
        /// </summary>
        private void TDT16_KeyUp(object sender, KeyEventArgs e)
        {
            TMT16.Text = Math.Round(ClsFunction.Val(TDT16.Text.Trim()) * ClsFunction.Val(TMabAvarez16.Text.Trim()) / 100).ToString();
            TMabkol16.Text = (ClsFunction.Val(TMabAvarez16.Text.Trim()) - ClsFunction.Val(TMT16.Text)).ToString();
            // Clearing TDT16 resets the row whenever the percentage has pushed the remainder below
            // zero.
            if (ClsFunction.Val(TMabkol16.Text.Trim()) < 0)
            {
                TDT16.Text = "";
                TMT16.Text = Math.Round(ClsFunction.Val(TDT16.Text.Trim()) * ClsFunction.Val(TMabAvarez16.Text.Trim()) / 100).ToString();
                TMabkol16.Text = (ClsFunction.Val(TMabAvarez16.Text.Trim()) - ClsFunction.Val(TMT16.Text)).ToString();
            } 
        }

        /// <summary>
        /// Row 17 recalculation. Example: 500 at 15 percent gives Math.Round(75) = 75 as the
        /// deduction and 425 as the remainder.
        /// </summary>
        private void TDT17_KeyUp(object sender, KeyEventArgs e)
        {
            TMT17.Text = Math.Round(ClsFunction.Val(TDT17.Text.Trim()) * ClsFunction.Val(TMabAvarez17.Text.Trim()) / 100).ToString();
            TMabkol17.Text = (ClsFunction.Val(TMabAvarez17.Text.Trim()) - ClsFunction.Val(TMT17.Text)).ToString();
            if (ClsFunction.Val(TMabkol17.Text.Trim()) < 0)
            {
                TDT17.Text = "";
                TMT17.Text = Math.Round(ClsFunction.Val(TDT17.Text.Trim()) * ClsFunction.Val(TMabAvarez17.Text.Trim()) / 100).ToString();
                TMabkol17.Text = (ClsFunction.Val(TMabAvarez17.Text.Trim()) - ClsFunction.Val(TMT17.Text)).ToString();
            } 
        }

        /// <summary>
        /// Row 18 recalculation. A half result is rounded to the even neighbour by Math.Round; for
        /// example, 2.5 percent of 100 gives 2.5, stored as 2.
        /// </summary>
        private void TDT18_KeyUp(object sender, KeyEventArgs e)
        {
            TMT18.Text = Math.Round(ClsFunction.Val(TDT18.Text.Trim()) * ClsFunction.Val(TMabAvarez18.Text.Trim()) / 100).ToString();
            TMabkol18.Text = (ClsFunction.Val(TMabAvarez18.Text.Trim()) - ClsFunction.Val(TMT18.Text)).ToString();
            // The test reads TMabkol18 back from the text just written rather than from a local
            // value.
            if (ClsFunction.Val(TMabkol18.Text.Trim()) < 0)
            {
                TDT18.Text = "";
                TMT18.Text = Math.Round(ClsFunction.Val(TDT18.Text.Trim()) * ClsFunction.Val(TMabAvarez18.Text.Trim()) / 100).ToString();
                TMabkol18.Text = (ClsFunction.Val(TMabAvarez18.Text.Trim()) - ClsFunction.Val(TMT18.Text)).ToString();
            } 
        }

        /// <summary>
        /// Row 19 recalculation. Each KeyUp handler touches only its own row's boxes, so editing
        /// one row never changes another row's totals.
        /// </summary>
        private void TDT19_KeyUp(object sender, KeyEventArgs e)
        {
            TMT19.Text = Math.Round(ClsFunction.Val(TDT19.Text.Trim()) * ClsFunction.Val(TMabAvarez19.Text.Trim()) / 100).ToString();
            TMabkol19.Text = (ClsFunction.Val(TMabAvarez19.Text.Trim()) - ClsFunction.Val(TMT19.Text)).ToString();
            if (ClsFunction.Val(TMabkol19.Text.Trim()) < 0)
            {
                TDT19.Text = "";
                TMT19.Text = Math.Round(ClsFunction.Val(TDT19.Text.Trim()) * ClsFunction.Val(TMabAvarez19.Text.Trim()) / 100).ToString();
                TMabkol19.Text = (ClsFunction.Val(TMabAvarez19.Text.Trim()) - ClsFunction.Val(TMT19.Text)).ToString();
            } 
        }

        /// <summary>
        /// Row 20 recalculation; the order matters because TMabkol20 is derived from the TMT20 text
        /// written on the line before.
        /// </summary>
        private void TDT20_KeyUp(object sender, KeyEventArgs e)
        {
            TMT20.Text = Math.Round(ClsFunction.Val(TDT20.Text.Trim()) * ClsFunction.Val(TMabAvarez20.Text.Trim()) / 100).ToString();
            TMabkol20.Text = (ClsFunction.Val(TMabAvarez20.Text.Trim()) - ClsFunction.Val(TMT20.Text)).ToString();
            if (ClsFunction.Val(TMabkol20.Text.Trim()) < 0)
            {
                TDT20.Text = "";
                TMT20.Text = Math.Round(ClsFunction.Val(TDT20.Text.Trim()) * ClsFunction.Val(TMabAvarez20.Text.Trim()) / 100).ToString();
                TMabkol20.Text = (ClsFunction.Val(TMabAvarez20.Text.Trim()) - ClsFunction.Val(TMT20.Text)).ToString();
            } 
        }

        /// <summary>
        /// Row 21 recalculation, same rule: deduction first, then remainder, then the reset if the
        /// remainder is negative.
        /// </summary>
        private void TDT21_KeyUp(object sender, KeyEventArgs e)
        {
            TMT21.Text = Math.Round(ClsFunction.Val(TDT21.Text.Trim()) * ClsFunction.Val(TMabAvarez21.Text.Trim()) / 100).ToString();
            TMabkol21.Text = (ClsFunction.Val(TMabAvarez21.Text.Trim()) - ClsFunction.Val(TMT21.Text)).ToString();
            if (ClsFunction.Val(TMabkol21.Text.Trim()) < 0)
            {
                TDT21.Text = "";
                TMT21.Text = Math.Round(ClsFunction.Val(TDT21.Text.Trim()) * ClsFunction.Val(TMabAvarez21.Text.Trim()) / 100).ToString();
                TMabkol21.Text = (ClsFunction.Val(TMabAvarez21.Text.Trim()) - ClsFunction.Val(TMT21.Text)).ToString();
            } 
        }

        /// <summary>
        /// Row 22 recalculation. Example: 3000 at 33.3 percent gives Math.Round(999) = 999 and a
        /// remainder of 2001.
        /// </summary>
        private void TDT22_KeyUp(object sender, KeyEventArgs e)
        {
            TMT22.Text = Math.Round(ClsFunction.Val(TDT22.Text.Trim()) * ClsFunction.Val(TMabAvarez22.Text.Trim()) / 100).ToString();
            TMabkol22.Text = (ClsFunction.Val(TMabAvarez22.Text.Trim()) - ClsFunction.Val(TMT22.Text)).ToString();
            if (ClsFunction.Val(TMabkol22.Text.Trim()) < 0)
            {
                TDT22.Text = "";
                TMT22.Text = Math.Round(ClsFunction.Val(TDT22.Text.Trim()) * ClsFunction.Val(TMabAvarez22.Text.Trim()) / 100).ToString();
                TMabkol22.Text = (ClsFunction.Val(TMabAvarez22.Text.Trim()) - ClsFunction.Val(TMT22.Text)).ToString();
            } 
        }

        /// <summary>
        /// Row 23 recalculation, the last of the rows handled by KeyUp here.
        /// </summary>
        private void TDT23_KeyUp(object sender, KeyEventArgs e)
        {
            TMT23.Text = Math.Round(ClsFunction.Val(TDT23.Text.Trim()) * ClsFunction.Val(TMabAvarez23.Text.Trim()) / 100).ToString();
            TMabkol23.Text = (ClsFunction.Val(TMabAvarez23.Text.Trim()) - ClsFunction.Val(TMT23.Text)).ToString();
            if (ClsFunction.Val(TMabkol23.Text.Trim()) < 0)
            {
                TDT23.Text = "";
                TMT23.Text = Math.Round(ClsFunction.Val(TDT23.Text.Trim()) * ClsFunction.Val(TMabAvarez23.Text.Trim()) / 100).ToString();
                TMabkol23.Text = (ClsFunction.Val(TMabAvarez23.Text.Trim()) - ClsFunction.Val(TMT23.Text)).ToString();
            }  
        }

        /// <summary>
        /// Filters keystrokes for row 5's percentage. Setting e.Handled to true drops the
        /// character, and every check below only sets it, never clears it, so any one failing check
        /// is enough to refuse a key.
        /// </summary>
        private void TDT5_KeyPress(object sender, KeyPressEventArgs e)
        {
            // With no amount in TMabAvarez5, every key is refused, backspace included, so the
            // percentage cannot be edited until an amount exists.
            if (ClsFunction.Val(TMabAvarez5.Text.Trim()) == 0)
            {
                e.Handled = true;
            }
            else
            {
                // When the whole text is selected and a digit is typed, the handler writes the
                // digit itself, puts the caret after it and marks the key handled so it is not
                // inserted twice. Selecting "45" and typing 7 leaves "7".
                if (TDT5.SelectedText.Length == TDT5.Text.Length && char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TDT5.Text = e.KeyChar.ToString();
                    TDT5.SelectionStart = TDT5.Text.Length;
                }
               
                // The new key is tested where the caret places it. For example, "10" followed by "5"
                // reads as 105 and is refused, while "10" followed by "0" gives 100 and is allowed.
                if (ClsFunction.Val(TDT5.Text.Remove(TDT5.SelectionStart, TDT5.SelectionLength).Insert(TDT5.SelectionStart, e.KeyChar.ToString()).Trim()) > 100) e.Handled = true;
                // A second decimal point is refused. The test looks at the whole text, so it also
                // applies when the existing dot is selected and would be replaced.
                if (TDT5.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;

                // NoghtaLocation is -1 when there is no dot. That matches neither length limit
                // below, so whole numbers are bounded only by the 100 check.
                int NoghtaLocation = TDT5.Text.Trim().IndexOf(".");
                // Backspace skips the length limit, so digits after the dot can still be deleted.
                if (e.KeyChar.ToString() != "\b")
                {

                    // Length is counted as if the key were added at the end, whatever the caret
                    // position. With the dot second, the text may grow to four characters, as in
                    // 1.23; with the dot third, to six, as in 12.345.
                    if ((TDT5.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2 || (TDT5.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1) e.Handled = true;
    
                }


            }
           
        }

        /// <summary>
        /// Row 6 filter, keyed on TMabAvarez6 and TDT6.
        /// </summary>
        private void TDT6_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez6.Text.Trim()) == 0)
            {
                e.Handled = true;
            }
            else
            {
                if (TDT6.SelectedText.Length == TDT6.Text.Length && char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TDT6.Text = e.KeyChar.ToString();
                    TDT6.SelectionStart = TDT6.Text.Length;
                }
               
                // The candidate text is built by removing the selection and inserting the key at
                // the caret, so typing over part of the text is judged on the replaced value.
                // Example: "80" with "8" selected and 9 typed becomes "90" and passes.
                if (ClsFunction.Val(TDT6.Text.Remove(TDT6.SelectionStart, TDT6.SelectionLength).Insert(TDT6.SelectionStart, e.KeyChar.ToString()).Trim()) > 100) e.Handled = true;
                if (TDT6.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;

                int NoghtaLocation = TDT6.Text.Trim().IndexOf(".");
                if (e.KeyChar.ToString() != "\b")
                {

                    if ((TDT6.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2 || (TDT6.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1) e.Handled = true;
    
                }

            }
        }

        /// <summary>
        /// Row 7 filter, keyed on TMabAvarez7 and TDT7.
        /// </summary>
        private void TDT7_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez7.Text.Trim()) == 0)
            {
                e.Handled = true;
            }
            else
            {
                // This branch also runs when the box is empty, since both lengths are then 0, so
                // the first digit is written by the handler.
                if (TDT7.SelectedText.Length == TDT7.Text.Length && char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TDT7.Text = e.KeyChar.ToString();
                    TDT7.SelectionStart = TDT7.Text.Length;
                }
               
                // Only values above 100 are refused, so exactly 100 is accepted.
                if (ClsFunction.Val(TDT7.Text.Remove(TDT7.SelectionStart, TDT7.SelectionLength).Insert(TDT7.SelectionStart, e.KeyChar.ToString()).Trim()) > 100) e.Handled = true;
                if (TDT7.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;

                int NoghtaLocation = TDT7.Text.Trim().IndexOf(".");
                if (e.KeyChar.ToString() != "\b")
                {

                    if ((TDT7.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2 || (TDT7.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1) e.Handled = true;
    
                }

            }
        }

        /// <summary>
        /// Row 8 filter, keyed on TMabAvarez8 and TDT8.
        /// </summary>
        private void TDT8_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez8.Text.Trim()) == 0)
            {
                e.Handled = true;
            }
            else
            {
                if (TDT8.SelectedText.Length == TDT8.Text.Length && char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TDT8.Text = e.KeyChar.ToString();
                    TDT8.SelectionStart = TDT8.Text.Length;
                }
               
                // After the whole-selection branch, TDT8 already holds the new digit and the caret
                // is at its end, so this test is built from the new text; the key stays refused
                // because Handled is already true.
                if (ClsFunction.Val(TDT8.Text.Remove(TDT8.SelectionStart, TDT8.SelectionLength).Insert(TDT8.SelectionStart, e.KeyChar.ToString()).Trim()) > 100) e.Handled = true;
                if (TDT8.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;

                int NoghtaLocation = TDT8.Text.Trim().IndexOf(".");
                if (e.KeyChar.ToString() != "\b")
                {

                    if ((TDT8.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2 || (TDT8.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1) e.Handled = true;
    
                }

            }
        }

        /// <summary>
        /// Row 9 filter, keyed on TMabAvarez9 and TDT9.
        /// </summary>
        private void TDT9_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez9.Text.Trim()) == 0)
            {
                e.Handled = true;
            }
            else
            {
                if (TDT9.SelectedText.Length == TDT9.Text.Length && char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TDT9.Text = e.KeyChar.ToString();
                    TDT9.SelectionStart = TDT9.Text.Length;
                }
               
                if (ClsFunction.Val(TDT9.Text.Remove(TDT9.SelectionStart, TDT9.SelectionLength).Insert(TDT9.SelectionStart, e.KeyChar.ToString()).Trim()) > 100) e.Handled = true;
                if (TDT9.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;

                // The dot position is taken from the trimmed text, matching the trimmed length
                // used in the limit below.
                int NoghtaLocation = TDT9.Text.Trim().IndexOf(".");
                if (e.KeyChar.ToString() != "\b")
                {

                    if ((TDT9.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2 || (TDT9.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1) e.Handled = true;
    
                }
           }
        }

        /// <summary>
        /// Row 10 filter, keyed on TMabAvarez10 and TDT10.
        /// </summary>
        private void TDT10_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez10.Text.Trim()) == 0)
            {
                e.Handled = true;
            }
            else
            {
                if (TDT10.SelectedText.Length == TDT10.Text.Length && char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TDT10.Text = e.KeyChar.ToString();
                    TDT10.SelectionStart = TDT10.Text.Length;
                }
               
                if (ClsFunction.Val(TDT10.Text.Remove(TDT10.SelectionStart, TDT10.SelectionLength).Insert(TDT10.SelectionStart, e.KeyChar.ToString()).Trim()) > 100) e.Handled = true;
                // For example, with "12.5" already typed, a further '.' is dropped here.
                if (TDT10.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;

                int NoghtaLocation = TDT10.Text.Trim().IndexOf(".");
                if (e.KeyChar.ToString() != "\b")
                {

                    if ((TDT10.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2 || (TDT10.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1) e.Handled = true;
    
                }

            }
        }

        /// <summary>
        /// Row 11 filter, keyed on TMabAvarez11 and TDT11.
        /// </summary>
        private void TDT11_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez11.Text.Trim()) == 0)
            {
                e.Handled = true;
            }
            else
            {
                if (TDT11.SelectedText.Length == TDT11.Text.Length && char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TDT11.Text = e.KeyChar.ToString();
                    TDT11.SelectionStart = TDT11.Text.Length;
                }
               
                if (ClsFunction.Val(TDT11.Text.Remove(TDT11.SelectionStart, TDT11.SelectionLength).Insert(TDT11.SelectionStart, e.KeyChar.ToString()).Trim()) > 100) e.Handled = true;
                if (TDT11.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;

                int NoghtaLocation = TDT11.Text.Trim().IndexOf(".");
                if (e.KeyChar.ToString() != "\b")
                {

                    // Example: "7.25" has its dot at position 1, so any further digit would make
                    // five characters and is refused.
                    if ((TDT11.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2 || (TDT11.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1) e.Handled = true;
    
                }

            }

        }

        /// <summary>
        /// Row 12 filter, keyed on TMabAvarez12 and TDT12.
        /// </summary>
        private void TDT12_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez12.Text.Trim()) == 0)
            {
                e.Handled = true;
            }
            else
            {
                if (TDT12.SelectedText.Length == TDT12.Text.Length && char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TDT12.Text = e.KeyChar.ToString();
                    TDT12.SelectionStart = TDT12.Text.Length;
                }
               
                if (ClsFunction.Val(TDT12.Text.Remove(TDT12.SelectionStart, TDT12.SelectionLength).Insert(TDT12.SelectionStart, e.KeyChar.ToString()).Trim()) > 100) e.Handled = true;
                if (TDT12.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;

                int NoghtaLocation = TDT12.Text.Trim().IndexOf(".");
                if (e.KeyChar.ToString() != "\b")
                {

                    if ((TDT12.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2 || (TDT12.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1) e.Handled = true;
    
                }

            }
        }

        /// <summary>
        /// Row 13 filter, keyed on TMabAvarez13 and TDT13.
        /// </summary>
        private void TDT13_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez13.Text.Trim()) == 0)
            {
                e.Handled = true;
            }
            else
            {
                if (TDT13.SelectedText.Length == TDT13.Text.Length && char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TDT13.Text = e.KeyChar.ToString();
                    TDT13.SelectionStart = TDT13.Text.Length;
                }
               
                if (ClsFunction.Val(TDT13.Text.Remove(TDT13.SelectionStart, TDT13.SelectionLength).Insert(TDT13.SelectionStart, e.KeyChar.ToString()).Trim()) > 100) e.Handled = true;
                if (TDT13.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;

                int NoghtaLocation = TDT13.Text.Trim().IndexOf(".");
                if (e.KeyChar.ToString() != "\b")
                {

                    if ((TDT13.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2 || (TDT13.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1) e.Handled = true;
    
                }

            }
        }

        /// <summary>
        /// Row 14 filter, keyed on TMabAvarez14 and TDT14.
        /// </summary>
        private void TDT14_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez14.Text.Trim()) == 0)
            {
                e.Handled = true;
            }
            else
            {
                if (TDT14.SelectedText.Length == TDT14.Text.Length && char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TDT14.Text = e.KeyChar.ToString();
                    TDT14.SelectionStart = TDT14.Text.Length;
                }
               
                if (ClsFunction.Val(TDT14.Text.Remove(TDT14.SelectionStart, TDT14.SelectionLength).Insert(TDT14.SelectionStart, e.KeyChar.ToString()).Trim()) > 100) e.Handled = true;
                if (TDT14.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;

                int NoghtaLocation = TDT14.Text.Trim().IndexOf(".");
                if (e.KeyChar.ToString() != "\b")
                {

                    if ((TDT14.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2 || (TDT14.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1) e.Handled = true;
    
                }

            }
        }

        /// <summary>
        /// Row 15 filter, paired with TDT15_KeyUp above. The key release that follows recalculates
        /// the deduction and the rate from the resulting text, whether or not this handler let the
        /// key through.
        /// </summary>
        private void TDT15_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez15.Text.Trim()) == 0)
            {
                e.Handled = true;
            }
            else
            {
                if (TDT15.SelectedText.Length == TDT15.Text.Length && char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TDT15.Text = e.KeyChar.ToString();
                    TDT15.SelectionStart = TDT15.Text.Length;
                }
               
                if (ClsFunction.Val(TDT15.Text.Remove(TDT15.SelectionStart, TDT15.SelectionLength).Insert(TDT15.SelectionStart, e.KeyChar.ToString()).Trim()) > 100) e.Handled = true;
                if (TDT15.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;

                int NoghtaLocation = TDT15.Text.Trim().IndexOf(".");
                if (e.KeyChar.ToString() != "\b")
                {

                    // Same limits as the other rows: four characters with the dot second, six with
                    // the dot third.
                    if ((TDT15.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2 || (TDT15.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1) e.Handled = true;

                }
            }
        }

    }
}
