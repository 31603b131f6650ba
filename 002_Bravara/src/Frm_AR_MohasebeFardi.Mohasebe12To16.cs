/*
 * Filters keystrokes for several numeric text boxes and computes charges for sections 12 to 16 of
 * an individual calculation form. The KeyPress handlers limit the three measurement boxes to ten
 * characters, a value of at most 1,000,000 and two decimals, and limit the percentage box to 100.
 * Each BtnMohasebeN_Click checks its required fields and its date, looks up rates through
 * ClsFunction.FunQry filtered by ClsFunction.code_dy and that date, and writes an amount into
 * TMabAvarezN. Every calculator then sets TMabkolN to that amount minus TMTN, so TMTN must already
 * hold its value when the button is pressed. The calculators swallow every exception, so a failed
 * lookup or conversion leaves the results partly or wholly unchanged and shows no message.
 */
using System;
using System.Data;
using System.Windows.Forms;

namespace Bravara
{
	public partial class Frm_AR_MohasebeFardi : System.Windows.Forms.Form
	{
        #region/*متود های کنترل تکست باکس*/
        /// <summary>
        /// Each test either rejects the key by setting Handled or lets it through. The first two
        /// tests also return, so the checks after them are skipped.
        /// </summary>
        private void TArzeMabar3_KeyPress(object sender, KeyPressEventArgs e)
        {
            // t is the trimmed length. Once it reaches 10, every key but backspace is refused.
            int t = TArzeMabar3.Text.Trim().Length;
            if (t > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }
            // If appending the key gives a string that ClsFunction.Val turns into 0, the key is
            // refused unless it is backspace.
            if (ClsFunction.Val(TArzeMabar3.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }
            // When all of the text is selected, a digit replaces it and the caret moves to the
            // end. This also happens in an empty box, where both lengths are 0. Handled stops the
            // control from inserting the key a second time.
            if (TArzeMabar3.SelectedText.Length == TArzeMabar3.Text.Length & Char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TArzeMabar3.Text = e.KeyChar.ToString();
                TArzeMabar3.SelectionStart = (TArzeMabar3.Text.Length);
            }
            // Builds the text as it would read after the key replaces the selection at the caret,
            // and refuses values above 1,000,000. For example, "999999" with the caret at the end
            // plus '9' gives 9999999, which is refused.
            if (ClsFunction.Val(TArzeMabar3.Text.Remove(TArzeMabar3.SelectionStart, TArzeMabar3.SelectionLength).Insert(TArzeMabar3.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000) e.Handled = true;
            // A second decimal point is refused.
            if (TArzeMabar3.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".") e.Handled = true;
            int dotIndex = TArzeMabar3.Text.Trim().IndexOf(".");
            string decimals = "";
            // decimals holds the digits after the point, or stays empty when there is none.
            try { if (dotIndex > -1) decimals = TArzeMabar3.Text.Trim().Substring(dotIndex + 1, TArzeMabar3.Text.Trim().Length - dotIndex - 1); }
            catch { }
            // Once two digits follow the point, any key other than backspace is refused, even one
            // typed before the point. With "12.34", a '5' at the front is blocked, and only the
            // select-all replacement above gets past this.
            if (e.KeyChar.ToString() != "\b" & decimals.Length > 1) e.Handled = true;
        }
        /// <summary>
        /// Applies the same filter as TArzeMabar3_KeyPress to TMasahatK2: at most ten characters, a
        /// nonzero value no higher than 1,000,000, one point and two decimals.
        /// </summary>
        private void TMasahatK2_KeyPress(object sender, KeyPressEventArgs e)
        {
            int t = TMasahatK2.Text.Trim().Length;
            if (t > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }
            if (ClsFunction.Val(TMasahatK2.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }
            if (TMasahatK2.SelectedText.Length == TMasahatK2.Text.Length & Char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TMasahatK2.Text = e.KeyChar.ToString();
                TMasahatK2.SelectionStart = (TMasahatK2.Text.Length);
            }
            if (ClsFunction.Val(TMasahatK2.Text.Remove(TMasahatK2.SelectionStart, TMasahatK2.SelectionLength).Insert(TMasahatK2.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000) e.Handled = true;
            if (TMasahatK2.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".") e.Handled = true;
            int dotIndex = TMasahatK2.Text.Trim().IndexOf(".");
            string decimals = "";
            try { if (dotIndex > -1) decimals = TMasahatK2.Text.Trim().Substring(dotIndex + 1, TMasahatK2.Text.Trim().Length - dotIndex - 1); }
            catch { }
            if (e.KeyChar.ToString() != "\b" & decimals.Length > 1) e.Handled = true;
        }
        /// <summary>
        /// Applies the same filter as TArzeMabar3_KeyPress to TArzeMabar2.
        /// </summary>
        private void TArzeMabar2_KeyPress(object sender, KeyPressEventArgs e)
        {
            int t = TArzeMabar2.Text.Trim().Length;
            if (t > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }
            if (ClsFunction.Val(TArzeMabar2.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
                return;
            }
            if (TArzeMabar2.SelectedText.Length == TArzeMabar2.Text.Length & Char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TArzeMabar2.Text = e.KeyChar.ToString();
                TArzeMabar2.SelectionStart = (TArzeMabar2.Text.Length);
            }
            if (ClsFunction.Val(TArzeMabar2.Text.Remove(TArzeMabar2.SelectionStart, TArzeMabar2.SelectionLength).Insert(TArzeMabar2.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000) e.Handled = true;
            if (TArzeMabar2.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".") e.Handled = true;
            int dotIndex = TArzeMabar2.Text.Trim().IndexOf(".");
            string decimals = "";
            try
            {
                if (dotIndex > -1) decimals = TArzeMabar2.Text.Trim().Substring(dotIndex + 1, TArzeMabar2.Text.Trim().Length - dotIndex - 1);
            }
            catch { }
            if (e.KeyChar.ToString() != "\b" & decimals.Length > 1) e.Handled = true;
        }

        /// <summary>
        /// Filters the percentage box without trimming and with no length limit. No test returns
        /// early, so every test runs for every key, and any one of them can refuse it.
        /// </summary>
        private void TDarsadAzaf_KeyPress(object sender, KeyPressEventArgs e)
        {
            // The pattern finds a point followed by two digits. Once that exists, every key but
            // backspace (character code 8) is refused.
            if (System.Text.RegularExpressions.Regex.IsMatch(TDarsadAzaf.Text, @"\.\d\d") && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }

            // Printable characters other than digits and '.' are refused. Control keys such as
            // backspace pass.
            if (!Char.IsControl(e.KeyChar) && !Char.IsDigit(e.KeyChar) && (e.KeyChar != '.') && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }

            // Reads the text through sender rather than TDarsadAzaf, so the single-point rule
            // applies to whichever box raised the event.
            if (e.KeyChar == '.'
                && (sender as TextBox).Text.IndexOf('.') > -1)
            {
                e.Handled = true;
            }

            // A digit typed over a fully selected or empty box replaces the text, as in the other
            // filters.
            if (TDarsadAzaf.SelectedText.Length == TDarsadAzaf.Text.Length & Char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
                TDarsadAzaf.Text = e.KeyChar.ToString();
                TDarsadAzaf.SelectionStart = (TDarsadAzaf.Text.Length);
            }

            // Caps the resulting value at 100. With "10" and the caret at the end, typing '1'
            // gives 101 and is refused, while '0' gives 100 and is accepted.
            if (ClsFunction.Val(TDarsadAzaf.Text.Remove(TDarsadAzaf.SelectionStart, TDarsadAzaf.SelectionLength).Insert(TDarsadAzaf.SelectionStart, e.KeyChar.ToString())) > 100) { e.Handled = true; }
        }


        /// <summary>
        /// Recomputes section 5 on each key release. TMabAvarez5 becomes TSumAvarez5 plus
        /// TAvarezKarshenasi5, and TMabkol5 becomes that sum minus TMT5. For example, 500 + 200 =
        /// 700, and less 100 gives 600. Enter, Down and Up are skipped.
        /// </summary>
        private void TAvarezKarshenasi5_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Enter & e.KeyCode != Keys.Down & e.KeyCode != Keys.Up)
            {
                TMabAvarez5.Text = (ClsFunction.Val(TSumAvarez5.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi5.Text.Trim())).ToString();
                TMabkol5.Text = (ClsFunction.Val(TMabAvarez5.Text.Trim()) - ClsFunction.Val(TMT5.Text)).ToString();
            }
        }
        #endregion
        /// <summary>
        /// F1 creates a new Frm_EP_F1A with formtype 223 on each press and shows it modally.
        /// </summary>
        private void TNoeM_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                new Frm_EP_F1A { formtype = 223 }.ShowDialog();
            }

        }
        /// <summary>
        /// Section 16 checks its inputs and fetches the coefficient valid on TDate16 for the Co1_16
        /// option. It then turns that coefficient into the amount.
        /// </summary>
        private void BtnMohasebe16_Click(object sender, EventArgs e)
        {
            try
            {
                // Because & binds tighter than |, TTon is required only when option 3 is selected.
                // TNameShakhash16, TAvarez and TDate16 are required for every option.
                if (Co1_16.SelectedIndex == 3 & string.IsNullOrEmpty(TTon.Text.Trim()) | string.IsNullOrEmpty(TNameShakhash16.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate16.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                    return;
                }

                if (ClsFunction.IsDate(TDate16.Text) == false)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                    return;
                }

                double Durset = 0;

                DataTable _Tbl2 = new DataTable();
                // Matches rows for this code_dy and combo index whose start is on or before
                // TDate16 and whose end is on or after it or empty. ORDER BY Id DESC makes row 0
                // the match with the highest Id.
                _Tbl2 = ClsFunction.FunQry(false, @" select TmabJVn as  TDarsadTafkikarse from Table_ER_ZarayebListJVN where   " +
                                                                         @" CoVn   ='" + Co1_16.SelectedIndex.ToString() + @"' and code_dy='" + ClsFunction.code_dy + "' and " +
                                                                         @"   TDateAsVn<='" + TDate16.Text.Trim().Replace("'", "''") + @"'  and (  TDateTaVn>='" + TDate16.Text.Trim().Replace("'", "''") + @"' or TDateTaVn='') " +
                                                                         @"ORDER BY Id DESC ");
                // With no matching row, the handler returns without a message and the earlier
                // results stay.
                if (_Tbl2.Rows.Count < 1) return;
                double f = ClsFunction.Val(_Tbl2.Rows[0]["TDarsadTafkikarse"].ToString().Trim());

                // Options 0 to 2 use the coefficient as it is, and option 3 multiplies it by TTon.
                // For example, 2000 with TTon 3 gives 6000. Any other index leaves Durset at 0, so
                // the amount shown is 0.
                if (Co1_16.SelectedIndex == 0) Durset = f;
                if (Co1_16.SelectedIndex == 1) Durset = f;
                if (Co1_16.SelectedIndex == 2) Durset = f;
                if (Co1_16.SelectedIndex == 3) Durset = f * ClsFunction.Val(TTon.Text);

                TMabAvarez16.Text = Durset.ToString();

                TMabkol16.Text = (ClsFunction.Val(TMabAvarez16.Text.Trim()) - ClsFunction.Val(TMT16.Text)).ToString();
            }
            catch { }
        }
        /// <summary>
        /// Blanks the section 16 amount, TDT16, TMT16 and the net. The name, date and option inputs
        /// stay.
        /// </summary>
        private void BtnDel16_Click(object sender, EventArgs e)
        {
            TMabAvarez16.Text = "";
            TDT16.Text = "";
            TMT16.Text = "";
            TMabkol16.Text = "";
        }

        // مربوط به مالکیت ماشین های راهسازی و آماده حرکت ماشین
        private void BtnDel15_Click(object sender, EventArgs e)
        {
            // Blanks the section 15 results, including the percentage share in TMabArzesh15.
            TMabArzesh15.Text = "";
            TMabAvarez15.Text = "";
            TDT15.Text = "";
            TMT15.Text = "";
            TMabkol15.Text = "";
        }
        /// <summary>
        /// Section 15 multiplies the hours worked by the machine's hourly rate. It adds a
        /// percentage share only when the chosen TAvarez item qualifies for it.
        /// </summary>
        private void BtnMohasebe15_Click(object sender, EventArgs e)
        {
            try
            {
                if (string.IsNullOrEmpty(TNameShakhash15.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate15.Text.Trim()) | string.IsNullOrEmpty(TNameM.Text.Trim()) | string.IsNullOrEmpty(TSaatKarkard.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                    return;
                }

                if (ClsFunction.IsDate(TDate15.Text) == false)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                    return;
                }

                DataTable _Tbl = new DataTable();
                // Fetches the TmabSa rate for the IdM equal to TNoeM's text that is valid on
                // TDate15, taking the highest Id. With no row the rate stays 0, so the amount
                // becomes 0 and the handler does not stop.
                _Tbl = ClsFunction.FunQry(false, "select TmabSa  from " +
                                                  "Table_ER_ZarayebListMashin " +
                                                  "where code_dy='" + ClsFunction.code_dy + "' and  IdM='" + TNoeM.Text.Trim().Replace("'", "''") + "'" +
                                                  "  and  TDateAsM<='" + TDate15.Text.Trim().Replace("'", "''") + "'  and (  TDateTaM>='" + TDate15.Text.Trim().Replace("'", "''") + "' or TDateTaM='') " +
                                                  "ORDER BY Id DESC  ");

                double SaatArzeshRiyali = 0;
                if (_Tbl.Rows.Count > 0) SaatArzeshRiyali = ClsFunction.Val(_Tbl.Rows[0][0].ToString());

                // Math.Round uses banker's rounding by default, so a product of 2.5 becomes 2 and
                // 3.5 becomes 4.
                double Arzesh = Math.Round(SaatArzeshRiyali * ClsFunction.Val(TSaatKarkard.Text));


                double DarsadMalyat = 0;
                bool ff = false;
                // Looks up the TAvarez item by its Tag and only continues if its Arzesh flag is
                // '1'. A null Tag throws here, and the catch ends the handler with nothing
                // written.
                _Tbl = ClsFunction.FunQry(ff, " select Name from Table_AR_M_Avarez " +
                                                      " where Arzesh='1' and  Id='" + TAvarez.Tag.ToString().Replace("'", "''") + @"' and code_dy='" + ClsFunction.code_dy + "' ");
                if (_Tbl.Rows.Count > 0)
                {
                    bool gg = false;
                    // Adds the malyat and avarez values from the arzesh_seting row that covers
                    // TDate15 and whose five code parts, joined with '/', equal
                    // ClsFunction.code_dy. Their sum is used as a percentage, and it stays 0 when
                    // either lookup finds nothing.
                    _Tbl = ClsFunction.FunQry(gg, " SELECT malyat,avarez  from arzesh_seting  where  date_as <='" + TDate15.Text.Replace("'", "''") +
                                                                      "' and   date_ta >='" + TDate15.Text.Replace("'", "''") + @"'  and    rtrim( ltrim(code_a))+'/'+ " +
                                                                      @"rtrim(ltrim(code_sh))+'/'+ rtrim(ltrim(code_b)) +'/'+ rtrim(ltrim(code_da)) +'/'+ rtrim(ltrim(code_dy))  ='" + ClsFunction.code_dy + "' ");
                    if (_Tbl.Rows.Count > 0) DarsadMalyat = ClsFunction.Val(_Tbl.Rows[0][0].ToString()) + ClsFunction.Val(_Tbl.Rows[0][1].ToString());
                }

                // The share is rounded on its own and then added to the base value to form
                // TMabAvarez15.
                TMabArzesh15.Text = Math.Round((Arzesh * DarsadMalyat) / 100).ToString();
                TMabAvarez15.Text = (Arzesh + Math.Round((Arzesh * DarsadMalyat) / 100)).ToString();

                TMabkol15.Text = (ClsFunction.Val(TMabAvarez15.Text.Trim()) - ClsFunction.Val(TMT15.Text)).ToString();

                // Worked example: a rate of 50000 and 4 hours give 200000, and a 9% total gives a
                // share of 18000. TMabAvarez15 is then 218000, TMabkol15 with TMT15 at 0 is
                // 218000, and TMabkolN15 adds the share again to reach 236000.
                TMabkolN15.Text = (ClsFunction.Val(TMabkol15.Text) + ClsFunction.Val(TMabArzesh15.Text)).ToString();
            }
            catch { }
        }

        /// <summary>
        /// F1 sets the shared Classfrm.SForm_EP_F1 instance's caption and document name to the same
        /// text and its formtype to 322, then shows that instance modally.
        /// </summary>
        private void TNS_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "انتخاب نوع ساختمان";
                Classfrm.SForm_EP_F1.Text = "انتخاب نوع ساختمان";
                Classfrm.SForm_EP_F1.formtype = 322;
                Classfrm.SForm_EP_F1.ShowDialog();
            }
        }
        /// <summary>
        /// Section 14 builds the amount from THA, and outside the "04" case also from THB and
        /// mohasebe2Kar, after checking seven required fields and the date.
        /// </summary>
        private void BtnMohasebe14_Click(object sender, EventArgs e)
        {
            try
            {
                if (string.IsNullOrEmpty(TNameShakhash14.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate14.Text.Trim()) | string.IsNullOrEmpty(TTolh.Text.Trim()) | string.IsNullOrEmpty(TArzh.Text.Trim()) | string.IsNullOrEmpty(TZekhamath.Text.Trim()) | string.IsNullOrEmpty(TMabTon.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                    return;
                }

                if (ClsFunction.IsDate(TDate14.Text) == false)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                    return;
                }
                // When code_dy starts with "04", the amount is THA alone, rounded, and
                // TAvarezKarshenasi14 is emptied. If code_dy is shorter than two characters,
                // Substring throws and the catch swallows it.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    TAvarezKarshenasi14.Text = "";
                    TMabAvarez14.Text = (Math.Round(ClsFunction.Val(THA.Text))).ToString();
                    TMabkol14.Text = (ClsFunction.Val(TMabAvarez14.Text.Trim()) - ClsFunction.Val(TMT14.Text)).ToString();
                }
                else
                {
                    // mohasebe2Kar is called once for the display box and again for the sum. For
                    // example, THA 1200.4 and THB 300.2 round to 1501, and mohasebe2Kar's result
                    // is added to that.
                    TAvarezKarshenasi14.Text = mohasebe2Kar(TDate14.Text).ToString();
                    TMabAvarez14.Text = (Math.Round(ClsFunction.Val(THA.Text) + ClsFunction.Val(THB.Text)) + mohasebe2Kar(TDate14.Text)).ToString();
                    TMabkol14.Text = (ClsFunction.Val(TMabAvarez14.Text.Trim()) - ClsFunction.Val(TMT14.Text)).ToString();
                }
               
            }
            catch { }
        }

        /// <summary>
        /// Clear() empties TAvarezKarshenasi14 the same way the other lines assign an empty string.
        /// </summary>
        private void BtnDel14_Click(object sender, EventArgs e)
        {
            TAvarezKarshenasi14.Clear();
            TMabAvarez14.Text = "";
            TDT14.Text = "";
            TMT14.Text = "";
            TMabkol14.Text = "";
        }

        /// <summary>
        /// Section 13's amount is one hundredth of a rounded sum of two products. The first is Mab
        /// from Table_ER_ArzeshMamelat times TMArse, and the second is Mablagh from
        /// Table_AR_Am_Ayan_Sakhteman times TMasAyan.
        /// </summary>
        private void BtnMohasebe13_Click(object sender, EventArgs e)
        {
            try
            {
                if (string.IsNullOrEmpty(TNameShakhash13.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate13.Text.Trim()) | string.IsNullOrEmpty(TMArse.Text.Trim()) | string.IsNullOrEmpty(TMasAyan.Text.Trim()) | string.IsNullOrEmpty(TNS.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                    return;
                }

                if (ClsFunction.IsDate(TDate13.Text) == false)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                    return;
                }

                DataTable _Tbl = new DataTable();
                _Tbl = ClsFunction.FunQry(false, "select TZaribt  from Table_ER_ZarayebListTablo where   " +
                                                  "code_dy='" + ClsFunction.code_dy + "' and  code_dy='" + ClsFunction.code_dy + "' and  CoNt='" + Co1_13.SelectedIndex + "'" +
                                                  "  and  TDateAsT>='" + TDate13.Text.Trim().Replace("'", "''") + "'  and (  TDateTaT<='" + TDate13.Text.Trim().Replace("'", "''") + "' or TDateTaT='') " +
                                                  "ORDER BY Id DESC  ");

                // This factor is applied after rounding, so the amount can carry decimals. For
                // example, a sum of 13,000,050 gives 130000.5.
                double DarsadMalyat = 0.01;

                bool ff = false;
                // Picks the highest-Id Mablagh for the Co1_13 index and the numeric value of
                // TNS.Tag. With no row, AmHazine stays 0 and only the Mab term counts.
                _Tbl = ClsFunction.FunQry(ff, " select Mablagh  from Table_AR_Am_Ayan_Sakhteman where  code_dy='" + ClsFunction.code_dy + "'  and  IdCom='" +
                                                                         Co1_13.SelectedIndex + "'  and  NoeSakhteman='" +
                                                                         ClsFunction.Val(TNS.Tag.ToString()) + @"'  ORDER BY Id DESC  ");
                double AmHazine = 0;
                if (_Tbl.Rows.Count > 0) AmHazine = ClsFunction.Val(_Tbl.Rows[0][0].ToString());



                DataTable dtGroh = new DataTable();
                DataTable dtArzesh = new DataTable();


                DataTable dttable = new DataTable();
                // The dehyari row only acts as a gate. If the joined code parts match no row, the
                // handler returns silently.
                dtGroh = ClsFunction.FunQry(false, @" select Groh from dehyari where " +
                                         " Ltrim(Rtrim(code_a)) + '/' + Ltrim(Rtrim(code_sh)) + '/' + Ltrim(Rtrim(code_b)) + '/' + " +
                                          "Ltrim(Rtrim(code_da)) + '/' + Ltrim(Rtrim(code_dy))  ='" + ClsFunction.code_dy + "'   ");
                if (dtGroh.Rows.Count < 1) return;

                // A Co2_13 index below 2, including -1 when nothing is chosen, selects Noe '0'.
                // Index 2 selects '1', and any higher index selects '2'.
                string SerieAmar = "0";
                if (Co2_13.SelectedIndex < 2) SerieAmar = "0";//اصلی پایه
                if (Co2_13.SelectedIndex == 2) SerieAmar = "1";//غیر اصلی یایه
                if (Co2_13.SelectedIndex > 2) SerieAmar = "2";
                dtArzesh = ClsFunction.FunQry(false, " select Mab, TAsArzMabar, TTaArzMabar, TZaArzMabar, TAsArzMabar2, TTaArzMabar2, TZaArzMabar2 from " +
                                                             @"Table_ER_ArzeshMamelat where       code_dy='" + ClsFunction.code_dy + "'  and    " +
                                                             @"Noe='" + SerieAmar + "'   and    DateAs <='" + TDate13.Text.Replace("'", "''") + "'  and  " +
                                                             @"(DateTa >='" + TDate13.Text.Replace("'", "''") + "' or DateTa='')  ORDER BY   Id DESC  ");

                // With no rate row valid on TDate13, the handler returns silently and the old
                // results stay.
                if (dtArzesh.Rows.Count < 1) return;
                double HazinehSakht = ClsFunction.Val(dtArzesh.Rows[0]["Mab"].ToString().Trim());
                // Worked example: Mab 100000 × TMArse 120 = 12,000,000, and Mablagh 50000 ×
                // TMasAyan 20 = 1,000,000. The total of 13,000,000 × 0.01 gives 130000.
                double sum = Math.Round((HazinehSakht * ClsFunction.Val(TMArse.Text) + AmHazine * ClsFunction.Val(TMasAyan.Text))) * DarsadMalyat;
                TMabAvarez13.Text = sum.ToString();
                TMabkol13.Text = (ClsFunction.Val(TMabAvarez13.Text.Trim()) - ClsFunction.Val(TMT13.Text)).ToString();
            }
            catch { }
        }

        /// <summary>
        /// Blanks the section 13 amount, TDT13, TMT13 and the net.
        /// </summary>
        private void BtnDel13_Click(object sender, EventArgs e)
        {
            TMabAvarez13.Text = "";
            TDT13.Text = "";
            TMT13.Text = "";
            TMabkol13.Text = "";
        }

        /// <summary>
        /// Section 12 multiplies TOmreDarakht by 750000 and adds TDarsadAzaf percent of that
        /// product. The result is halved when ChGAmd is checked and is never less than 1,000,000.
        /// </summary>
        private void BtnMohasebe12_Click(object sender, EventArgs e)
        {
            try
            {
                if (string.IsNullOrEmpty(TNameShakhash12.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate12.Text.Trim()) | string.IsNullOrEmpty(TOmreDarakht.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                    return;
                }

                if (ClsFunction.IsDate(TDate12.Text) == false)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                    return;
                }

                // Both parts are rounded separately. For example, 3 and 10% give 2,250,000 +
                // 225,000 = 2,475,000.
                double mablagh = Math.Round(ClsFunction.Val(TOmreDarakht.Text) * 750000) +
                    Math.Round((ClsFunction.Val(TOmreDarakht.Text) * 750000) * ClsFunction.Val(TDarsadAzaf.Text) / 100);

                // Halving comes before the minimum, so a halved result below 1,000,000 is still
                // raised to it. For example, 2,475,000 halves to 1,237,500. With 1 and 0%, 750,000
                // halves to 375,000 and is raised to 1,000,000.
                if (ChGAmd.Checked) mablagh = Math.Round(mablagh / 2);
                if (mablagh < 1000000) mablagh = 1000000;
                TMabAvarez12.Text = mablagh.ToString();
                TMabkol12.Text = (ClsFunction.Val(TMabAvarez12.Text.Trim()) - ClsFunction.Val(TMT12.Text)).ToString();
            }
            catch { }
        }

        /// <summary>
        /// Blanks the section 12 amount, TDT12, TMT12 and the net.
        /// </summary>
        private void BtnDel12_Click(object sender, EventArgs e)
        {
            TMabAvarez12.Text = "";
            TDT12.Text = "";
            TMT12.Text = "";
            TMabkol12.Text = "";
        }

    }
}
