/*
 * Handles record lookup and input rules for the form's tabs. When an id text box changes, its
 * TextChanged handler queries the matching table for that id, the current code_dy and the form's
 * CodeList. It then either loads and locks the found row or clears and unlocks the fields for a
 * new entry. The grid KeyUp and MouseUp handlers fill those id boxes from a fixed column of the
 * current grid row, so picking a grid row drives the lookup. Every lookup writes into the shared
 * dtr2 field, which each call overwrites, and two KeyPress handlers keep percentage boxes numeric
 * up to 1000 with two decimals.
 */
using Fensaro;
using System;
using System.Data;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Looks up the TIdVs record in Table_ER_ZarayebListFaaliyat and switches the CoVs,
        /// TMabSVs, date and TSharhVs group between view mode (row found) and entry mode (no row).
        /// The other TextChanged handlers here follow the same pattern for their own tables and
        /// fields, so a change to one mode's rules usually has to be repeated in each of them.
        /// </summary>
        private void TIdVs_TextChanged(object sender, EventArgs e)
        {
            // The lookup is scoped by both code_dy and CodeList, so the same Id under another list
            // or code_dy counts as not found.
            this.dtr2 = ClsFunction.FunQry(false, "select * FROM                   Table_ER_ZarayebListFaaliyat  where  Id='" + this.TIdVs.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' and IdZ='" + this.CodeList + "' ");
            if (this.dtr2.Rows.Count > 0)
            {
                // CoVs holds the combo index as text. It must parse as a 16-bit integer and be a
                // valid item index, or Convert or SelectedIndex throws; for example "2" selects
                // the third item.
                this.CoVs.SelectedIndex = Convert.ToInt16(this.dtr2.Rows[0]["CoVs"].ToString());
                this.TMabSVs.Text = this.dtr2.Rows[0]["TMabSVs"].ToString();
                this.TDateAsVs.Text = this.dtr2.Rows[0]["TDateAsVs"].ToString();
                this.TDateTaVs.Text = this.dtr2.Rows[0]["TDateTaVs"].ToString();
                this.TSharhVs.Text = this.dtr2.Rows[0]["TSharhVs"].ToString();
                // A found record is shown read-only, with Save disabled and Edit enabled, so
                // changing it goes through the Edit button rather than Save.
                this.CoVs.Enabled = false;
                this.TMabSVs.Enabled = false;
                this.TDateAsVs.Enabled = false;
                this.TDateTaVs.Enabled = false;
                this.TSharhVs.Enabled = false;
                this.SaveButton.Enabled = false;
                this.EditButton.Enabled = true;
            }
            // This is the same condition as the block above, written as an early exit: a found
            // record keeps its loaded values and skips the entry-mode reset below.
            if (this.dtr2.Rows.Count >= 1)
            {
                return;
            }
            // In entry mode the fields are cleared and unlocked, Save is enabled, Edit is disabled
            // and the combo goes back to its first item.
            this.CoVs.SelectedIndex = 0;
            this.TMabSVs.Text = "";
            this.TSharhVs.Text = "";
            this.SaveButton.Enabled = true;
            this.EditButton.Enabled = false;
            this.TMabSVs.Enabled = true;
            this.TSharhVs.Enabled = true;
            this.CoVs.Enabled = true;
            this.TDateAsVs.Enabled = true;
            this.TDateTaVs.Enabled = true;
            this.TDateAsVs.Text = "";
            this.TDateTaVs.Text = "";
            // code_dy must be at least two characters long. Only code_dy values starting with "04"
            // consult ZaribFlag; for any other value the else branch leaves the dates enabled and
            // empty, as the lines above already set them.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable dataTable = new DataTable();
                dataTable = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                // Reads the first row of Table_Setting, so that table needs at least one row.
                // ZaribFlag is compared with the text "False", which is what a .NET boolean false
                // gives from ToString; any other value leaves the date boxes enabled and empty.
                if (dataTable.Rows[0][0].ToString() == "False")
                {
                    this.TDateAsVs.Enabled = false;
                    this.TDateTaVs.Enabled = false;
                    // Locks the date range to the year of date_roze, taking its first four
                    // characters as the year. For example, date_roze "1402/05/10" gives the start
                    // date "1402/01/01".
                    this.TDateAsVs.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                    // Day 30 of month 12 becomes the end date only if ClsFunction.IsDate accepts
                    // it for that year; otherwise the end date is day 29. For year 1402 that gives
                    // "1402/12/30" or "1402/12/29". Both branches return, so nothing below runs.
                    if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30"))
                    {
                        this.TDateTaVs.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        return;
                    }
                    this.TDateTaVs.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";
                    return;
                }
            }
            else
            {
                this.TDateAsVs.Enabled = true;
                this.TDateTaVs.Enabled = true;
                this.TDateAsVs.Text = "";
                this.TDateTaVs.Text = "";
            }
        }

        /// <summary>
        /// Runs the same lookup and mode switch as TIdVs_TextChanged, using
        /// Table_ER_ZarayebListTagirkarbari and the id in TIdTk. A found row fills two combos
        /// (CoKF, CoKD) plus TDarsadTa, the two dates and TSharhTa.
        /// </summary>
        private void TIdTk_TextChanged(object sender, EventArgs e)
        {
            this.dtr2 = ClsFunction.FunQry(false, "select * FROM                    Table_ER_ZarayebListTagirkarbari  where  Id='" + this.TIdTk.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' and IdZ='" + this.CodeList + "' ");
            if (this.dtr2.Rows.Count > 0)
            {
                // Both combo columns are stored indexes and must parse as 16-bit integers within
                // each combo's item range.
                this.CoKF.SelectedIndex = Convert.ToInt16(this.dtr2.Rows[0]["CoKF"].ToString());
                this.CoKD.SelectedIndex = Convert.ToInt16(this.dtr2.Rows[0]["CoKD"].ToString());
                this.TDarsadTa.Text = this.dtr2.Rows[0]["TDarsadTa"].ToString();
                this.TDateAsTa.Text = this.dtr2.Rows[0]["TDateAsTa"].ToString();
                this.TDateTaTa.Text = this.dtr2.Rows[0]["TDateTaTa"].ToString();
                this.TSharhTa.Text = this.dtr2.Rows[0]["TSharhTa"].ToString();
                this.CoKD.Enabled = false;
                this.CoKF.Enabled = false;
                this.TDarsadTa.Enabled = false;
                this.TDateAsTa.Enabled = false;
                this.TDateTaTa.Enabled = false;
                this.TSharhTa.Enabled = false;
                this.SaveButton.Enabled = false;
                this.EditButton.Enabled = true;
            }
            if (this.dtr2.Rows.Count >= 1)
            {
                return;
            }
            this.CoKF.SelectedIndex = 0;
            this.CoKD.SelectedIndex = 0;
            this.TDarsadTa.Text = "";
            this.TSharhTa.Text = "";
            this.SaveButton.Enabled = true;
            this.EditButton.Enabled = false;
            this.CoKD.Enabled = true;
            this.TDarsadTa.Enabled = true;
            this.TSharhTa.Enabled = true;
            this.CoKF.Enabled = true;
            this.TDateAsTa.Enabled = true;
            this.TDateTaTa.Enabled = true;
            this.TDateAsTa.Text = "";
            this.TDateTaTa.Text = "";
            // Applies the same fixed-year rule as TIdVs_TextChanged to TDateAsTa and TDateTaTa.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable dataTable = new DataTable();
                dataTable = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                if (dataTable.Rows[0][0].ToString() == "False")
                {
                    this.TDateAsTa.Enabled = false;
                    this.TDateTaTa.Enabled = false;
                    this.TDateAsTa.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                    if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30"))
                    {
                        this.TDateTaTa.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        return;
                    }
                    this.TDateTaTa.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";
                    return;
                }
            }
            else
            {
                this.TDateAsTa.Enabled = true;
                this.TDateTaTa.Enabled = true;
                this.TDateAsTa.Text = "";
                this.TDateTaTa.Text = "";
            }
        }

        /// <summary>
        /// Looks up Table_ER_ZarayebLisParvaneAlmosana by TIdZP. All six loaded values go into text
        /// properties, so unlike the other handlers no column has to parse as a combo index.
        /// </summary>
        private void TIdZP_TextChanged(object sender, EventArgs e)
        {
            this.dtr2 = ClsFunction.FunQry(false, "select * FROM                        Table_ER_ZarayebLisParvaneAlmosana  where  Id='" + this.TIdZP.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' and IdZ='" + this.CodeList + "' ");
            if (this.dtr2.Rows.Count > 0)
            {
                this.TZibanaAs.Text = this.dtr2.Rows[0]["TZibanaAs"].ToString();
                this.TZibanaTa.Text = this.dtr2.Rows[0]["TZibanaTa"].ToString();
                this.TDateAsPA.Text = this.dtr2.Rows[0]["TDateAsPA"].ToString();
                this.TDateTaPA.Text = this.dtr2.Rows[0]["TDateTaPA"].ToString();
                this.TSharhPA.Text = this.dtr2.Rows[0]["TSharhPA"].ToString();
                this.TMabPz.Text = this.dtr2.Rows[0]["TMabPz"].ToString();
                this.TMabPz.Enabled = false;
                this.TZibanaAs.Enabled = false;
                this.TZibanaTa.Enabled = false;
                this.TDateAsPA.Enabled = false;
                this.TDateTaPA.Enabled = false;
                this.TSharhPA.Enabled = false;
                this.SaveButton.Enabled = false;
                this.EditButton.Enabled = true;
            }
            if (this.dtr2.Rows.Count >= 1)
            {
                return;
            }
            this.TMabPz.Clear();
            this.TZibanaAs.Text = "";
            this.TZibanaTa.Text = "";
            this.TSharhPA.Text = "";
            this.SaveButton.Enabled = true;
            this.EditButton.Enabled = false;
            this.TZibanaAs.Enabled = true;
            this.TZibanaTa.Enabled = true;
            this.TMabPz.Enabled = true;
            this.TSharhPA.Enabled = true;
            this.TDateAsPA.Enabled = true;
            this.TDateTaPA.Enabled = true;
            this.TDateAsPA.Text = "";
            this.TDateTaPA.Text = "";
            // The fixed-year dates for this group go to TDateAsPA and TDateTaPA.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable dataTable = new DataTable();
                dataTable = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                if (dataTable.Rows[0][0].ToString() == "False")
                {
                    this.TDateAsPA.Enabled = false;
                    this.TDateTaPA.Enabled = false;
                    this.TDateAsPA.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                    if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30"))
                    {
                        this.TDateTaPA.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        return;
                    }
                    this.TDateTaPA.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";
                    return;
                }
            }
            else
            {
                this.TDateAsPA.Enabled = true;
                this.TDateTaPA.Enabled = true;
                this.TDateAsPA.Text = "";
                this.TDateTaPA.Text = "";
            }
        }

        /// <summary>
        /// Copies the value in column index 5 of DgJT's current row into TIdVn, whose change drives
        /// that group's lookup. The box is cleared first so that TextChanged fires even when the
        /// new value equals the old one, because assigning an unchanged Text raises no event. As a
        /// result, each selection first runs a lookup for the empty id.
        /// </summary>
        private void DgJT_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                // If there is no current row or the cell value is null, the exception is discarded
                // and TIdVn stays empty.
                this.TIdVn.Text = "";
                this.TIdVn.Text = this.DgJT.CurrentRow.Cells[5].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Mouse counterpart of DgJT_KeyUp, so both clicking a row and moving with the arrow keys
        /// reload TIdVn.
        /// </summary>
        private void DgJT_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                this.TIdVn.Text = "";
                this.TIdVn.Text = this.DgJT.CurrentRow.Cells[5].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// DgKM fills TIdM from column index 5, clearing it first for the same reason as
        /// DgJT_KeyUp.
        /// </summary>
        private void DgKM_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                this.TIdM.Text = "";
                this.TIdM.Text = this.DgKM.CurrentRow.Cells[5].Value.ToString();
            }
            catch
            {
            }
        }

        private void DgKM_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                this.TIdM.Text = "";
                this.TIdM.Text = this.DgKM.CurrentRow.Cells[5].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// DgTablo fills TIdTab from column index 5.
        /// </summary>
        private void DgTablo_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                this.TIdTab.Text = "";
                this.TIdTab.Text = this.DgTablo.CurrentRow.Cells[5].Value.ToString();
            }
            catch
            {
            }
        }

        private void DgTablo_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                this.TIdTab.Text = "";
                this.TIdTab.Text = this.DgTablo.CurrentRow.Cells[5].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// DgFH fills TIdVs, which runs TIdVs_TextChanged above.
        /// </summary>
        private void DgFH_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                this.TIdVs.Text = "";
                this.TIdVs.Text = this.DgFH.CurrentRow.Cells[5].Value.ToString();
            }
            catch
            {
            }
        }

        private void DgFH_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                this.TIdVs.Text = "";
                this.TIdVs.Text = this.DgFH.CurrentRow.Cells[5].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// DgTA reads column index 6, not 5, into TIdTk. A change to DgTA's column order therefore
        /// has to be made in both of its handlers.
        /// </summary>
        private void DgTA_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                this.TIdTk.Text = "";
                this.TIdTk.Text = this.DgTA.CurrentRow.Cells[6].Value.ToString();
            }
            catch
            {
            }
        }

        private void DgTA_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                this.TIdTk.Text = "";
                this.TIdTk.Text = this.DgTA.CurrentRow.Cells[6].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// DgPA also reads index 6, here into TIdZP, which triggers TIdZP_TextChanged.
        /// </summary>
        private void DgPA_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                this.TIdZP.Text = "";
                this.TIdZP.Text = this.DgPA.CurrentRow.Cells[6].Value.ToString();
            }
            catch
            {
            }
        }

        private void DgPA_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                this.TIdZP.Text = "";
                this.TIdZP.Text = this.DgPA.CurrentRow.Cells[6].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// F1 in this box opens Frm_EP_F1A as a modal dialog, with formtype set to 222 before it is
        /// shown. Nothing is read back from the dialog.
        /// </summary>
        private void IdM_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                new Frm_EP_F1A
                {
                    formtype = 222
                }.ShowDialog();
            }
        }

        private void Frm_AR_Am_Arse_Darsad1_Load(object sender, EventArgs e)
        {
            this.tab1.DisplaySelectedTextOnly = false;
        }

        /// <summary>
        /// Filters typed keys for ZPSH so its text stays a decimal with at most one point, at most
        /// two digits after it, and a value no greater than 1000. Each check can only set e.Handled
        /// to true, so a later check can block a key an earlier one let through, but none can
        /// unblock it.
        /// </summary>
        private void ZPSH_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Once the text contains a point followed by two digits, every key except backspace is
            // refused, including digits before the point and other control keys. For example, with
            // "12.50", typing "3" anywhere is blocked until a character is deleted.
            if (Regex.IsMatch(this.ZPSH.Text, "\\.\\d\\d") && Convert.ToChar(e.KeyChar) != '\b')
            {
                e.Handled = true;
            }
            // Only digits, the point and control characters get through; letters, spaces and signs
            // such as '-' are refused.
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && e.KeyChar != '.' && Convert.ToChar(e.KeyChar) != '\b')
            {
                e.Handled = true;
            }
            // A second point is refused. The text here is read through sender instead of ZPSH.
            if (e.KeyChar == '.' && (sender as TextBox).Text.IndexOf('.') > -1)
            {
                e.Handled = true;
            }
            // When the whole text is selected, a digit replaces it directly: the key is consumed,
            // Text becomes that one digit and the caret moves to the end. For example, selecting
            // "750" and typing 4 leaves "4". Empty text also passes this test (0 == 0), so the
            // first digit typed into an empty box is set this way too.
            if (this.ZPSH.SelectedText.Length == this.ZPSH.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                this.ZPSH.Text = e.KeyChar.ToString();
                this.ZPSH.SelectionStart = this.ZPSH.Text.Length;
            }
            // Builds the text as it would be after the key replaces the selection at the caret,
            // and refuses the key if ClsFunction.Val of it exceeds 1000. With "100" and the caret
            // at the end, "0" gives "1000" and is allowed, while "999" plus "9" gives "9999" and
            // is refused.
            if (ClsFunction.Val(this.ZPSH.Text.Remove(this.ZPSH.SelectionStart, this.ZPSH.SelectionLength).Insert(this.ZPSH.SelectionStart, e.KeyChar.ToString())) > 1000.0)
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Applies the same rules as ZPSH_KeyPress to ZPBH, with the same 1000 ceiling and
        /// two-decimal limit; the point check again reads the text through sender.
        /// </summary>
        private void ZPBH_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (Regex.IsMatch(this.ZPBH.Text, "\\.\\d\\d") && Convert.ToChar(e.KeyChar) != '\b')
            {
                e.Handled = true;
            }
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && e.KeyChar != '.' && Convert.ToChar(e.KeyChar) != '\b')
            {
                e.Handled = true;
            }
            if (e.KeyChar == '.' && (sender as TextBox).Text.IndexOf('.') > -1)
            {
                e.Handled = true;
            }
            if (this.ZPBH.SelectedText.Length == this.ZPBH.Text.Length && char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                this.ZPBH.Text = e.KeyChar.ToString();
                this.ZPBH.SelectionStart = this.ZPBH.Text.Length;
            }
            if (ClsFunction.Val(this.ZPBH.Text.Remove(this.ZPBH.SelectionStart, this.ZPBH.SelectionLength).Insert(this.ZPBH.SelectionStart, e.KeyChar.ToString())) > 1000.0)
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Sets calriro.set_narmafzar.NoeMali to 3 and set_data.NoeBarname to "Dehyari", then calls
        /// set_data.Lode. Because of this order, NewButton_Click runs only after Lode has returned.
        /// </summary>
        private void ButtonX5_Click(object sender, EventArgs e)
        {
            calriro.set_narmafzar.NoeMali = 3;
            calriro.set_data.NoeBarname = "Dehyari";
            calriro.set_data.Lode();
            // NewButton_Click receives a null sender and null arguments, so it must not rely on
            // either.
            this.NewButton_Click(null, null);
        }

        /// <summary>
        /// Pressing F1 in TDeh repeats the steps of ButtonX5_Click, so the two copies have to be
        /// kept in step.
        /// </summary>
        private void TDeh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                calriro.set_narmafzar.NoeMali = 3;
                calriro.set_data.NoeBarname = "Dehyari";
                calriro.set_data.Lode();
                this.NewButton_Click(null, null);
            }
        }

        /// <summary>
        /// Looks up Table_ER_ZarayebListGathderakht by TIdGDr, selecting named columns only. A
        /// found row fills the TDateAsA1 and TDateTaA1 range plus TMOhitBAs, TMOhitBTa, TMabAsle,
        /// TMabJarime and TSharhGderakht, and then the same view and entry mode rules as the other
        /// handlers apply.
        /// </summary>
        private void TIdGDr_TextChanged(object sender, EventArgs e)
        {
            this.dtr2 = ClsFunction.FunQry(false, "select IdZ, Id, TDateAsA, TDateTaA, TMOhitBAs, TMOhitBTa, TMabAsle, TMabJarime, TSharhGderakht  FROM            Table_ER_ZarayebListGathderakht  where    Id='" + this.TIdGDr.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' and IdZ='" + this.CodeList + "' ");
            if (this.dtr2.Rows.Count > 0)
            {
                this.TDateTaA1.Text = this.dtr2.Rows[0]["TDateTaA"].ToString();
                this.TDateAsA1.Text = this.dtr2.Rows[0]["TDateAsA"].ToString();
                this.TMOhitBAs.Text = this.dtr2.Rows[0]["TMOhitBAs"].ToString();
                this.TMOhitBTa.Text = this.dtr2.Rows[0]["TMOhitBTa"].ToString();
                this.TMabAsle.Text = this.dtr2.Rows[0]["TMabAsle"].ToString();
                this.TMabAsle.Text = this.dtr2.Rows[0]["TMabAsle"].ToString();
                this.TMabJarime.Text = this.dtr2.Rows[0]["TMabJarime"].ToString();
                this.TSharhGderakht.Text = this.dtr2.Rows[0]["TSharhGderakht"].ToString();
                this.SaveButton.Enabled = false;
                this.EditButton.Enabled = true;
                this.TDateTaA1.Enabled = false;
                this.TDateAsA1.Enabled = false;
                this.TMOhitBAs.Enabled = false;
                this.TMOhitBAs.Enabled = false;
                this.TMOhitBTa.Enabled = false;
                this.TMabAsle.Enabled = false;
                this.TMabJarime.Enabled = false;
                this.TSharhGderakht.Enabled = false;
            }
            if (this.dtr2.Rows.Count >= 1)
            {
                return;
            }
            this.TMOhitBAs.Text = "";
            this.TMOhitBTa.Text = "";
            this.TMabAsle.Text = "";
            this.TMabAsle.Text = "";
            this.TMabJarime.Text = "";
            this.TSharhGderakht.Text = "";
            this.SaveButton.Enabled = true;
            this.EditButton.Enabled = false;
            this.TMOhitBAs.Enabled = true;
            this.TMOhitBAs.Enabled = true;
            this.TMOhitBTa.Enabled = true;
            this.TMabAsle.Enabled = true;
            this.TMabJarime.Enabled = true;
            this.TSharhGderakht.Enabled = true;
            this.TDateAsA1.Enabled = true;
            this.TDateTaA1.Enabled = true;
            this.TDateAsA1.Text = "";
            this.TDateTaA1.Text = "";
            // Applies the same fixed-year rule to TDateAsA1 and TDateTaA1.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable dataTable = new DataTable();
                dataTable = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                if (dataTable.Rows[0][0].ToString() == "False")
                {
                    this.TDateAsA1.Enabled = false;
                    this.TDateTaA1.Enabled = false;
                    this.TDateAsA1.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                    if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30"))
                    {
                        this.TDateTaA1.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        return;
                    }
                    this.TDateTaA1.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";
                    return;
                }
            }
            else
            {
                this.TDateAsA1.Enabled = true;
                this.TDateTaA1.Enabled = true;
                this.TDateAsA1.Text = "";
                this.TDateTaA1.Text = "";
            }
        }

        /// <summary>
        /// Reads the same table and columns as TIdGDr_TextChanged, but takes the id from TIdGOR and
        /// fills a different group. TMOhitBAs and TMOhitBTa become the indexes of NoeD and OmreD,
        /// TMabAsle goes to MablaghD and TSharhGderakht to SharhD; TMabJarime is selected but not
        /// shown.
        /// </summary>
        private void TIdGOR_TextChanged(object sender, EventArgs e)
        {
            this.dtr2 = ClsFunction.FunQry(false, "select IdZ, Id, TDateAsA, TDateTaA, TMOhitBAs, TMOhitBTa, TMabAsle, TMabJarime, TSharhGderakht  FROM            Table_ER_ZarayebListGathderakht  where    Id='" + this.TIdGOR.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' and IdZ='" + this.CodeList + "' ");
            if (this.dtr2.Rows.Count > 0)
            {
                this.DateAzD.Text = this.dtr2.Rows[0]["TDateAsA"].ToString();
                this.DateTaD.Text = this.dtr2.Rows[0]["TDateTaA"].ToString();
                // Here those two columns must parse as 16-bit integers within the NoeD and OmreD
                // item ranges, whereas TIdGDr_TextChanged puts the same columns into text
                // properties.
                this.NoeD.SelectedIndex = Convert.ToInt16(this.dtr2.Rows[0]["TMOhitBAs"].ToString());
                this.OmreD.SelectedIndex = Convert.ToInt16(this.dtr2.Rows[0]["TMOhitBTa"].ToString());
                this.MablaghD.Text = this.dtr2.Rows[0]["TMabAsle"].ToString();
                this.SharhD.Text = this.dtr2.Rows[0]["TSharhGderakht"].ToString();
                this.SaveButton.Enabled = false;
                this.EditButton.Enabled = true;
                this.DateAzD.Enabled = false;
                this.DateTaD.Enabled = false;
                this.NoeD.Enabled = false;
                this.OmreD.Enabled = false;
                this.MablaghD.Enabled = false;
                this.SharhD.Enabled = false;
            }
            if (this.dtr2.Rows.Count >= 1)
            {
                return;
            }
            // In entry mode, NoeD and OmreD are reset by assigning empty Text, not SelectedIndex 0
            // as the other groups' combos are.
            this.NoeD.Text = "";
            this.OmreD.Text = "";
            this.MablaghD.Text = "";
            this.SharhD.Text = "";
            this.SaveButton.Enabled = true;
            this.EditButton.Enabled = false;
            this.NoeD.Enabled = true;
            this.OmreD.Enabled = true;
            this.MablaghD.Enabled = true;
            this.SharhD.Enabled = true;
            this.DateAzD.Enabled = true;
            this.DateTaD.Enabled = true;
            this.DateAzD.Text = "";
            this.DateTaD.Text = "";
            // Applies the fixed-year rule to DateAzD and DateTaD when code_dy starts with "04" and
            // ZaribFlag reads "False".
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable dataTable = new DataTable();
                dataTable = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                if (dataTable.Rows[0][0].ToString() == "False")
                {
                    this.DateAzD.Enabled = false;
                    this.DateTaD.Enabled = false;
                    this.DateAzD.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                    if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30"))
                    {
                        this.DateTaD.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        return;
                    }
                    this.DateTaD.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";
                    return;
                }
            }
            else
            {
                this.DateAzD.Enabled = true;
                this.DateTaD.Enabled = true;
                this.DateAzD.Text = "";
                this.DateTaD.Text = "";
            }
        }
    }
}
