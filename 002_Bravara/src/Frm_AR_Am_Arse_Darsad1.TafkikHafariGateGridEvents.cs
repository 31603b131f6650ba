/*
 * When a grid row is chosen, its record is loaded into editor boxes; keystrokes in numeric boxes
 * are also filtered. Grid KeyUp and MouseUp handlers copy an id cell from the current row into an
 * id text box. For four of those boxes, the TextChanged handler below queries a table by that id,
 * ClsFunction.code_dy and CodeList. It then loads and locks the editors if a row exists, or clears
 * and unlocks them for a new entry. Every lookup writes the shared field dtr2 and toggles
 * SaveButton and EditButton, so the last lookup decides their state. The KeyPress handlers refuse
 * keys by setting e.Handled, limiting the shape and size of the value.
 */
using System;
using System.Data;
using System.Windows.Forms;

using DevComponents.DotNetBar.Controls;
using DevComponents.DotNetBar;

namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : Form
    {
        /// <summary>
        /// Loads the record whose Id is typed in TIdTafkikArse. A found row fills the editors
        /// read-only. No row prepares them for a new record, with date defaults that depend on
        /// code_dy and a setting flag.
        /// </summary>
        private void TIdTafkikArse_TextChanged(object sender, EventArgs e)
        {
            // The typed id is trimmed and its single quotes are doubled so it stays inside the
            // string literal. The filter also needs code_dy and CodeList to match, so the same Id
            // under another list is not found.
            dtr2 = ClsFunction.FunQry(false, "select IdZ, Id, Noe, TDateAsA, TDateTaA, TMetrazAs, TMetrazTa, TDarsadTafkikarse, TSharhTafkikarse  FROM             Table_ER_ZarayebListTafkikarse  where    Id='" + TIdTafkikArse.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' and IdZ='" + CodeList + "' ");
            if (dtr2.Rows.Count > 0)
            {
                // The stored Noe value becomes the combo index, so "2" selects the third item. A
                // value beyond the item count would make the SelectedIndex assignment throw.
                cno1.SelectedIndex = Convert.ToInt16(ClsFunction.Val(dtr2.Rows[0]["Noe"].ToString()));
                TDateTaA2.Text = dtr2.Rows[0]["TDateTaA"].ToString();
                TDateAsA2.Text =   dtr2.Rows[0]["TDateAsA"].ToString();
                TMetrazAs.Text = dtr2.Rows[0]["TMetrazAs"].ToString();
                TMetrazTa.Text = dtr2.Rows[0]["TMetrazTa"].ToString();
                TDarsadTafkikarse.Text = dtr2.Rows[0]["TDarsadTafkikarse"].ToString();
                TSharhTafkikarse.Text = dtr2.Rows[0]["TSharhTafkikarse"].ToString();

                // An existing record is shown locked. Save is turned off so the same Id is not
                // inserted twice, and Edit is offered instead.
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
                cno1.Enabled = false; TDateTaA2.Enabled = false; TDateAsA2.Enabled = false; TMetrazAs.Enabled = false;
                TMetrazTa.Enabled = false; TDarsadTafkikarse.Enabled = false; TSharhTafkikarse.Enabled = false;
            }
            // This is the exact opposite of the check above, so exactly one of the two blocks runs
            // for any result.
            if (dtr2.Rows.Count < 1)
            {
                // The date boxes are not cleared here. The branches below either fill them with
                // year bounds or blank them.
                cno1.SelectedIndex = 0;  TMetrazAs.Text = ""; TMetrazTa.Text = "";
                TDarsadTafkikarse.Text = ""; TSharhTafkikarse.Text = "";
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
                cno1.Enabled = true; TMetrazAs.Enabled = true;
                TMetrazTa.Enabled = true; TDarsadTafkikarse.Enabled = true; TSharhTafkikarse.Enabled = true;
                // This needs code_dy to hold at least two characters, or Substring throws. Only
                // this prefix leads to reading the setting flag.
                if (ClsFunction.code_dy.Substring(0,2)== "04")
                {
                    DataTable dtNazer = new DataTable();
                    // The first column of the first row is compared as text, so the setting table
                    // must hold at least one row. A bit column converted to string reads "True" or
                    // "False".
                    dtNazer = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                    if (dtNazer.Rows[0][0].ToString() == "False")
                    {
                        TDateTaA2.Enabled = false;
                        TDateAsA2.Enabled = false;
                        // The dates are locked to the whole year taken from the first four
                        // characters of date_roze. For example, "2024/03/15" gives "2024/01/01" to
                        // "2024/12/30" when ClsFunction.IsDate accepts day 30, else "2024/12/29".
                        TDateAsA2.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                        if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30"))
                            TDateTaA2.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        else
                            TDateTaA2.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";
                    }
                    else
                    {
                        // With the flag on, the user enters both dates freely, starting from empty
                        // boxes.
                        TDateTaA2.Enabled = true;
                        TDateAsA2.Enabled = true;
                        TDateTaA2.Text = ""; TDateAsA2.Text = "";
                    }
                }
                else
                {
                    // For any other code_dy prefix, the date range is left open and blank.
                    TDateTaA2.Enabled = true;
                    TDateAsA2.Enabled = true;
                    TDateTaA2.Text = ""; TDateAsA2.Text = "";
                }
            }
        }

        /// <summary>
        /// Same pattern as the TIdTafkikArse lookup, for the second table. It uses conoe2 and the
        /// date boxes numbered 3.
        /// </summary>
        private void TIdHafari_TextChanged(object sender, EventArgs e)
        {
            dtr2 = ClsFunction.FunQry(false, "select  IdZ, Id, Noe, TDateAsA, TDateTaA, TMabMetr, TSharhhafari  FROM            Table_ER_ZarayebListhafari  where    Id='" + TIdHafari.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' and IdZ='" + CodeList + "' ");
            if (dtr2.Rows.Count > 0)
            {
                // As above, Noe drives the combo index, here for conoe2.
                this.conoe2.SelectedIndex = Convert.ToInt16(ClsFunction.Val(dtr2.Rows[0]["Noe"].ToString()));
                TDateTaA3.Text = dtr2.Rows[0]["TDateTaA"].ToString();
                TDateAsA3.Text = dtr2.Rows[0]["TDateAsA"].ToString();
                TMabMetr.Text = dtr2.Rows[0]["TMabMetr"].ToString();
                TSharhhafari.Text = dtr2.Rows[0]["TSharhhafari"].ToString();
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
                this.conoe2.Enabled = false; TDateTaA3.Enabled = false; TDateAsA3.Enabled = false; TMabMetr.Enabled = false;
                TSharhhafari.Enabled = false;
            }
            if (dtr2.Rows.Count < 1)
            {
                // Only the type, amount and description are reset; the dates depend on the
                // branches below.
                conoe2.SelectedIndex = 0; TMabMetr.Text = "";
                TSharhhafari.Text = "";
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
                conoe2.Enabled = true; TMabMetr.Enabled = true;
                TSharhhafari.Enabled = true;
                // Same year-default rule as the first lookup, applied to TDateAsA3 and TDateTaA3.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    DataTable dtNazer = new DataTable();
                    dtNazer = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                    if (dtNazer.Rows[0][0].ToString() == "False")
                    {
                        TDateTaA3.Enabled = false;
                        TDateAsA3.Enabled = false;
                        // Start of year from date_roze, with the end falling back to day 29 when
                        // IsDate rejects day 30.
                        TDateAsA3.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                        if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30"))
                            TDateTaA3.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        else
                            TDateTaA3.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";
                    }
                    else
                    {
                        TDateTaA3.Enabled = true;
                        TDateAsA3.Enabled = true;
                        TDateTaA3.Text = ""; TDateAsA3.Text = "";
                    }
                }
                else
                {
                    TDateTaA3.Enabled = true;
                    TDateAsA3.Enabled = true;
                    TDateTaA3.Text = ""; TDateAsA3.Text = "";
                }
            }
        }

        /// <summary>
        /// Setting the text to empty first makes TextChanged fire even when the same id is chosen
        /// again, because assigning an equal value raises no change event. The empty id runs one
        /// lookup that usually finds no row, and then the real id loads. The catch covers a missing
        /// current row or a null cell.
        /// </summary>
        private void DgHaf_KeyUp(object sender, KeyEventArgs e)
        { 
            try
            {
                TIdHafari.Text = ""; TIdHafari.Text = DgHaf.CurrentRow.Cells[5].Value.ToString(); 
            }
            catch { }
        }

        /// <summary>
        /// Mouse twin of the key handler: column 5 of the current row feeds TIdHafari.
        /// </summary>
        private void DgHaf_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                TIdHafari.Text = ""; TIdHafari.Text = DgHaf.CurrentRow.Cells[5].Value.ToString(); 
            }
            catch { }
            
        }

        /// <summary>
        /// The id for this grid sits in column 7. The same clear-then-set step forces a fresh
        /// lookup.
        /// </summary>
        private void DgTafkikArse_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TIdTafkikArse.Text = ""; TIdTafkikArse.Text = DgTafkikArse.CurrentRow.Cells[7].Value.ToString(); 
            }
            catch { }
        }

        /// <summary>
        /// Mouse twin of the key handler above for the same grid and column.
        /// </summary>
        private void DgTafkikArse_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                TIdTafkikArse.Text = ""; TIdTafkikArse.Text = DgTafkikArse.CurrentRow.Cells[7].Value.ToString(); 
            }
            catch { }
            
        }

        /// <summary>
        /// Copies column 7 into TIdGDr. Any lookup then happens in that box's own handler.
        /// </summary>
        private void DgGateD_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TIdGDr.Text = ""; TIdGDr.Text = DgGateD.CurrentRow.Cells[7].Value.ToString(); 
            }
            catch { }
        }

        /// <summary>
        /// Mouse twin of the handler above.
        /// </summary>
        private void DgGateD_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                TIdGDr.Text = ""; TIdGDr.Text = DgGateD.CurrentRow.Cells[7].Value.ToString(); 
            }
            catch { }
            
        }

        /// <summary>
        /// For this grid the id is in the first column, index 0.
        /// </summary>
        private void DgGateOr_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TIdGOR.Text = ""; TIdGOR.Text = DgGateOr.CurrentRow.Cells[0].Value.ToString(); 
            }
            catch { }
        }

        /// <summary>
        /// Mouse twin of the DgGateOr key handler.
        /// </summary>
        private void DgGateOr_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                TIdGOR.Text = ""; TIdGOR.Text = DgGateOr.CurrentRow.Cells[0].Value.ToString(); 
            }
            catch { }
            
        }

        /// <summary>
        /// Three independent checks, any of which can refuse the key. Once the current text holds a
        /// point followed by two digits, only backspace (code 8) passes. Only digits, a point and
        /// control characters are accepted. A second point is refused.
        /// </summary>
        private void TDarsadTafkikarse_KeyPress(object sender, KeyPressEventArgs e)
        {
            // The pattern tests the whole text, not the caret position. So "12.34" also refuses a
            // digit typed before the point.
            if (System.Text.RegularExpressions.Regex.IsMatch(TDarsadTafkikarse.Text, "\\.\\d\\d") && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) &&
                e.KeyChar != '.' && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if (e.KeyChar == '.' && (sender as TextBox).Text.IndexOf('.') > -1)
            {
                e.Handled = true;
            } 
        }

        /// <summary>
        /// Enter on conoe2 moves focus to the first date box instead of doing the default Enter
        /// action.
        /// </summary>
        private void conoe2_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == System.Windows.Forms.Keys.Enter)
            {
                e.Handled = true;
                TDateAsA3.Focus();
            }
        }

        /// <summary>
        /// Same Enter-to-next step for cno1, moving to TDateAsA2.
        /// </summary>
        private void cno1_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == System.Windows.Forms.Keys.Enter)
            {
                e.Handled = true;
                TDateAsA2.Focus();
            }
        }

        private void textboxX_fensaroAll9_TextChanged(object sender, EventArgs e)
        {

        }

        private void tabControlPanel33_Click(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Same load-or-prepare pattern for a third table. It selects all columns, so the code
        /// relies on the column names TDateAsA, TMetrashAs, TZarib and TSharhA existing.
        /// </summary>
        private void TId14_TextChanged(object sender, EventArgs e)
        {
            dtr2 = ClsFunction.FunQry(false, "select  *  FROM            Table_ER_ZarayebListElhagBeRosta  where    Id='" + TId14.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' and IdZ='" + CodeList + "' ");
            if (dtr2.Rows.Count > 0)
            {
                TDateAs14.Text = dtr2.Rows[0]["TDateAsA"].ToString();
                TDateTa14.Text = dtr2.Rows[0]["TDateTaA"].ToString();
                TMetraShAs14.Text = dtr2.Rows[0]["TMetrashAs"].ToString();
                TMetraShTa14.Text = dtr2.Rows[0]["TMetrashTa"].ToString();
                Tzarib14.Text = dtr2.Rows[0]["TZarib"].ToString();
                TSharh14.Text = dtr2.Rows[0]["TSharhA"].ToString();
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
                // All six editors are locked while a stored record is shown.
                TDateAs14.Enabled = false;
                TDateTa14.Enabled = false;
                TMetraShAs14.Enabled = false;
                TMetraShTa14.Enabled = false;
                Tzarib14.Enabled = false;
                TSharh14.Enabled = false;
            }
            if (dtr2.Rows.Count < 1)
            {
                // On no match, the amounts, factor and description are cleared and opened. The
                // dates follow the year-default rule below.
                TMetraShAs14.Text = ""; TMetraShTa14.Text = ""; Tzarib14.Text = ""; TSharh14.Text = "";
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
                TMetraShAs14.Enabled = true; TMetraShTa14.Enabled = true; Tzarib14.Enabled = true; TSharh14.Enabled = true;
                // The same prefix and flag test decides whether the TId14 date boxes get fixed
                // year bounds.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    DataTable dtNazer = new DataTable();
                    dtNazer = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                    if (dtNazer.Rows[0][0].ToString() == "False")
                    {
                        TDateAs14.Enabled = false;
                        TDateTa14.Enabled = false;
                        TDateAs14.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                        if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30"))
                            TDateTa14.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        else
                            TDateTa14.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";
                    }
                    else
                    {
                        TDateAs14.Enabled = true;
                        TDateTa14.Enabled = true;
                        TDateAs14.Text = ""; TDateTa14.Text = "";
                    }
                }
                else
                {
                    TDateAs14.Enabled = true;
                    TDateTa14.Enabled = true;
                    TDateAs14.Text = ""; TDateTa14.Text = "";
                }
            }
        }

        /// <summary>
        /// Fourth table, with fewer fields: two dates, a factor and a description.
        /// </summary>
        private void TId13_TextChanged(object sender, EventArgs e)
        {
            dtr2 = ClsFunction.FunQry(false, "select  *  FROM            Table_ER_ZarayebListMashagel  where    Id='" + TId13.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' and IdZ='" + CodeList + "' ");
            if (dtr2.Rows.Count > 0)
            {
                TDateAs13.Text = dtr2.Rows[0]["TDateAsA"].ToString();
                TDateTa13.Text = dtr2.Rows[0]["TDateTaA"].ToString();
                TZarib13.Text = dtr2.Rows[0]["TZarib"].ToString();
                TSharh13.Text = dtr2.Rows[0]["TSharhA"].ToString();
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
                TDateAs13.Enabled = false;
                TDateTa13.Enabled = false;
                TZarib13.Enabled = false;
                TSharh13.Enabled = false;
            }
            if (dtr2.Rows.Count < 1)
            {
                // Only the factor and description are reset here; the date rules follow.
                TZarib13.Text = ""; TSharh13.Text = "";
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
                TZarib13.Enabled = true; TSharh13.Enabled = true;
                // Same year-default rule for TDateAs13 and TDateTa13.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    DataTable dtNazer = new DataTable();
                    dtNazer = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                    if (dtNazer.Rows[0][0].ToString() == "False")
                    {
                        TDateAs13.Enabled = false;
                        TDateTa13.Enabled = false;
                        TDateAs13.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                        if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30"))
                            TDateTa13.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        else
                            TDateTa13.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";
                    }
                    else
                    {
                        TDateAs13.Enabled = true;
                        TDateTa13.Enabled = true;
                        TDateAs13.Text = ""; TDateTa13.Text = "";
                    }
                }
                else
                {
                    TDateAs13.Enabled = true;
                    TDateTa13.Enabled = true;
                    TDateAs13.Text = ""; TDateTa13.Text = "";
                }
            }
        }

        /// <summary>
        /// Column 6 of Dg14 carries the id. Clearing first forces the TId14 lookup to rerun.
        /// </summary>
        private void Dg14_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TId14.Text = ""; TId14.Text = Dg14.CurrentRow.Cells[6].Value.ToString(); 
            }
            catch { }
        }

        /// <summary>
        /// Column 4 of Dg13 carries the id for TId13.
        /// </summary>
        private void Dg13_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TId13.Text = ""; TId13.Text = Dg13.CurrentRow.Cells[4].Value.ToString(); 
            }
            catch { }
        }

        /// <summary>
        /// Mouse twin of the Dg13 key handler.
        /// </summary>
        private void Dg13_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                TId13.Text = ""; TId13.Text = Dg13.CurrentRow.Cells[4].Value.ToString(); 
            }
            catch { }
           
        }

        /// <summary>
        /// Mouse twin of the Dg14 key handler.
        /// </summary>
        private void Dg14_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                TId14.Text = ""; TId14.Text = Dg14.CurrentRow.Cells[6].Value.ToString();
            }
            catch { }
        }

        /// <summary>
        /// Enter or Down on the last field hands focus to BindingNavigator1 through ActiveControl.
        /// </summary>
        private void TSharh14_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == System.Windows.Forms.Keys.Enter || e.KeyCode == System.Windows.Forms.Keys.Down)
                this.ActiveControl = BindingNavigator1;
        }

        /// <summary>
        /// Same focus hand-off from TSharh13.
        /// </summary>
        private void TSharh13_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == System.Windows.Forms.Keys.Enter || e.KeyCode == System.Windows.Forms.Keys.Down)
                this.ActiveControl = BindingNavigator1;
        }

        /// <summary>
        /// The checks run as an if/else chain, then a series of further checks. Once the text
        /// exceeds nine characters, no key other than backspace is accepted.
        /// </summary>
        private void Tzarib14_KeyPress(object sender, KeyPressEventArgs e)
        {


            // The single & evaluates both sides. The result is the same as && here, since both are
            // plain comparisons.
            if (Tzarib14.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(Tzarib14.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {
                // When the whole text is selected, a typed digit replaces it directly and the
                // caret goes to the end. Handled stops the key from being inserted a second time.
                // The later checks see the replaced text.
                if (Tzarib14.SelectedText.Length == Tzarib14.Text.Length && char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    Tzarib14.Text = e.KeyChar.ToString();
                    Tzarib14.SelectionStart = Tzarib14.Text.Length;
                }

                // The candidate value (current text with the key placed at the caret) may not pass
                // 1,000,000. For example, "100000" followed by "1" gives 1,000,001 and is refused.
                if (ClsFunction.Val(Tzarib14.Text.Remove(Tzarib14.SelectionStart, Tzarib14.SelectionLength).Insert(Tzarib14.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000) e.Handled = true;

                // A second point is refused.
                if (Tzarib14.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".") e.Handled = true;

                // Counts the digits after the point. If two are already present, every key except
                // backspace is refused, whatever the caret position. For example, "3.25" blocks
                // further typing.
                int darPos = Tzarib14.Text.Trim().IndexOf(".");
                string sMant = "";
                try
                {
                    // The substring starts just after the point and runs to the end, so "7." gives
                    // an empty string and allows more digits.
                    if (darPos > -1) sMant = Tzarib14.Text.Trim().Substring((darPos + 1), Tzarib14.Text.Trim().Length - darPos - 1);
                }
                catch { }
                if (e.KeyChar.ToString() != "\b" & sMant.Length > 1) e.Handled = true;

            }
        }
        /// <summary>
        /// Same rules as Tzarib14 for TZarib13: length, zero value, whole-selection replace, a
        /// 1,000,000 ceiling, one point and two decimals.
        /// </summary>
        private void TZarib13_KeyPress(object sender, KeyPressEventArgs e)
        {


            if (TZarib13.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TZarib13.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {
                if (TZarib13.SelectedText.Length == TZarib13.Text.Length && char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TZarib13.Text = e.KeyChar.ToString();
                    TZarib13.SelectionStart = TZarib13.Text.Length;
                }

                // Same caret-based ceiling. For example, "999999" followed by "9" gives 9,999,999
                // and is refused.
                if (ClsFunction.Val(TZarib13.Text.Remove(TZarib13.SelectionStart, TZarib13.SelectionLength).Insert(TZarib13.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000) e.Handled = true;

                if (TZarib13.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".") e.Handled = true;

                int darPos = TZarib13.Text.Trim().IndexOf(".");
                string sMant = "";
                try
                {
                    // Digits after the point, as in the Tzarib14 handler.
                    if (darPos > -1) sMant = TZarib13.Text.Trim().Substring((darPos + 1), TZarib13.Text.Trim().Length - darPos - 1);
                }
                catch { }
                if (e.KeyChar.ToString() != "\b" & sMant.Length > 1) e.Handled = true;

            }
        }

        /// <summary>
        /// Combines the character filter of TDarsadTafkikarse with whole-selection replacement and
        /// a ceiling of 100.
        /// </summary>
        private void ZaribQ_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (System.Text.RegularExpressions.Regex.IsMatch(ZaribQ.Text, "\\.\\d\\d") && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) &&
                e.KeyChar != '.' && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if (e.KeyChar == '.' && (sender as TextBox).Text.IndexOf('.') > -1)
            {
                e.Handled = true;
            }
            // Typing a digit over a full selection replaces the text with that digit. The ceiling
            // check below then runs on the new text.
            if (ZaribQ.SelectedText.Length == ZaribQ.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                ZaribQ.Text = e.KeyChar.ToString();
                ZaribQ.SelectionStart = ZaribQ.Text.Length;
            }

            // The limit is tested against the old text with the key placed at the caret. For
            // example, "99" followed by "9" gives 999, which is over 100, so the key is refused.
            if (ClsFunction.Val(ZaribQ.Text.Remove(ZaribQ.SelectionStart, ZaribQ.SelectionLength).Insert(ZaribQ.SelectionStart, e.KeyChar.ToString())) > 100) { e.Handled = true; }
        }

        /// <summary>
        /// Same filter and 100 ceiling as ZaribQ, for ArzeAzQ.
        /// </summary>
        private void ArzeAzQ_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (System.Text.RegularExpressions.Regex.IsMatch(ArzeAzQ.Text, "\\.\\d\\d") && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) &&
                e.KeyChar != '.' && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if (e.KeyChar == '.' && (sender as TextBox).Text.IndexOf('.') > -1)
            {
                e.Handled = true;
            }
            if (ArzeAzQ.SelectedText.Length == ArzeAzQ.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                ArzeAzQ.Text = e.KeyChar.ToString();
                ArzeAzQ.SelectionStart = ArzeAzQ.Text.Length;
            }
            // For example, "12" followed by "5" gives 125, which is over 100, so the key is
            // refused.
            if (ClsFunction.Val(ArzeAzQ.Text.Remove(ArzeAzQ.SelectionStart, ArzeAzQ.SelectionLength).Insert(ArzeAzQ.SelectionStart, e.KeyChar.ToString())) > 100) { e.Handled = true; }
        }

        /// <summary>
        /// Same filter and 100 ceiling as ZaribQ, for ArzeTaQ.
        /// </summary>
        private void ArzeTaQ_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (System.Text.RegularExpressions.Regex.IsMatch(ArzeTaQ.Text, "\\.\\d\\d") && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) &&
                e.KeyChar != '.' && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if (e.KeyChar == '.' && (sender as TextBox).Text.IndexOf('.') > -1)
            {
                e.Handled = true;
            }
            if (ArzeTaQ.SelectedText.Length == ArzeTaQ.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                ArzeTaQ.Text = e.KeyChar.ToString();
                ArzeTaQ.SelectionStart = ArzeTaQ.Text.Length;
            }
            // The key is placed at the caret before the ceiling test, replacing any selected text.
            if (ClsFunction.Val(ArzeTaQ.Text.Remove(ArzeTaQ.SelectionStart, ArzeTaQ.SelectionLength).Insert(ArzeTaQ.SelectionStart, e.KeyChar.ToString())) > 100) { e.Handled = true; }
        }

        /// <summary>
        /// Applies no character-class filter. It only replaces a full selection, applies the 100
        /// ceiling and allows one point, and the allowed decimals depend on where the point is.
        /// </summary>
        private void DarsadZ_KeyPress(object sender, KeyPressEventArgs e)
        {

            if (DarsadZ.SelectedText.Length == DarsadZ.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                DarsadZ.Text = e.KeyChar.ToString();
                DarsadZ.SelectionStart = DarsadZ.Text.Length;
            }


            // The candidate value, with the key placed at the caret, may not exceed 100. For
            // example, "50" followed by "1" gives 501 and is refused.
            if (ClsFunction.Val(DarsadZ.Text.Remove(DarsadZ.SelectionStart, DarsadZ.SelectionLength).Insert(DarsadZ.SelectionStart, e.KeyChar.ToString()).Trim()) > 100) e.Handled = true;

            // A second point is refused.
            if (DarsadZ.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".") e.Handled = true;

            // darPos is the point's index in the trimmed text, or -1 when there is no point.
            int darPos = DarsadZ.Text.Trim().IndexOf(".");
            // The new length counts the key as appended. With the point at index 2 the length may
            // reach 6, so "12.345" is allowed but "12.3456" is refused, giving three decimals.
            // With the point at index 1 the length may reach 4, so "5.12" is allowed but "5.123"
            // is refused. Other positions are not limited here.
            if (e.KeyChar.ToString() != "\b" & (((DarsadZ.Text.Trim() + e.KeyChar).Length > (darPos + 4)) & darPos == 2 |
                (DarsadZ.Text.Trim() + e.KeyChar).Length > (darPos + 3) & darPos == 1)) e.Handled = true;
        }



    }


}
