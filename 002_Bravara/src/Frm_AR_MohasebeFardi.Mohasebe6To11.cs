/*
 * Six click handlers each compute a charge for one numbered section (6 to 11) of the form, and six
 * more clear that section's result boxes. Each compute handler checks its required text boxes and
 * the date, then reads rate or coefficient rows from SQL tables through ClsFunction.FunQry. It
 * filters by the static ClsFunction.code_dy and by a date range, where an empty end date counts as
 * still open, and keeps the newest matching row (ORDER BY Id DESC, row 0). The looked-up values
 * are multiplied with the user's entries. The total goes into a TMabAvarez box, and the TMT box is
 * subtracted to fill the TMabkol box; most sections also add mohasebe2Kar for the date. Every
 * exception is caught and dropped, so a failure leaves the boxes as they were before the click, or
 * partly updated.
 */
#region

using System;
using System.Data;
using System.Windows.Forms;

#endregion

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Computes section 11 as coefficient × Mab × TMST × TTMT, rounded, then subtracts TMT11 to
        /// get the remainder. Example: coefficient 1.2, Mab 1000, TMST 50, TTMT 3 give 180000; with
        /// TMT11 at 30000 the remainder is 150000.
        /// </summary>
        private void BtnMohasebe11_Click(object sender, EventArgs e)
        {
            try
            {
                // The non-short-circuit | runs every IsNullOrEmpty check. Any one blank box,
                // including the shared TAvarez box, stops the calculation before any query runs.
                if (string.IsNullOrEmpty(TNameShakhash11.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) |
                    string.IsNullOrEmpty(TDate11.Text.Trim()) | string.IsNullOrEmpty(TMST.Text.Trim()) |
                    string.IsNullOrEmpty(TTMT.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر",
                                                       "انصراف",
                                                       MessageBoxButtons.OK, MessageBoxIcon.Hand,
                                                       MessageBoxDefaultButton.Button1,
                                                       MessageBoxOptions.RightAlign);
                    return;
                }
                // The date is checked before it is put into the queries. An invalid date shows the
                // second message and writes nothing.
                if (!ClsFunction.IsDate(TDate11.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر",
                                                       "انصراف",
                                                       MessageBoxButtons.OK, MessageBoxIcon.Hand,
                                                       MessageBoxDefaultButton.Button1,
                                                       MessageBoxOptions.RightAlign);
                    return;
                }
                // Looks up the coefficient for the selected Co1_11 index and the entered date. The
                // index goes into the SQL as text, so nothing selected (-1) is sent as '-1'.
                // Single quotes in the date are doubled so they stay inside the literal.
                DataTable dt = ClsFunction.FunQry(false,
                                                  "select TZaribt  from Table_ER_ZarayebListTablo where  code_dy='" +
                                                  ClsFunction.code_dy + "' and  CoNt='" + Co1_11.SelectedIndex +
                                                  "'  and  TDateAsT<='" + TDate11.Text.Trim().Replace("'", "''") +
                                                  "'  and (  TDateTaT>='" + TDate11.Text.Trim().Replace("'", "''") +
                                                  "' or TDateTaT='') ORDER BY Id DESC  ");
                // If no row matches, the coefficient stays 0, so the computed charge is 0 rather
                // than an error.
                double ZarayebListTablo = 0;
                if (dt.Rows.Count > 0)
                {
                    ZarayebListTablo = ClsFunction.Val(dt.Rows[0][0].ToString());
                }
                DataTable groh = new DataTable();
                DataTable dt1 = new DataTable();
                // Acts only as a guard. The five dehyari code columns are trimmed and joined with
                // '/' and compared to code_dy. If no row matches, the handler returns with no
                // output written; the Groh value itself is not read.
                groh =
                    ClsFunction.FunQry(false,
                                       " select Groh from dehyari where  Ltrim(Rtrim(code_a)) + '/' + Ltrim(Rtrim(code_sh)) + '/' + Ltrim(Rtrim(code_b)) + '/' + Ltrim(Rtrim(code_da)) + '/' + Ltrim(Rtrim(code_dy))  ='" +
                                       ClsFunction.code_dy + "'   ");
                if (groh.Rows.Count < 1) return;
                string groh1 = "0";
                // Turns the Co2_11 index into the Noe value. Indexes 0 and 1, and also -1 when
                // nothing is selected, give "0"; index 2 gives "1"; 3 and above give "2".
                if (Co2_11.SelectedIndex < 2) groh1 = "0";
                if (Co2_11.SelectedIndex == 2) groh1 = "1";
                if (Co2_11.SelectedIndex > 2) groh1 = "2";
                dt1 = ClsFunction.FunQry(false,
                                         " select Mab, TAsArzMabar, TTaArzMabar, TZaArzMabar, TAsArzMabar2, TTaArzMabar2, TZaArzMabar2 from Table_ER_ArzeshMamelat where       code_dy='" +
                                         ClsFunction.code_dy + "'  and    Noe='" + groh1 + "'   and    DateAs <='" +
                                         TDate11.Text.Replace("'", "''") + "'  and  (DateTa >='" +
                                         TDate11.Text.Replace("'", "''") + "' or DateTa='')  ORDER BY   Id DESC  ");
                // Without a Mab row there is no base value, so the handler returns and leaves the
                // outputs untouched. Only the Mab column of the returned row is used.
                if (dt1.Rows.Count < 1) return;
                double MabVal = ClsFunction.Val(dt1.Rows[0]["Mab"].ToString().Trim());
                // Math.Round with no mode rounds halves to the even neighbour, so 2.5 becomes 2
                // and 3.5 becomes 4.
                double mab =
                    Math.Round(ZarayebListTablo*MabVal*ClsFunction.Val(TMST.Text)*ClsFunction.Val(TTMT.Text));
                TMabAvarez11.Text = mab.ToString();
                // The remainder is computed from the text just written to TMabAvarez11, so it uses
                // the rounded value.
                TMabkol11.Text = (ClsFunction.Val(TMabAvarez11.Text.Trim()) - ClsFunction.Val(TMT11.Text)).ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Empties the four result boxes of section 11, including TMT11, which feeds the
        /// subtraction. The input boxes and combo boxes are not changed.
        /// </summary>
        private void BtnDel11_Click(object sender, EventArgs e)
        {
            TMabAvarez11.Text = "";
            TDT11.Text = "";
            TMT11.Text = "";
            TMabkol11.Text = "";
        }

        /// <summary>
        /// Computes section 10 as coefficient × Mab × TMSF × TTRF, rounded, minus TMT10. Its
        /// coefficient table has no combo filter, so only code_dy and the date choose the row.
        /// Example: 0.8 × 500 × 20 × 4 = 32000.
        /// </summary>
        private void BtnMohasebe10_Click(object sender, EventArgs e)
        {
            try
            {
                // Blank checks for section 10's name, the shared TAvarez box, the date, and both
                // numeric inputs. All are run, and any blank one aborts.
                if (string.IsNullOrEmpty(TNameShakhash10.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) |
                    string.IsNullOrEmpty(TDate10.Text.Trim()) | string.IsNullOrEmpty(TMSF.Text.Trim()) |
                    string.IsNullOrEmpty(TTRF.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر",
                                                       "انصراف",
                                                       MessageBoxButtons.OK, MessageBoxIcon.Hand,
                                                       MessageBoxDefaultButton.Button1,
                                                       MessageBoxOptions.RightAlign);
                    return;
                }
                if (!ClsFunction.IsDate(TDate10.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر",
                                                       "انصراف",
                                                       MessageBoxButtons.OK, MessageBoxIcon.Hand,
                                                       MessageBoxDefaultButton.Button1,
                                                       MessageBoxOptions.RightAlign);
                    return;
                }
                // Uses the newest coefficient row whose range covers the date. A blank TDateTaA
                // means the row has no end date.
                DataTable dt = ClsFunction.FunQry(false,
                                                  "select TZarib  from Table_ER_ZarayebListMashagel where    TDateAsA<='" +
                                                  TDate10.Text.Trim().Replace("'", "''") + "' and code_dy='" +
                                                  ClsFunction.code_dy +
                                                  "' and (  TDateTaA>='" + TDate10.Text.Trim().Replace("'", "''") +
                                                  "' or TDateTaA='') ORDER BY Id DESC  ");
                // Stays 0 when no coefficient row covers the date, which makes the charge 0.
                double ZarayebListMashagel = 0;
                if (dt.Rows.Count > 0)
                {
                    ZarayebListMashagel = ClsFunction.Val(dt.Rows[0][0].ToString());
                }
                DataTable groh = new DataTable();
                DataTable dt1 = new DataTable();
                // Uses the same dehyari check as section 11. Only the presence of a row matters;
                // when it is missing the handler returns silently.
                groh =
                    ClsFunction.FunQry(false,
                                       " select Groh from dehyari where  Ltrim(Rtrim(code_a)) + '/' + Ltrim(Rtrim(code_sh)) + '/' + Ltrim(Rtrim(code_b)) + '/' + Ltrim(Rtrim(code_da)) + '/' + Ltrim(Rtrim(code_dy))  ='" +
                                       ClsFunction.code_dy + "'   ");
                if (groh.Rows.Count < 1) return;
                string groh1 = "0";
                // Co1_10 picks Noe in the same way: -1, 0 or 1 give "0", 2 gives "1", and higher
                // indexes give "2".
                if (Co1_10.SelectedIndex < 2) groh1 = "0";
                if (Co1_10.SelectedIndex == 2) groh1 = "1";
                if (Co1_10.SelectedIndex > 2) groh1 = "2";
                dt1 =
                    ClsFunction.FunQry(false,
                                       " select Mab, TAsArzMabar, TTaArzMabar, TZaArzMabar, TAsArzMabar2, TTaArzMabar2, TZaArzMabar2 from Table_ER_ArzeshMamelat where       code_dy='" +
                                       ClsFunction.code_dy +
                                       "'  and    Noe='" + groh1 + "'   and    DateAs <='" +
                                       TDate10.Text.Replace("'", "''") +
                                       "'  and  (DateTa >='" +
                                       TDate10.Text.Replace("'", "''") + "' or DateTa='')  ORDER BY   Id DESC  ");
                // If no Mab row exists for this Noe and date, the handler returns and no output
                // changes.
                if (dt1.Rows.Count < 1) return;
                double MabVal = ClsFunction.Val(dt1.Rows[0]["Mab"].ToString().Trim());
                double arz =
                    Math.Round(ZarayebListMashagel*MabVal*ClsFunction.Val(TMSF.Text)*ClsFunction.Val(TTRF.Text));
                TMabAvarez10.Text = arz.ToString();
                // The remainder subtracts TMT10 from the rounded charge text. A blank TMT10 is
                // parsed by ClsFunction.Val.
                TMabkol10.Text = (ClsFunction.Val(TMabAvarez10.Text.Trim()) - ClsFunction.Val(TMT10.Text)).ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Resets section 10's four result boxes and leaves the inputs in place.
        /// </summary>
        private void BtnDel10_Click(object sender, EventArgs e)
        {
            TMabAvarez10.Text = "";
            TDT10.Text = "";
            TMT10.Text = "";
            TMabkol10.Text = "";
        }

        /// <summary>
        /// Section 9 reads an amount for the Co1_9 index and date. Its extra steps depend on the
        /// first two characters of code_dy. A code_dy shorter than two characters makes Substring
        /// throw; the exception is swallowed, so nothing is shown. Unlike the other sections, the
        /// result here is not rounded.
        /// </summary>
        private void BtnMohasebe9_Click(object sender, EventArgs e)
        {
            try
            {
                // TMasahatHerfa is required only while it is visible. The & means blank and
                // visible; when the box is hidden, an empty value passes.
                if ((string.IsNullOrEmpty(TMasahatHerfa.Text.Trim()) & TMasahatHerfa.Visible) |
                    string.IsNullOrEmpty(TNameShakhash9.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) |
                    string.IsNullOrEmpty(TDate9.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر",
                                                       "انصراف",
                                                       MessageBoxButtons.OK, MessageBoxIcon.Hand,
                                                       MessageBoxDefaultButton.Button1,
                                                       MessageBoxOptions.RightAlign);
                    return;
                }
                if (!ClsFunction.IsDate(TDate9.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر",
                                                       "انصراف",
                                                       MessageBoxButtons.OK, MessageBoxIcon.Hand,
                                                       MessageBoxDefaultButton.Button1,
                                                       MessageBoxOptions.RightAlign);
                    return;
                }
                // Fetches the newest TMabSVs for the Co1_9 index whose date range covers the
                // entered date. This is the base amount.
                DataTable dt = ClsFunction.FunQry(false,
                                                  "select TMabSVs  from Table_ER_ZarayebListFaaliyat where  code_dy='" +
                                                  ClsFunction.code_dy + "' and CoVs='" + Co1_9.SelectedIndex +
                                                  "'  and  TDateAsVs<='" + TDate9.Text.Trim().Replace("'", "''") +
                                                  "'  and (  TDateTaVs>='" + TDate9.Text.Trim().Replace("'", "''") +
                                                  "' or TDateTaVs='') ORDER BY Id DESC  ");
                // Remains 0 if no row matches. Every later product then stays 0 too.
                double mabsVs = 0;
                if (dt.Rows.Count > 0)
                {
                    mabsVs = ClsFunction.Val(dt.Rows[0][0].ToString());
                }
                // For this prefix the base amount is scaled by the Mab value for Noe '1', which is
                // fixed here and not taken from a combo, and by TMasahatHerfa. Example: 200 × 1500
                // × 40 = 12000000.
                if (ClsFunction.code_dy.Substring(0, 2) == "26")
                {
                    DataTable dt1 = ClsFunction.FunQry(false,
                                                       " select Mab, TAsArzMabar, TTaArzMabar, TZaArzMabar, TAsArzMabar2, TTaArzMabar2, TZaArzMabar2 from Table_ER_ArzeshMamelat where      code_dy='" +
                                                       ClsFunction.code_dy + "'  and    Noe='1'   and    DateAs <='" +
                                                       TDate9.Text.Trim().Replace("'", "''") + "'  and  (DateTa >='" +
                                                       TDate9.Text.Trim().Replace("'", "''") +
                                                       "' or DateTa='')  ORDER BY   Id DESC  ");
                    // A missing Mab row returns before TSumAvarez9 is written, so the section
                    // keeps its old values.
                    if (dt1.Rows.Count < 1) return;
                    double dt1Val = ClsFunction.Val(dt1.Rows[0]["Mab"].ToString().Trim());
                    mabsVs = mabsVs*dt1Val*ClsFunction.Val(TMasahatHerfa.Text);
                }
                // Written before the prefix branch, so the sum box shows the same amount in both
                // branches below.
                TSumAvarez9.Text = mabsVs.ToString();
                // For this prefix mohasebe2Kar is not added: its box is blanked and the total
                // equals the sum.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    TAvarezKarshenasi9.Text = "";
                    TMabAvarez9.Text = mabsVs.ToString();
                    TMabkol9.Text = (ClsFunction.Val(TMabAvarez9.Text.Trim()) - ClsFunction.Val(TMT9.Text)).ToString();
                }
                else
                {
                    // mohasebe2Kar is called twice with the same date, once for its own box and
                    // once inside the total. The total adds the second call's result, not the text
                    // shown.
                    TAvarezKarshenasi9.Text = mohasebe2Kar(TDate9.Text).ToString();
                    TMabAvarez9.Text = (mabsVs + mohasebe2Kar(TDate9.Text)).ToString();
                    TMabkol9.Text = (ClsFunction.Val(TMabAvarez9.Text.Trim()) - ClsFunction.Val(TMT9.Text)).ToString();
                }
            }
            catch
            {
            }
        }

        /// <summary>
        /// Clears section 9's six result boxes, including the mohasebe2Kar box and TMT9.
        /// TMasahatHerfa and the other inputs keep their values.
        /// </summary>
        private void BtnDel9_Click(object sender, EventArgs e)
        {
            TAvarezKarshenasi9.Clear();
            TSumAvarez9.Text = "";
            TMabAvarez9.Text = "";
            TDT9.Text = "";
            TMT9.Text = "";
            TMabkol9.Text = "";
        }

        /// <summary>
        /// Section 8 looks up a coefficient keyed by two combo indexes and multiplies it by TMabK.
        /// For one code_dy prefix it also multiplies by a Mab value. It then adds mohasebe2Kar and
        /// subtracts TMT8. Example: 0.3 × 1000000 gives a sum of 300000.
        /// </summary>
        private void BtnMohasebe8_Click(object sender, EventArgs e)
        {
            try
            {
                // All four required checks run. Any blank box shows the first message and stops.
                if (string.IsNullOrEmpty(TNameShakhash8.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) |
                    string.IsNullOrEmpty(TDate8.Text.Trim()) | string.IsNullOrEmpty(TMabK.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر",
                                                       "انصراف",
                                                       MessageBoxButtons.OK, MessageBoxIcon.Hand,
                                                       MessageBoxDefaultButton.Button1,
                                                       MessageBoxOptions.RightAlign);
                    return;
                }
                if (!ClsFunction.IsDate(TDate8.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر",
                                                       "انصراف",
                                                       MessageBoxButtons.OK, MessageBoxIcon.Hand,
                                                       MessageBoxDefaultButton.Button1,
                                                       MessageBoxOptions.RightAlign);
                    return;
                }
                // Both Co1_8 and Co2_8 indexes filter the coefficient row, as well as code_dy and
                // the date range. An unselected combo sends '-1'.
                DataTable dt = ClsFunction.FunQry(false,
                                                  "select TDarsadTa  from Table_ER_ZarayebListTagirkarbari where   code_dy='" +
                                                  ClsFunction.code_dy + "' and CoKF='" + Co1_8.SelectedIndex +
                                                  "'  and  CoKD='" + Co2_8.SelectedIndex +
                                                  "'  and  TDateAsTa<='" + TDate8.Text.Trim().Replace("'", "''") +
                                                  "'  and (  TDateTaTa>='" + TDate8.Text.Trim().Replace("'", "''") +
                                                  "' or TDateTaTa='') ORDER BY Id DESC  ");
                // Defaults to 0 when nothing matches, so the sum is 0.
                double ZarayebListTagirkarbari = 0;
                if (dt.Rows.Count > 0)
                {
                    ZarayebListTagirkarbari = ClsFunction.Val(dt.Rows[0][0].ToString());
                }
                // This first sum is overwritten inside the branch below when the prefix matches.
                // Otherwise it is final.
                TSumAvarez8.Text =
                    Math.Round(ZarayebListTagirkarbari*ClsFunction.Val(TMabK.Text)).ToString();
                if (ClsFunction.code_dy.Substring(0, 2) == "26")
                {
                    DataTable dt1 = new DataTable();
                    string groh1 = "0";
                    // Only two Noe values are used here: index 0 or -1 gives "0", and any positive
                    // index gives "1".
                    if (Co2_8.SelectedIndex == 0) groh1 = "0";
                    if (Co2_8.SelectedIndex > 0) groh1 = "1";
                    double dt1Val = 0;
                    // Unlike the other Mab lookups, a missing row does not stop this handler.
                    dt1 = ClsFunction.FunQry(false,
                                             " select Mab, TAsArzMabar, TTaArzMabar, TZaArzMabar, TAsArzMabar2, TTaArzMabar2, TZaArzMabar2 from Table_ER_ArzeshMamelat where      code_dy='" +
                                             ClsFunction.code_dy + "'  and    Noe='" + groh1 + "'   and    DateAs <='" +
                                             TDate + "'  and  (DateTa >='" +
                                             TDate + "' or DateTa='')  ORDER BY   Id DESC  ");
                    // If no Mab row matches, dt1Val stays 0 and the rewritten sum becomes 0.
                    if (dt1.Rows.Count > 0) dt1Val = ClsFunction.Val(dt1.Rows[0]["Mab"].ToString().Trim());
                    TSumAvarez8.Text =
                        Math.Round(ZarayebListTagirkarbari*ClsFunction.Val(TMabK.Text)*dt1Val).ToString();
                }
                // Parses the sum back from its box, so the rounded figure is what gets added to
                // mohasebe2Kar.
                TMabAvarez8.Text =
                    (ClsFunction.Val(TSumAvarez8.Text) + mohasebe2Kar(TDate8.Text)).ToString();
                TAvarezKarshenasi8.Text = mohasebe2Kar(TDate8.Text).ToString();
                // Remainder equals the total minus TMT8. This runs only if every step above
                // finished without throwing.
                TMabkol8.Text = (ClsFunction.Val(TMabAvarez8.Text.Trim()) - ClsFunction.Val(TMT8.Text)).ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Empties section 8's result boxes and leaves the inputs and combo choices alone.
        /// </summary>
        private void BtnDel8_Click(object sender, EventArgs e)
        {
            TAvarezKarshenasi8.Clear();
            TSumAvarez8.Text = "";
            TMabAvarez8.Text = "";
            TDT8.Text = "";
            TMT8.Text = "";
            TMabkol8.Text = "";
        }

        /// <summary>
        /// Section 7 multiplies Mab by the TMsV area and by a coefficient chosen by area band and
        /// date. It then adds mohasebe2Kar and subtracts TMT7. Example: Mab 2000 × area 150 × 0.5 =
        /// 150000.
        /// </summary>
        private void BtnMohasebe7_Click(object sender, EventArgs e)
        {
            try
            {
                // TMsV is required as well as the name, TAvarez and the date, because the area is
                // used both in the band lookup and in the product.
                if (string.IsNullOrEmpty(TNameShakhash7.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) |
                    string.IsNullOrEmpty(TDate7.Text.Trim()) | string.IsNullOrEmpty(TMsV.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر",
                                                       "انصراف",
                                                       MessageBoxButtons.OK, MessageBoxIcon.Hand,
                                                       MessageBoxDefaultButton.Button1,
                                                       MessageBoxOptions.RightAlign);
                    return;
                }
                if (!ClsFunction.IsDate(TDate7.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر",
                                                       "انصراف",
                                                       MessageBoxButtons.OK, MessageBoxIcon.Hand,
                                                       MessageBoxDefaultButton.Button1,
                                                       MessageBoxOptions.RightAlign);
                    return;
                }
                DataTable dt = new DataTable();
                DataTable groh = new DataTable();
                DataTable dt1 = new DataTable();
                // A dehyari row must exist for code_dy or the handler returns. Its Groh value is
                // not used.
                groh =
                    ClsFunction.FunQry(false,
                                       " select Groh from dehyari where  Ltrim(Rtrim(code_a)) + '/' + Ltrim(Rtrim(code_sh)) + '/' + Ltrim(Rtrim(code_b)) + '/' + Ltrim(Rtrim(code_da)) + '/' + Ltrim(Rtrim(code_dy))  ='" +
                                       ClsFunction.code_dy + "'   ");
                if (groh.Rows.Count < 1) return;
                string groh1 = "0";
                // The Co1_7 index selects Noe: below 2 (including -1) gives "0", exactly 2 gives
                // "1", and above 2 gives "2".
                if (Co1_7.SelectedIndex < 2) groh1 = "0";
                if (Co1_7.SelectedIndex == 2) groh1 = "1";
                if (Co1_7.SelectedIndex > 2) groh1 = "2";
                dt1 =
                    ClsFunction.FunQry(false,
                                       " select Mab, TAsArzMabar, TTaArzMabar, TZaArzMabar, TAsArzMabar2, TTaArzMabar2, TZaArzMabar2 from Table_ER_ArzeshMamelat where      code_dy='" +
                                       ClsFunction.code_dy + "'  and    Noe='" + groh1 + "'   and    DateAs <='" +
                                       TDate7.Text.Replace("'", "''") + "'  and  (DateTa >='" +
                                       TDate7.Text.Replace("'", "''") + "' or DateTa='')  ORDER BY   Id DESC  ");
                // The Mab row is required. Without it the handler returns before any box is
                // written.
                if (dt1.Rows.Count < 1) return;
                double dt1Val = ClsFunction.Val(dt1.Rows[0]["Mab"].ToString().Trim());
                double ZarayebListElhagBeRosta = 0;
                // Finds the band that contains the area, with both bounds inclusive: TMetrashAs <=
                // area <= TMetrashTa. The area is parsed by ClsFunction.Val before it is put into
                // the query. Where bands overlap, the highest Id wins.
                dt =
                    ClsFunction.FunQry(false,
                                       " select TZarib from Table_ER_ZarayebListElhagBeRosta where          TMetrashAs<='" +
                                       ClsFunction.Val(TMsV.Text) + "' and code_dy='" +
                                       ClsFunction.code_dy +
                                       "'   and  TMetrashTa>='" +
                                       ClsFunction.Val(TMsV.Text) + "' and  TDateAsA<='" +
                                       TDate7.Text.Trim().Replace("'", "''") +
                                       "'  and (  TDateTaA>='" +
                                       TDate7.Text.Trim().Replace("'", "''") + "' or TDateTaA='') ORDER BY Id DESC ");
                // If no band contains the area, the coefficient stays 0 and the sum is 0.
                if (dt.Rows.Count > 0)
                {
                    ZarayebListElhagBeRosta = ClsFunction.Val(dt.Rows[0][0].ToString());
                }
                TSumAvarez7.Text =
                    Math.Round(dt1Val*ClsFunction.Val(TMsV.Text)*ZarayebListElhagBeRosta).ToString();
                // The total adds mohasebe2Kar to the rounded sum read back from TSumAvarez7.
                TMabAvarez7.Text =
                    (ClsFunction.Val(TSumAvarez7.Text) + mohasebe2Kar(TDate7.Text)).ToString();
                TAvarezKarshenasi7.Text = mohasebe2Kar(TDate7.Text).ToString();
                TMabkol7.Text = (ClsFunction.Val(TMabAvarez7.Text.Trim()) - ClsFunction.Val(TMT7.Text)).ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Clears section 7's six result boxes. TMsV and the other inputs keep their values.
        /// </summary>
        private void BtnDel7_Click(object sender, EventArgs e)
        {
            TAvarezKarshenasi7.Clear();
            TSumAvarez7.Text = "";
            TMabAvarez7.Text = "";
            TDT7.Text = "";
            TMT7.Text = "";
            TMabkol7.Text = "";
        }

        /// <summary>
        /// Section 6 computes Mab × average of TArzG and TTolG × TMsG/4 × TArzD × 0.1, rounded,
        /// then adds mohasebe2Kar and subtracts TMT6. No separate coefficient table is read here.
        /// </summary>
        private void BtnMohasebe6_Click(object sender, EventArgs e)
        {
            try
            {
                // Seven boxes are required: the name, the shared TAvarez, the date and the four
                // measurements used in the formula.
                if (string.IsNullOrEmpty(TNameShakhash6.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) |
                    string.IsNullOrEmpty(TDate6.Text.Trim()) | string.IsNullOrEmpty(TArzG.Text.Trim()) |
                    string.IsNullOrEmpty(TTolG.Text.Trim()) | string.IsNullOrEmpty(TMsG.Text.Trim()) |
                    string.IsNullOrEmpty(TArzD.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر",
                                                       "انصراف",
                                                       MessageBoxButtons.OK, MessageBoxIcon.Hand,
                                                       MessageBoxDefaultButton.Button1,
                                                       MessageBoxOptions.RightAlign);
                    return;
                }
                if (!ClsFunction.IsDate(TDate6.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر",
                                                       "انصراف",
                                                       MessageBoxButtons.OK, MessageBoxIcon.Hand,
                                                       MessageBoxDefaultButton.Button1,
                                                       MessageBoxOptions.RightAlign);
                    return;
                }
                DataTable dt = new DataTable();
                DataTable groh = new DataTable();
                DataTable dt1 = new DataTable();
                // The dehyari lookup is only an existence check. If it finds no row, nothing is
                // calculated.
                groh =
                    ClsFunction.FunQry(false,
                                       " select Groh from dehyari where  Ltrim(Rtrim(code_a)) + '/' + Ltrim(Rtrim(code_sh)) + '/' + Ltrim(Rtrim(code_b)) + '/' + Ltrim(Rtrim(code_da)) + '/' + Ltrim(Rtrim(code_dy))  ='" +
                                       ClsFunction.code_dy + "'   ");
                if (groh.Rows.Count < 1) return;
                string groh1 = "0";
                // Noe comes from Co1_6: -1, 0 or 1 give "0", 2 gives "1", and 3 or more give "2".
                if (Co1_6.SelectedIndex < 2) groh1 = "0";
                if (Co1_6.SelectedIndex == 2) groh1 = "1";
                if (Co1_6.SelectedIndex > 2) groh1 = "2";
                dt1 =
                    ClsFunction.FunQry(false,
                                       " select Mab, TAsArzMabar, TTaArzMabar, TZaArzMabar, TAsArzMabar2, TTaArzMabar2, TZaArzMabar2 from Table_ER_ArzeshMamelat where       code_dy='" +
                                       ClsFunction.code_dy + "'  and   Noe='" + groh1 + "'   and    DateAs <='" +
                                       TDate6.Text.Replace("'", "''") + "'  and  (DateTa >='" +
                                       TDate6.Text.Replace("'", "''") + "' or DateTa='')  ORDER BY   Id DESC  ");
                // The handler returns if no Mab row covers the date for this Noe.
                if (dt1.Rows.Count < 1) return;
                double dt1Val = ClsFunction.Val(dt1.Rows[0]["Mab"].ToString().Trim());
                // Rounding happens after the 0.1 factor. Example: Mab 1000, TArzG 10, TTolG 20
                // (average 15), TMsG 8 (8/4 = 2), TArzD 3 give 90000, and × 0.1 gives 9000.
                TSumAvarez6.Text = Math.Round((dt1Val*
                                                ((ClsFunction.Val(TArzG.Text) + ClsFunction.Val(TTolG.Text))/2)*
                                                (ClsFunction.Val(TMsG.Text)/4)*ClsFunction.Val(TArzD.Text))*
                                               0.1).ToString();
                // Adds mohasebe2Kar for the date to the rounded sum read back from its box.
                TMabAvarez6.Text = (ClsFunction.Val(TSumAvarez6.Text) + mohasebe2Kar(TDate6.Text)).ToString();
                TAvarezKarshenasi6.Text = mohasebe2Kar(TDate6.Text).ToString();
                TMabkol6.Text = (ClsFunction.Val(TMabAvarez6.Text.Trim()) - ClsFunction.Val(TMT6.Text)).ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Resets section 6's result boxes, including the mohasebe2Kar box and TMT6. The
        /// measurement inputs stay filled.
        /// </summary>
        private void BtnDel6_Click(object sender, EventArgs e)
        {
            TAvarezKarshenasi6.Clear();
            TSumAvarez6.Text = "";
            TMabAvarez6.Text = "";
            TDT6.Text = "";
            TMT6.Text = "";
            TMabkol6.Text = "";
        }
    }
}
