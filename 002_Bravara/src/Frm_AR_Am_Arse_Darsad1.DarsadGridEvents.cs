/*
 * Handles grid, text-box and key events for a form that edits several lists of rate records, each
 * kept in its own table and keyed by Id, IdZ (the CodeList field) and code_dy. Mouse or key events
 * on a grid copy the current row's Id into an Id text box. That box's TextChanged handler reloads
 * the record: a found row is shown read-only with Save off and Edit on, and a missing row clears
 * the inputs for a new entry with Save on and Edit off. For new entries, when code_dy starts with
 * "04" and Table_Setting.ZaribFlag reads "False", the date boxes are locked to the whole year
 * taken from Fensaro.set_data.date_roze. KeyPress handlers limit what numeric boxes accept,
 * KeyDown handlers move focus on Enter, and the loaders share the dtr and dtr2 fields, each call
 * overwriting the last result.
 */
using System;
using System.Data;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;

using Janus.Windows.GridEX;


namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : Form
    {

        /// <summary>
        /// Copies the Id in cell 0 of the clicked row of DgDarsadParvane into TIdDP, so TIdDP's own
        /// TextChanged handling can react to the selection.
        /// </summary>
        private void DgDarsadParvane_MouseUp(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            // If there is no current row or the cell is null, the exception is swallowed and TIdDP
            // stays empty.
            try
            {
                // Setting Text to the value it already has raises no TextChanged, so clearing it
                // first makes a second click on the same row reload the record.
                TIdDP.Text = "";
                TIdDP.Text = DgDarsadParvane.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }

        /// <summary>
        /// Loads the Table_ER_ZarayebParvaneQ record whose Id is in TIdQ, scoped to the current
        /// code_dy and to CodeList as IdZ, and switches the Q fields between showing that record
        /// and accepting a new one.
        /// </summary>
        private void TIdQ_TextChanged(object sender, EventArgs e)
        {
            // Single quotes in the typed Id are doubled so the value stays inside its SQL string
            // literal; the result replaces whatever dtr2 held before.
            dtr2 = ClsFunction.FunQry(false, "select IdZ, Id, Karbari, Tabage, DateAs, DateTa, Darsad, Zarib, ArzeMabarAz, ArzeMabarTa, Sharh FROM            Table_ER_ZarayebParvaneQ  where  code_dy='" + ClsFunction.code_dy + "'  and  Id='" + TIdQ.Text.Trim().Replace("'", "''") + "' and IdZ='" + CodeList + "' ");
            // Only the first row is used when more than one matches.
            if (dtr2.Rows.Count > 0)
            {
                // The stored Karbari value must be an integer string that is a valid index of
                // KarbariQ's items, or Convert or SelectedIndex throws, and nothing here catches
                // it.
                KarbariQ.SelectedIndex = Convert.ToInt16(dtr2.Rows[0]["Karbari"].ToString());
                TabageQ.Text = dtr2.Rows[0]["Tabage"].ToString();
                DateazQ.Text = dtr2.Rows[0]["DateAs"].ToString();
                DatetaQ.Text = dtr2.Rows[0]["DateTa"].ToString();
                DarsadQ.Text = dtr2.Rows[0]["Darsad"].ToString();
                ZaribQ.Text = dtr2.Rows[0]["Zarib"].ToString();
                ArzeAzQ.Text = dtr2.Rows[0]["ArzeMabarAz"].ToString();
                ArzeTaQ.Text = dtr2.Rows[0]["ArzeMabarTa"].ToString();
                SharhQ.Text = dtr2.Rows[0]["Sharh"].ToString();


                // A loaded record is read-only until Edit is pressed, so Save is turned off to
                // keep the shown row from being saved again as new.
                SaveButton.Enabled = false;
                EditButton.Enabled = true;

                KarbariQ.Enabled = false;
                TabageQ.Enabled = false;
                DateazQ.Enabled = false;
                DatetaQ.Enabled = false;
                DarsadQ.Enabled = false;
                ZaribQ.Enabled = false;
                ArzeAzQ.Enabled = false;
                ArzeTaQ.Enabled = false;
                SharhQ.Enabled = false;
            }
            // Runs only when the lookup found nothing, including the empty Id written by the grid
            // handlers just before the real one.
            if (dtr2.Rows.Count < 1)
            {
                // KarbariQ and TabageQ are re-enabled below but keep their current values, so a
                // new entry starts from the last selection.
                DarsadQ.Text = "";
                ZaribQ.Text = "";
                ArzeAzQ.Text = "";
                ArzeTaQ.Text = "";
                SharhQ.Text = "";


                SaveButton.Enabled = true;
                EditButton.Enabled = false;
                KarbariQ.Enabled = true;
                TabageQ.Enabled = true;


                DarsadQ.Enabled = true;
                ZaribQ.Enabled = true;
                ArzeAzQ.Enabled = true;
                ArzeTaQ.Enabled = true;
                SharhQ.Enabled = true;

                // Only when code_dy starts with "04" do the date boxes depend on the ZaribFlag
                // setting; any other code_dy leaves them empty and editable.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    DataTable dtr100 = new DataTable();
                    // Table_Setting must return at least one row, or Rows[0] below throws.
                    dtr100 = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");

                    // The first column's text is compared with "False", which is how a false
                    // boolean prints; any other text, such as "True", takes the editable branch.
                    if (dtr100.Rows[0][0].ToString() == "False")
                    {

                        DateazQ.Enabled = false;
                        DatetaQ.Enabled = false;
                        // The year is the first four characters of date_roze, so with a prefix P
                        // the range becomes P/01/01 to P/12/30, or P/12/29 when ClsFunction.IsDate
                        // rejects the 30th of month 12 for that year.
                        DateazQ.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                        if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30")) DatetaQ.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        else DatetaQ.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";
                    }
                    else
                    {
                        DateazQ.Enabled = true;
                        DatetaQ.Enabled = true;
                        DateazQ.Text = ""; DatetaQ.Text = "";
                    }
                }

                else
                {
                    DateazQ.Enabled = true;
                    DatetaQ.Enabled = true;
                    DateazQ.Text = "";
                    DatetaQ.Text = "";
                }

            }



        }

        /// <summary>
        /// Keyboard counterpart of DgDarsadParvaneQ_MouseUp, so moving through the grid with the
        /// keys also reloads the Q fields.
        /// </summary>
        private void DgDarsadParvaneQ_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                // Clearing first makes TextChanged fire even when the same Id is selected again;
                // an empty Id first resets the form to new-entry state, then the real Id reloads
                // it.
                TIdQ.Text = "";
                TIdQ.Text = DgDarsadParvaneQ.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }

        /// <summary>
        /// Copies the Id in cell 0 of the clicked row into TIdQ, which drives TIdQ_TextChanged.
        /// </summary>
        private void DgDarsadParvaneQ_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                TIdQ.Text = "";
                TIdQ.Text = DgDarsadParvaneQ.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }

        /// <summary>
        /// Loads the Table_ER_ZarayebListAtash record for the Id in TIdDPA and toggles the Atash
        /// fields between showing it and new-entry mode, in the same way as TIdQ_TextChanged.
        /// </summary>
        private void TIdDPA_TextChanged(object sender, EventArgs e)
        {
            dtr = ClsFunction.FunQry(false, "select * from Table_ER_ZarayebListAtash where  Id='" + TIdDPA.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' and IdZ='" + CodeList + "' ");
            if (dtr.Rows.Count > 0)
            {

                // CoKA's stored value is used as an item index, so it must be an integer string
                // within CoKA's item range.
                CoKA.SelectedIndex = Convert.ToInt16(dtr.Rows[0]["CoKA"].ToString());
                TDateAsA.Text = dtr.Rows[0]["TDateAsA"].ToString();
                TDateTaA.Text = dtr.Rows[0]["TDateTaA"].ToString();
                TMasahatTaA.Text = dtr.Rows[0]["TMasahatTaA"].ToString();
                TMabAt.Text = dtr.Rows[0]["TMabAt"].ToString();
                TSharhA.Text = dtr.Rows[0]["TSharhA"].ToString();

                SaveButton.Enabled = false;
                EditButton.Enabled = true;

                CoKA.Enabled = false;
                TDateAsA.Enabled = false;
                TDateTaA.Enabled = false;
                TMasahatTaA.Enabled = false;
                TMabAt.Enabled = false;
                TSharhA.Enabled = false;

            }
            // For a new entry CoKA goes back to its first item, and the date boxes are filled or
            // cleared by the ZaribFlag rule below.
            if (dtr.Rows.Count < 1)
            {
                CoKA.SelectedIndex = 0;
                TMasahatTaA.Text = "";
                TMabAt.Text = "";
                TSharhA.Text = "";

                SaveButton.Enabled = true;
                EditButton.Enabled = false;

                CoKA.Enabled = true;
                TMasahatTaA.Enabled = true;
                TMabAt.Enabled = true;
                TSharhA.Enabled = true;

                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    DataTable dtr100 = new DataTable();
                    dtr100 = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");

                    if (dtr100.Rows[0][0].ToString() == "False")
                    {
                        TDateAsA.Enabled = false;
                        TDateTaA.Enabled = false;
                        TDateAsA.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                        // With a date_roze prefix P, TDateTaA gets P/12/30 when ClsFunction.IsDate
                        // accepts that date, otherwise P/12/29.
                        if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30")) TDateTaA.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        else TDateTaA.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";


                    }
                    else
                    {
                        TDateAsA.Enabled = true;
                        TDateTaA.Enabled = true;
                        TDateAsA.Text = ""; TDateTaA.Text = "";
                    }
                }
                else
                {
                    TDateAsA.Enabled = true;
                    TDateTaA.Enabled = true;
                    TDateAsA.Text = "";
                    TDateTaA.Text = "";
                }



            }

        }

        /// <summary>
        /// In this grid the Id sits in cell 6, not cell 0 as in the other grids.
        /// </summary>
        private void DgDarsadAtash_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                // Cleared first so that reselecting the same row still raises TextChanged and
                // reloads the record.
                TIdDPA.Text = "";
                TIdDPA.Text = DgDarsadAtash.CurrentRow.Cells[6].Value.ToString();
            }
            catch { }
        }

        /// <summary>
        /// Mouse counterpart of DgDarsadAtash_KeyUp; the same cell 6 is read.
        /// </summary>
        private void DgDarsadAtash_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                TIdDPA.Text = "";
                TIdDPA.Text = DgDarsadAtash.CurrentRow.Cells[6].Value.ToString();
            }
            catch { }
        }

        /// <summary>
        /// Filters keystrokes for TMasahatTaA: at most ten characters, a nonzero value no higher
        /// than 1000000, a single decimal point and at most two decimal digits; backspace is let
        /// through by the length and zero checks.
        /// </summary>
        private void TMasahatTaA_KeyPress(object sender, KeyPressEventArgs e)
        {

            // Length is checked before the key is added, so a box already longer than nine trimmed
            // characters takes no further key except backspace.
            if (TMasahatTaA.Text.Trim().Length > 9 && e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }

            // If ClsFunction.Val of the current text with the key appended gives 0, the key is
            // refused, which stops the value from staying at zero.
            if (ClsFunction.Val(TMasahatTaA.Text.Trim() + e.KeyChar.ToString()) == 0 && e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }

            // When the whole text is selected, a digit replaces it by hand and the caret goes to
            // the end; there is no return, so the later checks run against this new one-character
            // text and can only keep Handled true.
            if (TMasahatTaA.SelectedText.Length == TMasahatTaA.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TMasahatTaA.Text = e.KeyChar.ToString();
                TMasahatTaA.SelectionStart = TMasahatTaA.Text.Length;
            }

            // Builds the text as it would be after the key replaces the selection; for example
            // "999999" with the caret at the end and '9' typed becomes "9999999", which is over
            // 1000000 and is refused.
            if (ClsFunction.Val(TMasahatTaA.Text.Remove(TMasahatTaA.SelectionStart, TMasahatTaA.SelectionLength).Insert(TMasahatTaA.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000) e.Handled = true;
            // A second decimal point is refused.
            if (TMasahatTaA.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;


            int ind = TMasahatTaA.Text.Trim().IndexOf(".");
            string text = "";
            try
            {
                // Collects the characters after the decimal point; for "12.34" this is "34".
                if (ind > -1) text = TMasahatTaA.Text.Trim().Substring(ind + 1, TMasahatTaA.Text.Trim().Length - ind - 1);
            }
            catch { }
            // Once two decimals exist, every key except backspace is refused, even with the caret
            // before the point, so "12.34" cannot be edited until a character is deleted.
            if (e.KeyChar.ToString() != "\b" && text.Length > 1) e.Handled = true;


        }

        /// <summary>
        /// Same filter as TMasahatTaA_KeyPress, applied to TZaribt: ten characters at most,
        /// nonzero, no more than 1000000, one point and two decimals.
        /// </summary>
        private void TZaribt_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TZaribt.Text.Trim().Length > 9 && e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }

            if (ClsFunction.Val(TZaribt.Text.Trim() + e.KeyChar.ToString()) == 0 && e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }


            // Typing a digit over a full selection replaces the whole text with that digit and
            // moves the caret to the end.
            if (TZaribt.SelectedText.Length == TZaribt.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TZaribt.Text = e.KeyChar.ToString();
                TZaribt.SelectionStart = TZaribt.Text.Length;
            }

            // Value after the key replaces the current selection; above 1000000 the key is
            // refused.
            if (ClsFunction.Val(TZaribt.Text.Remove(TZaribt.SelectionStart, TZaribt.SelectionLength).Insert(TZaribt.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000) e.Handled = true;
            if (TZaribt.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;


            int ind = TZaribt.Text.Trim().IndexOf(".");
            string text = "";
            try
            {
                if (ind > -1) text = TZaribt.Text.Trim().Substring(ind + 1, TZaribt.Text.Trim().Length - ind - 1);
            }
            catch { }
            // With two digits already after the point, only backspace gets through.
            if (e.KeyChar.ToString() != "\b" && text.Length > 1) e.Handled = true;


        }

        /// <summary>
        /// Same filter as TMasahatTaA_KeyPress, applied to TZibanaAs.
        /// </summary>
        private void TZibanaAs_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TZibanaAs.Text.Trim().Length > 9 && e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }

            // A key that would leave ClsFunction.Val of the appended text at 0 is refused,
            // backspace excepted.
            if (ClsFunction.Val(TZibanaAs.Text.Trim() + e.KeyChar.ToString()) == 0 && e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }

            if (TZibanaAs.SelectedText.Length == TZibanaAs.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TZibanaAs.Text = e.KeyChar.ToString();
                TZibanaAs.SelectionStart = TZibanaAs.Text.Length;
            }

            // Value after the key replaces the current selection; above 1000000 the key is
            // refused.
            if (ClsFunction.Val(TZibanaAs.Text.Remove(TZibanaAs.SelectionStart, TZibanaAs.SelectionLength).Insert(TZibanaAs.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000) e.Handled = true;
            if (TZibanaAs.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;


            int ind = TZibanaAs.Text.Trim().IndexOf(".");
            string text = "";
            try
            {
                if (ind > -1) text = TZibanaAs.Text.Trim().Substring(ind + 1, TZibanaAs.Text.Trim().Length - ind - 1);
            }
            catch { }
            // Two decimal digits are the limit; further keys other than backspace are refused.
            if (e.KeyChar.ToString() != "\b" && text.Length > 1) e.Handled = true;


        }

        /// <summary>
        /// Same filter as TMasahatTaA_KeyPress, applied to TZibanaTa.
        /// </summary>
        private void TZibanaTa_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TZibanaTa.Text.Trim().Length > 9 && e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }

            if (ClsFunction.Val(TZibanaTa.Text.Trim() + e.KeyChar.ToString()) == 0 && e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }

            if (TZibanaTa.SelectedText.Length == TZibanaTa.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TZibanaTa.Text = e.KeyChar.ToString();
                TZibanaTa.SelectionStart = TZibanaTa.Text.Length;
            }

            // Value after the key replaces the current selection; above 1000000 the key is
            // refused.
            if (ClsFunction.Val(TZibanaTa.Text.Remove(TZibanaTa.SelectionStart, TZibanaTa.SelectionLength).Insert(TZibanaTa.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000) e.Handled = true;
            if (TZibanaTa.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;


            int ind = TZibanaTa.Text.Trim().IndexOf(".");
            string text = "";
            try
            {
                if (ind > -1) text = TZibanaTa.Text.Trim().Substring(ind + 1, TZibanaTa.Text.Trim().Length - ind - 1);
            }
            catch { }
            // Once two decimals are present, only backspace is accepted.
            if (e.KeyChar.ToString() != "\b" && text.Length > 1) e.Handled = true;

        }

        /// <summary>
        /// Filters keystrokes for TDarsadTa: digits, one decimal point, up to two decimals and a
        /// value of at most 100; control characters pass the character check.
        /// </summary>
        private void TDarsadTa_KeyPress(object sender, KeyPressEventArgs e)
        {
            // The pattern matches a point followed by two digits anywhere in the text, so "5.25"
            // takes no key except backspace (character 8).
            if (Regex.IsMatch(TDarsadTa.Text, @"\.\d\d") && Convert.ToChar(e.KeyChar) != 8)
            { e.Handled = true; }

            if (!char.IsControl(e.KeyChar)
                && !char.IsDigit(e.KeyChar)  // Numbers  
                && e.KeyChar != '.' // Decimal Point  
                && Convert.ToChar(e.KeyChar) != 8)//check for backspace key           
            { e.Handled = true; }

            // The sender must be a TextBox here, since it is cast with as and read directly.
            if (e.KeyChar == '.' && (sender as TextBox).Text.IndexOf('.') > -1)
            { e.Handled = true; }


            // A digit typed over a full selection becomes the whole text, with the caret moved to
            // the end.
            if (TDarsadTa.SelectedText.Length == TDarsadTa.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TDarsadTa.Text = e.KeyChar.ToString();
                TDarsadTa.SelectionStart = TDarsadTa.Text.Length;
            }

            // Value after the key replaces the selection; for example "10" with '1' typed at the
            // end gives "101", which is over 100 and is refused.
            if (ClsFunction.Val(TDarsadTa.Text.Remove(TDarsadTa.SelectionStart, TDarsadTa.SelectionLength).Insert(TDarsadTa.SelectionStart, e.KeyChar.ToString())) > 100)
            {
                e.Handled = true;
                return;
            }


        }

        /// <summary>
        /// Enter in CoVn moves focus to TmabJVn; Handled keeps the Return key from being processed
        /// further by the combo box.
        /// </summary>
        private void CoVn_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TmabJVn.Focus();

            }

        }

        /// <summary>
        /// Enter in CoNt moves focus to TZaribt.
        /// </summary>
        private void CoNt_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TZaribt.Focus();

            }

        }

       

        /// <summary>
        /// Enter in CoVs moves focus to TMabSVs.
        /// </summary>
        private void CoVs_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TMabSVs.Focus();

            }

        }

        

        /// <summary>
        /// Enter in CoKF moves focus to CoKD, which in turn forwards to TDarsadTa.
        /// </summary>
        private void CoKF_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                CoKD.Focus();

            }

        }

        /// <summary>
        /// Enter in CoKD moves focus to TDarsadTa, the last step of the chain that starts at CoKF.
        /// </summary>
        private void CoKD_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TDarsadTa.Focus();

            }

        }

        /// <summary>
        /// Loads the Table_ER_ZarayebListJVN record for the Id in TIdVn and toggles the Vn fields
        /// between showing it and new-entry mode.
        /// </summary>
        private void TIdVn_TextChanged(object sender, EventArgs e)
        {
            dtr2 = ClsFunction.FunQry(false, "select * FROM                Table_ER_ZarayebListJVN  where  Id='" + TIdVn.Text.Trim().Replace("'", "''") + "' and IdZ='" + CodeList + "'  and code_dy='" + ClsFunction.code_dy + "'  ");
            if (dtr2.Rows.Count > 0)
            {
                // CoVn's stored value is used as an item index and must be a valid integer index.
                CoVn.SelectedIndex = Convert.ToInt16(dtr2.Rows[0]["CoVn"].ToString());

                TmabJVn.Text = dtr2.Rows[0]["TmabJVn"].ToString();

                TDateAsVn.Text = dtr2.Rows[0]["TDateAsVn"].ToString();
                TDateTaVn.Text = dtr2.Rows[0]["TDateTaVn"].ToString();
                TSharhVn.Text = dtr2.Rows[0]["TSharhVn"].ToString();


                CoVn.Enabled = false;
                TmabJVn.Enabled = false;
                TDateAsVn.Enabled = false;
                TDateTaVn.Enabled = false;
                TSharhVn.Enabled = false;


                SaveButton.Enabled = false;
                EditButton.Enabled = true;
            }
            // For a new entry CoVn returns to its first item and the amount and description boxes
            // are cleared and enabled.
            if (dtr2.Rows.Count < 1)
            {
                CoVn.SelectedIndex = 0;

                TmabJVn.Text = "";
                TSharhVn.Text = "";
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
                TmabJVn.Enabled = true;
                TSharhVn.Enabled = true;
                CoVn.Enabled = true;

                
                // The date boxes follow the same rule as the other lists: fixed to the date_roze
                // year when code_dy starts with "04" and ZaribFlag is "False", otherwise empty and
                // editable.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    DataTable dtr100 = new DataTable();
                    dtr100 = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");

                    if (dtr100.Rows[0][0].ToString() == "False")
                    {

                       
                        TDateAsVn.Enabled = false;
                        TDateTaVn.Enabled = false;
                        TDateAsVn.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                        if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30")) TDateTaVn.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        else TDateTaVn.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";


                    }
                    else
                    {
                        TDateAsVn.Enabled = true;
                        TDateTaVn.Enabled = true;
                        TDateAsVn.Text = ""; TDateTaVn.Text = "";
                    }
                }
                else
                {
                    TDateAsVn.Enabled = true;
                    TDateTaVn.Enabled = true;
                    TDateAsVn.Text = "";
                    TDateTaVn.Text = "";


                }
            }
        }

        /// <summary>
        /// Loads the Table_ER_ZarayebListMashin record for the Id in TIdM, together with a display
        /// name for its IdM, and toggles the machine fields between showing it and new-entry mode.
        /// </summary>
        private void TIdM_TextChanged(object sender, EventArgs e)
        {
            // The subquery picks Name from Table_EP_Tarif for the same code_dy whose Id equals the
            // row's IdM and whose FormName is the given literal; it is returned as IdMn, which is
            // empty when no such entry exists.
            dtr2 = ClsFunction.FunQry(false, "select IdZ, Id,IdM,(SELECT        Name  FROM            Table_EP_Tarif WHERE        (FormName = N'انواع ادوات') and   code_dy='" + ClsFunction.code_dy.Trim() + "' and Id= Table_ER_ZarayebListMashin.IdM  ) as  IdMn, TmabSa, TDateAsM, TDateTaM, TSharhM     FROM                 Table_ER_ZarayebListMashin  where  Id='" + TIdM.Text.Trim().Replace("'", "''") + "' and IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "' ");
            if (dtr2.Rows.Count > 0)
            {
                // IdMn only displays the looked-up name and is not disabled with the other fields.
                IdMn.Text = dtr2.Rows[0]["IdMn"].ToString();

                IdM.Text = dtr2.Rows[0]["IdM"].ToString();
                TmabSa.Text = dtr2.Rows[0]["TmabSa"].ToString();

                TDateAsM.Text = dtr2.Rows[0]["TDateAsM"].ToString();
                TDateTaM.Text = dtr2.Rows[0]["TDateTaM"].ToString();
                TSharhM.Text = dtr2.Rows[0]["TSharhM"].ToString();



                IdM.Enabled = false;
                TmabSa.Enabled = false;
                TDateAsM.Enabled = false;
                TDateTaM.Enabled = false;
                TSharhM.Enabled = false;



                SaveButton.Enabled = false;
                EditButton.Enabled = true;
            }
            // For a new entry IdM and its name are cleared, and the date boxes follow the
            // ZaribFlag rule below.
            if (dtr2.Rows.Count < 1)
            {
                IdM.Clear();

                IdMn.Text = "";
                TmabSa.Text = "";
                TSharhM.Text = "";
                IdM.Enabled = true;
                TmabSa.Enabled = true;



                SaveButton.Enabled = true;
                EditButton.Enabled = false;
                TmabJVn.Enabled = true;
                TSharhM.Enabled = true;

                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    DataTable dtr100 = new DataTable();
                    dtr100 = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");

                    // Requires at least one row in Table_Setting; the text "False" locks TDateAsM
                    // and TDateTaM to the whole date_roze year.
                    if (dtr100.Rows[0][0].ToString() == "False")
                    {
                        TDateAsM.Enabled = false;
                        TDateTaM.Enabled = false;
                        TDateAsM.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                        // With date_roze prefix P the end date is P/12/30 when ClsFunction.IsDate
                        // accepts it, otherwise P/12/29.
                        if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30")) TDateTaM.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        else TDateTaM.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";


                    }
                    else
                    {
                        TDateAsM.Enabled = true;
                        TDateTaM.Enabled = true;
                        TDateAsM.Text = ""; TDateTaM.Text = "";
                    }
                }
                else
                {
                    TDateAsM.Enabled = true;
                    TDateTaM.Enabled = true;
                    TDateAsM.Text = "";
                    TDateTaM.Text = "";
                }
            }
        }

        /// <summary>
        /// Loads the Table_ER_ZarayebListTablo record for the Id in TIdTab and toggles the Tablo
        /// fields between showing it and new-entry mode.
        /// </summary>
        private void TIdTab_TextChanged(object sender, EventArgs e)
        {
            dtr2 = ClsFunction.FunQry(false, "select * FROM                   Table_ER_ZarayebListTablo  where  Id='" + TIdTab.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' and IdZ='" + CodeList + "' ");
            if (dtr2.Rows.Count > 0)
            {
                // CoNt's stored value becomes its selected index, so it must be an integer within
                // the item range.
                CoNt.SelectedIndex = Convert.ToInt16(dtr2.Rows[0]["CoNt"].ToString());

                TZaribt.Text = dtr2.Rows[0]["TZaribt"].ToString();

                TDateAsT.Text = dtr2.Rows[0]["TDateAsT"].ToString();
                TDateTaT.Text = dtr2.Rows[0]["TDateTaT"].ToString();
                TSharhT.Text = dtr2.Rows[0]["TSharhT"].ToString();


                CoNt.Enabled = false;
                TZaribt.Enabled = false;
                TDateAsT.Enabled = false;
                TDateTaT.Enabled = false;
                TSharhT.Enabled = false;


                SaveButton.Enabled = false;
                EditButton.Enabled = true;
            }
            // For a new entry CoNt returns to its first item, TZaribt and TSharhT are cleared and
            // enabled, and Save replaces Edit.
            if (dtr2.Rows.Count < 1)
            {
                CoNt.SelectedIndex = 0;

                TZaribt.Text = "";
                TSharhT.Text = "";
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
                TZaribt.Enabled = true;
                TSharhT.Enabled = true;
                CoNt.Enabled = true;

                // As in the other loaders, the dates are locked to the date_roze year only when
                // code_dy starts with "04" and ZaribFlag reads "False".
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    DataTable dtr100 = new DataTable();
                    dtr100 = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");

                    if (dtr100.Rows[0][0].ToString() == "False")
                    {
                        TDateAsT.Enabled = false;
                        TDateTaT.Enabled = false;
                        TDateAsT.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                        if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30")) TDateTaT.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        else TDateTaT.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";
                    }
                    else
                    {
                        TDateAsT.Enabled = true;
                        TDateTaT.Enabled = true;
                        TDateAsT.Text = ""; TDateTaT.Text = "";
                    }
                }
                else
                {
                    TDateAsT.Enabled = true;
                    TDateTaT.Enabled = true;
                    TDateAsT.Text = "";
                    TDateTaT.Text = "";
                }


            }
        }

       
    }
}
