/*
 * Computes charge amounts from formula definitions stored in Table_AR_M_AvarezShow. Each method
 * fetches the newest row for one fixed charge name that is valid on TDate. When that row's
 * NoeMablagh holds the formula marker, the method splits FormulEn at commas, replaces placeholder
 * tokens with numbers, joins the tokens and evaluates the text with Evaluator.EvalToString.
 * mohasebe2Avarez and mohasebe2Pish follow the same path, filling M from Metraj, B from a
 * Table_ER_ZarayebParvane coefficient and P from a Table_ER_ArzeshMamelat price adjusted by
 * TArzeMabar; they differ only in the coefficient columns that NoeA selects. mohasebe2AvarezFs
 * fills A from a total held in a text box, and mohasebe2Kar evaluates its formula unchanged. All
 * four read the static ClsFunction.code_dy, the first three also read the current tab, combo or
 * text box state, and any missing lookup row or non-formula charge gives 0.
 */
namespace Bravara
{
    using Miritor;
    using System;
    using System.Data;
    using System.Windows.Forms;

    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Returns the evaluated formula for the fixed charge name queried below. NoeA picks the
        /// coefficient column: 1 gives ZTH, 2 gives ZTA and 3 gives ZTD. The zoning and land-use
        /// values come from the combos on the active tab of tabControl2. Any lookup that returns no
        /// rows ends the method with 0, even if other tokens were already filled.
        /// </summary>
        public double mohasebe2Avarez(string Metraj, int NoeA, string TDate, string TArzeMabar)
        {
            // Quotes are doubled once here, so every query below embeds the same escaped text. A
            // null TDate stays null, and string concatenation turns it into empty text inside the
            // literals.
            TDate = EscapeSqlLiteral(TDate);
            DataTable dtAvarez = new DataTable();
            DataTable dtGroh = new DataTable();
            // Only Rows[0] is used later, so among the rows valid on TDate the one with the
            // highest CodeAvarezNahve wins. An empty DateEtebar counts as having no end date.
            dtAvarez = ClsFunction.FunQry(false, " select * from Table_AR_M_AvarezShow where code_dy='" + ClsFunction.code_dy + "' and Name=N'عوارض صدور پروانه ساختمان'   and  DateEjra <='" + TDate + "'  and  (DateEtebar >='" + TDate + "' or DateEtebar='')  ORDER BY CodeAvarezNahve DESC  ");
            if (dtAvarez.Rows.Count < 1)
            {
                return 0.0;
            }
            // The row must match when its five trimmed code parts are joined with '/'. For
            // example, parts "1", "2", "3", "4" and "5" match a code_dy of "1/2/3/4/5". If no
            // dehyari row matches, the result is 0 and no formula is read.
            dtGroh = ClsFunction.FunQry(false, " select Groh from dehyari where  Ltrim(Rtrim(code_a)) + '/' + Ltrim(Rtrim(code_sh)) + '/' + Ltrim(Rtrim(code_b)) + '/' + Ltrim(Rtrim(code_da)) + '/' + Ltrim(Rtrim(code_dy))  ='" + ClsFunction.code_dy + "'   ");
            if (dtGroh.Rows.Count < 1)
            {
                return 0.0;
            }
            // Only this exact NoeMablagh text, after trimming, leads to formula evaluation. Any
            // other value skips straight to the final return of 0.
            if (dtAvarez.Rows[0]["NoeMablagh"].ToString().Trim() == "محاسبه با فرمول")
            {
                string[] strArray4;
                string[] formul;
                int num3;
                double arzeshP;
                // FormulEn is a comma-separated list of tokens, and the tokens are replaced in
                // place. For example, "M,*,B" with a Metraj of "120" and a Darsad of 5 becomes
                // "120", "*", "5".
                formul = dtAvarez.Rows[0]["FormulEn"].ToString().Split(new char[] { ',' });
                if (formul.Length < 1)
                {
                    return 0.0;
                }
                string formulText = "";
                // A token that is none of M, B or P is kept as written. The three checks run one
                // after another on the same slot, but a slot that has already been replaced now
                // holds a number, so it cannot match a later letter check.
                for (num3 = 0; num3 < formul.Length; num3++)
                {
                    if (formul[num3].Trim() == "M")
                    {
                        // The text is turned into a number by ClsFunction.Val and then back into a
                        // string with double.ToString, and that string goes into the expression.
                        formul[num3] = ClsFunction.Val(Metraj).ToString();
                    }
                    if (formul[num3].Trim() == "B")
                    {
                        object[] objArray;
                        DataTable dtZarib = new DataTable();
                        string zaribColumn = "";
                        // If NoeA is anything other than 1, 2 or 3, zaribColumn stays empty when
                        // it is placed into the select text below.
                        if (NoeA == 1)
                        {
                            zaribColumn = "ZTH";
                        }
                        if (NoeA == 2)
                        {
                            zaribColumn = "ZTA";
                        }
                        if (NoeA == 3)
                        {
                            zaribColumn = "ZTD";
                        }
                        // The zoning (CoZavabet*) and land-use (Co1_*) combos come from whichever
                        // tab is active, and each tab has its own pair. If the tab index is not 1,
                        // 2 or 3, dtZarib stays empty and the method returns 0.
                        if (this.tabControl2.SelectedTabIndex == 1)
                        {
                            // The query selects the chosen coefficient column under the alias
                            // Darsad. It filters by code_dy, GrohRosta '0', the zoning and
                            // land-use combo indexes written as integer text, and the
                            // DateAs/DateTa window. Sorting by IdZ and then Id, both descending,
                            // puts the newest matching row first.
                            objArray = new object[13];
                            objArray[0] = " select ";
                            objArray[1] = zaribColumn;
                            objArray[2] = " as Darsad  from Table_ER_ZarayebParvane where   code_dy='";
                            objArray[3] = ClsFunction.code_dy;
                            objArray[4] = "'  and  GrohRosta='0'  and Zavabet='";
                            objArray[5] = CoZavabet.SelectedIndex;
                            objArray[6] = "'    and  Karbari='";
                            objArray[7] = Co1_2.SelectedIndex;
                            objArray[8] = "'       and    DateAs <='";
                            objArray[9] = TDate;
                            objArray[10] = "'  and  (DateTa >='";
                            objArray[11] = TDate;
                            objArray[12] = "' or DateTa='')  ORDER BY  IdZ DESC , Id DESC  ";
                            dtZarib = ClsFunction.FunQry(false, string.Concat(objArray));
                        }
                        if (this.tabControl2.SelectedTabIndex == 2)
                        {
                            // The query text is the same as for tab 1. Only the combo pair
                            // differs.
                            objArray = new object[13];
                            objArray[0] = " select ";
                            objArray[1] = zaribColumn;
                            objArray[2] = " as Darsad  from Table_ER_ZarayebParvane where   code_dy='";
                            objArray[3] = ClsFunction.code_dy;
                            objArray[4] = "'  and  GrohRosta='0'  and Zavabet='";
                            objArray[5] = CoZavabet2.SelectedIndex;
                            objArray[6] = "'    and  Karbari='";
                            objArray[7] = Co1_3.SelectedIndex;
                            objArray[8] = "'       and    DateAs <='";
                            objArray[9] = TDate;
                            objArray[10] = "'  and  (DateTa >='";
                            objArray[11] = TDate;
                            objArray[12] = "' or DateTa='')  ORDER BY  IdZ DESC , Id DESC  ";
                            dtZarib = ClsFunction.FunQry(false, string.Concat(objArray));
                        }
                        if (this.tabControl2.SelectedTabIndex == 3)
                        {
                            // This is the tab 3 variant, which uses CoZavabet3 and Co1_4.
                            objArray = new object[13];
                            objArray[0] = " select ";
                            objArray[1] = zaribColumn;
                            objArray[2] = " as Darsad  from Table_ER_ZarayebParvane where    code_dy='";
                            objArray[3] = ClsFunction.code_dy;
                            objArray[4] = "'  and GrohRosta='0'  and Zavabet='";
                            objArray[5] = CoZavabet3.SelectedIndex;
                            objArray[6] = "'    and  Karbari='";
                            objArray[7] = Co1_4.SelectedIndex;
                            objArray[8] = "'       and    DateAs <='";
                            objArray[9] = TDate;
                            objArray[10] = "'  and  (DateTa >='";
                            objArray[11] = TDate;
                            objArray[12] = "' or DateTa='')  ORDER BY  IdZ DESC , Id DESC  ";
                            dtZarib = ClsFunction.FunQry(false, string.Concat(objArray));
                        }
                        // A missing coefficient row makes the whole charge 0. The rest of the
                        // formula is not evaluated.
                        if (dtZarib.Rows.Count < 1)
                        {
                            return 0.0;
                        }
                        // For code_dy values that start with "26", the stored Darsad is divided by
                        // 100; otherwise it is used as stored. For example, 25 becomes "0.25" in
                        // the first case and "25" in the second. Substring(0, 2) throws if code_dy
                        // is shorter than two characters.
                        if (ClsFunction.code_dy.Substring(0, 2) == "26")
                        {
                            formul[num3] = (Convert.ToDecimal(dtZarib.Rows[0]["Darsad"].ToString().Trim()) / 100M).ToString();
                        }
                        else
                        {
                            formul[num3] = Convert.ToDecimal(dtZarib.Rows[0]["Darsad"].ToString().Trim()).ToString();
                        }
                    }
                    // The P token becomes a base price from Table_ER_ArzeshMamelat plus a
                    // surcharge that depends on where TArzeMabar falls among the row's bands.
                    if (formul[num3].Trim() == "P")
                    {
                        DataTable dtArzesh = new DataTable();
                        // Noe is taken from the active tab's land-use combo. Index 0 or 1 gives
                        // "0", index 2 gives "1", and index 3 or higher gives "2". For example,
                        // Co1_3 at index 4 on tab 2 gives "2". If the tab index is not 1 to 3, the
                        // value stays "0".
                        string noeArzesh = "0";
                        if (this.tabControl2.SelectedTabIndex == 1)
                        {
                            if (this.Co1_2.SelectedIndex < 2)
                            {
                                noeArzesh = "0";
                            }
                            if (this.Co1_2.SelectedIndex == 2)
                            {
                                noeArzesh = "1";
                            }
                            if (this.Co1_2.SelectedIndex > 2)
                            {
                                noeArzesh = "2";
                            }
                        }
                        if (this.tabControl2.SelectedTabIndex == 2)
                        {
                            if (this.Co1_3.SelectedIndex < 2)
                            {
                                noeArzesh = "0";
                            }
                            if (this.Co1_3.SelectedIndex == 2)
                            {
                                noeArzesh = "1";
                            }
                            if (this.Co1_3.SelectedIndex > 2)
                            {
                                noeArzesh = "2";
                            }
                        }
                        if (this.tabControl2.SelectedTabIndex == 3)
                        {
                            if (this.Co1_4.SelectedIndex < 2)
                            {
                                noeArzesh = "0";
                            }
                            if (this.Co1_4.SelectedIndex == 2)
                            {
                                noeArzesh = "1";
                            }
                            if (this.Co1_4.SelectedIndex > 2)
                            {
                                noeArzesh = "2";
                            }
                        }
                        // Only Rows[0] is read, so the highest Id valid on TDate supplies the base
                        // price and both sets of band limits.
                        strArray4 = new string[] { " select Mab, TAsArzMabar, TTaArzMabar, TZaArzMabar, TAsArzMabar2, TTaArzMabar2, TZaArzMabar2 from Table_ER_ArzeshMamelat where       code_dy='", ClsFunction.code_dy, "'  and    Noe='", noeArzesh, "'   and    DateAs <='", TDate, "'  and  (DateTa >='", TDate, "' or DateTa='')  ORDER BY   Id DESC  " };
                        dtArzesh = ClsFunction.FunQry(false, string.Concat(strArray4));
                        if (dtArzesh.Rows.Count < 1)
                        {
                            return 0.0;
                        }
                        // Mab is the base value. The surcharge below is added to it, and the
                        // surcharge itself is scaled by this same base.
                        arzeshP = ClsFunction.Val(dtArzesh.Rows[0]["Mab"].ToString().Trim());
                        // Band 1 is inclusive at both ends. Its surcharge grows as TArzeMabar
                        // moves below TTaArzMabar. If the bands overlap, band 1 is checked first
                        // and wins.
                        if ((ClsFunction.Val(TArzeMabar) >= ClsFunction.Val(dtArzesh.Rows[0]["TAsArzMabar"].ToString().Trim())) && (ClsFunction.Val(TArzeMabar) <= ClsFunction.Val(dtArzesh.Rows[0]["TTaArzMabar"].ToString().Trim())))
                        {
                            if (ClsFunction.code_dy.Substring(0, 2) == "26")
                            {
                                // Worked example: Mab 1000, TZaArzMabar 2, TTaArzMabar 10 and
                                // TArzeMabar 6 give 1000*2*4/100 = 80, so arzeshP becomes 1080.
                                // Math.Round uses its default to-even rule for midpoints.
                                arzeshP += Math.Round(arzeshP * ClsFunction.Val(dtArzesh.Rows[0]["TZaArzMabar"].ToString().Trim()) * (ClsFunction.Val(dtArzesh.Rows[0]["TTaArzMabar"].ToString().Trim()) - ClsFunction.Val(TArzeMabar)) / 100.0);
                            }
                            else
                            {
                                // With the same numbers but no division by 100, the surcharge is
                                // 1000*2*4 = 8000, so arzeshP becomes 9000.
                                arzeshP += Math.Round((arzeshP * ClsFunction.Val(dtArzesh.Rows[0]["TZaArzMabar"].ToString().Trim())) * (ClsFunction.Val(dtArzesh.Rows[0]["TTaArzMabar"].ToString().Trim()) - ClsFunction.Val(TArzeMabar)));
                            }
                        }
                        else if ((ClsFunction.Val(TArzeMabar) >= ClsFunction.Val(dtArzesh.Rows[0]["TAsArzMabar2"].ToString().Trim())) && (ClsFunction.Val(TArzeMabar) <= ClsFunction.Val(dtArzesh.Rows[0]["TTaArzMabar2"].ToString().Trim())))
                        {
                            // Band 2 grows the surcharge with the distance above TAsArzMabar2. For
                            // example, Mab 1000, TZaArzMabar2 3, TAsArzMabar2 12 and TArzeMabar 15
                            // give 1000*3*3/100 = 90, so arzeshP becomes 1090.
                            if (ClsFunction.code_dy.Substring(0, 2) == "26")
                            {
                                arzeshP += Math.Round(arzeshP * ClsFunction.Val(dtArzesh.Rows[0]["TZaArzMabar2"].ToString().Trim()) * (-ClsFunction.Val(dtArzesh.Rows[0]["TAsArzMabar2"].ToString().Trim()) + ClsFunction.Val(TArzeMabar)) / 100.0);
                            }
                            else
                            {
                                // With those numbers and no division by 100, the surcharge is
                                // 9000, so arzeshP becomes 10000.
                                arzeshP += Math.Round((arzeshP * ClsFunction.Val(dtArzesh.Rows[0]["TZaArzMabar2"].ToString().Trim())) * (-ClsFunction.Val(dtArzesh.Rows[0]["TAsArzMabar2"].ToString().Trim()) + ClsFunction.Val(TArzeMabar)));
                            }
                        }
                        else
                        {
                            // This branch is also taken for widths below band 1 and for any value
                            // that matches neither inclusive range. For example, with TAsArzMabar2
                            // 12, TTaArzMabar2 20, TZaArzMabar2 3 and Mab 1000, the surcharge is
                            // 1000*3*8/100 = 240.
                            if (ClsFunction.code_dy.Substring(0, 2) == "26")
                            {
                                arzeshP += Math.Round(arzeshP * ClsFunction.Val(dtArzesh.Rows[0]["TZaArzMabar2"].ToString().Trim()) * (-ClsFunction.Val(dtArzesh.Rows[0]["TAsArzMabar2"].ToString().Trim()) + ClsFunction.Val(dtArzesh.Rows[0]["TTaArzMabar2"].ToString().Trim())) / 100.0);
                            }
                            else
                            {
                                // Without the division by 100, the same numbers add 24000, so
                                // arzeshP becomes 25000.
                                arzeshP += Math.Round((arzeshP * ClsFunction.Val(dtArzesh.Rows[0]["TZaArzMabar2"].ToString().Trim())) * (-ClsFunction.Val(dtArzesh.Rows[0]["TAsArzMabar2"].ToString().Trim()) + ClsFunction.Val(dtArzesh.Rows[0]["TTaArzMabar2"].ToString().Trim())));
                            }
                        }
                        // When the width falls in neither band, the full second-band surcharge is added.
                        formul[num3] = arzeshP.ToString();
                    }
                }
                // The tokens are trimmed and concatenated with no separator. For example, "120", "
                // * ", "0.25" becomes "120*0.25", and that text is what the evaluator receives.
                for (num3 = 0; num3 < formul.Length; num3++)
                {
                    formulText = formulText + formul[num3].Trim();
                }
                // If every token trims to nothing, nothing is evaluated and the method falls
                // through to 0.
                if (formulText != "")
                {
                    return Convert.ToDouble(Evaluator.EvalToString(formulText));
                }
            }
            // This is reached when the charge row is not formula-based or when the joined formula
            // is empty.
            return 0.0;
        }

        /// <summary>
        /// This follows the same lookup and substitution path as mohasebe2Avarez. It differs in the
        /// coefficient columns for B and in allowing NoeA up to 4: 1 gives ZPB, 2 gives ZPS, 3
        /// gives ZPBH and 4 gives ZPSH.
        /// </summary>
        public double mohasebe2Pish(string Metraj, int NoeA, string TDate, string TArzeMabar)
        {
            // Every later query that embeds TDate uses this escaped value.
            TDate = EscapeSqlLiteral(TDate);
            DataTable dtAvarez = new DataTable();
            DataTable dtGroh = new DataTable();
            dtAvarez = ClsFunction.FunQry(false, " select * from Table_AR_M_AvarezShow where code_dy='" + ClsFunction.code_dy + "' and Name=N'عوارض صدور پروانه ساختمان'   and  DateEjra <='" + TDate + "'  and  (DateEtebar >='" + TDate + "' or DateEtebar='')  ORDER BY CodeAvarezNahve DESC  ");
            if (dtAvarez.Rows.Count < 1)
            {
                return 0.0;
            }
            // The matching row's content is not read. Only whether some dehyari row matches
            // code_dy decides between returning 0 and continuing.
            dtGroh = ClsFunction.FunQry(false, " select Groh from dehyari where  Ltrim(Rtrim(code_a)) + '/' + Ltrim(Rtrim(code_sh)) + '/' + Ltrim(Rtrim(code_b)) + '/' + Ltrim(Rtrim(code_da)) + '/' + Ltrim(Rtrim(code_dy))  ='" + ClsFunction.code_dy + "'   ");
            if (dtGroh.Rows.Count < 1)
            {
                return 0.0;
            }
            // A NoeMablagh other than the formula marker returns 0, and the B and P lookups are
            // skipped.
            if (dtAvarez.Rows[0]["NoeMablagh"].ToString().Trim() == "محاسبه با فرمول")
            {
                string[] strArray4;
                string[] formul;
                int num7;
                double arzeshP;
                // Each comma-delimited slot is replaced in place, so the order of the slots in
                // FormulEn is the order of the final expression text.
                formul = dtAvarez.Rows[0]["FormulEn"].ToString().Split(new char[] { ',' });
                if (formul.Length < 1)
                {
                    return 0.0;
                }
                string formulText = "";
                for (num7 = 0; num7 < formul.Length; num7++)
                {
                    if (formul[num7].Trim() == "M")
                    {
                        formul[num7] = ClsFunction.Val(Metraj).ToString();
                    }
                    if (formul[num7].Trim() == "B")
                    {
                        object[] objArray;
                        DataTable dtZarib = new DataTable();
                        string zaribColumn = "";
                        // For NoeA 0 or 5, none of these branches runs and the column name stays
                        // empty in the query text.
                        if (NoeA == 1)
                        {
                            zaribColumn = "ZPB";
                        }
                        if (NoeA == 2)
                        {
                            zaribColumn = "ZPS";
                        }
                        if (NoeA == 3)
                        {
                            zaribColumn = "ZPBH";
                        }
                        if (NoeA == 4)
                        {
                            zaribColumn = "ZPSH";
                        }
                        // The same tab index also decides noeArzesh further down, so B and P in
                        // one formula always come from the same tab's combos.
                        if (this.tabControl2.SelectedTabIndex == 1)
                        {
                            objArray = new object[13];
                            objArray[0] = " select ";
                            objArray[1] = zaribColumn;
                            objArray[2] = " as Darsad  from Table_ER_ZarayebParvane where  code_dy='";
                            objArray[3] = ClsFunction.code_dy;
                            objArray[4] = "'  and   GrohRosta='0'  and Zavabet='";
                            objArray[5] = CoZavabet.SelectedIndex;
                            objArray[6] = "'    and  Karbari='";
                            objArray[7] = Co1_2.SelectedIndex;
                            objArray[8] = "'       and    DateAs <='";
                            objArray[9] = TDate;
                            objArray[10] = "'  and  (DateTa >='";
                            objArray[11] = TDate;
                            objArray[12] = "' or DateTa='')  ORDER BY  IdZ DESC , Id DESC  ";
                            dtZarib = ClsFunction.FunQry(false, string.Concat(objArray));
                        }
                        if (this.tabControl2.SelectedTabIndex == 2)
                        {
                            objArray = new object[13];
                            objArray[0] = " select ";
                            objArray[1] = zaribColumn;
                            objArray[2] = " as Darsad  from Table_ER_ZarayebParvane where   code_dy='";
                            objArray[3] = ClsFunction.code_dy;
                            objArray[4] = "'  and  GrohRosta='0'  and Zavabet='";
                            objArray[5] = CoZavabet2.SelectedIndex;
                            objArray[6] = "'    and  Karbari='";
                            objArray[7] = Co1_3.SelectedIndex;
                            objArray[8] = "'       and    DateAs <='";
                            objArray[9] = TDate;
                            objArray[10] = "'  and  (DateTa >='";
                            objArray[11] = TDate;
                            objArray[12] = "' or DateTa='')  ORDER BY  IdZ DESC , Id DESC  ";
                            dtZarib = ClsFunction.FunQry(false, string.Concat(objArray));
                        }
                        if (this.tabControl2.SelectedTabIndex == 3)
                        {
                            objArray = new object[13];
                            objArray[0] = " select ";
                            objArray[1] = zaribColumn;
                            objArray[2] = " as Darsad  from Table_ER_ZarayebParvane where   code_dy='";
                            objArray[3] = ClsFunction.code_dy;
                            objArray[4] = "'  and  GrohRosta='0'  and Zavabet='";
                            objArray[5] = CoZavabet3.SelectedIndex;
                            objArray[6] = "'    and  Karbari='";
                            objArray[7] = Co1_4.SelectedIndex;
                            objArray[8] = "'       and    DateAs <='";
                            objArray[9] = TDate;
                            objArray[10] = "'  and  (DateTa >='";
                            objArray[11] = TDate;
                            objArray[12] = "' or DateTa='')  ORDER BY  IdZ DESC , Id DESC  ";
                            dtZarib = ClsFunction.FunQry(false, string.Concat(objArray));
                        }
                        // If no coefficient row exists for the active tab's combos and TDate, the
                        // charge becomes 0 even if the formula also contains M or P.
                        if (dtZarib.Rows.Count < 1)
                        {
                            return 0.0;
                        }
                        // The same "26" prefix rule applies here: a stored Darsad of 40 becomes
                        // "0.4" under that prefix and "40" otherwise.
                        if (ClsFunction.code_dy.Substring(0, 2) == "26")
                        {
                            formul[num7] = (Convert.ToDecimal(dtZarib.Rows[0]["Darsad"].ToString().Trim()) / 100M).ToString();
                        }
                        else
                        {
                            formul[num7] = Convert.ToDecimal(dtZarib.Rows[0]["Darsad"].ToString().Trim()).ToString();
                        }
                    }
                    if (formul[num7].Trim() == "P")
                    {
                        DataTable dtArzesh = new DataTable();
                        // The default "0" is kept when no tab from 1 to 3 is active.
                        string noeArzesh = "0";
                        if (this.tabControl2.SelectedTabIndex == 1)
                        {
                            if (this.Co1_2.SelectedIndex < 2)
                            {
                                noeArzesh = "0";
                            }
                            if (this.Co1_2.SelectedIndex == 2)
                            {
                                noeArzesh = "1";
                            }
                            if (this.Co1_2.SelectedIndex > 2)
                            {
                                noeArzesh = "2";
                            }
                        }
                        if (this.tabControl2.SelectedTabIndex == 2)
                        {
                            if (this.Co1_3.SelectedIndex < 2)
                            {
                                noeArzesh = "0";
                            }
                            if (this.Co1_3.SelectedIndex == 2)
                            {
                                noeArzesh = "1";
                            }
                            if (this.Co1_3.SelectedIndex > 2)
                            {
                                noeArzesh = "2";
                            }
                        }
                        if (this.tabControl2.SelectedTabIndex == 3)
                        {
                            if (this.Co1_4.SelectedIndex < 2)
                            {
                                noeArzesh = "0";
                            }
                            if (this.Co1_4.SelectedIndex == 2)
                            {
                                noeArzesh = "1";
                            }
                            if (this.Co1_4.SelectedIndex > 2)
                            {
                                noeArzesh = "2";
                            }
                        }
                        // This query is identical to the pricing lookup in mohasebe2Avarez, so
                        // both charges price P from the same Table_ER_ArzeshMamelat row for a
                        // given Noe and date.
                        strArray4 = new string[] { " select Mab, TAsArzMabar, TTaArzMabar, TZaArzMabar, TAsArzMabar2, TTaArzMabar2, TZaArzMabar2 from Table_ER_ArzeshMamelat where      code_dy='", ClsFunction.code_dy, "'  and    Noe='", noeArzesh, "'   and    DateAs <='", TDate, "'  and  (DateTa >='", TDate, "' or DateTa='')  ORDER BY   Id DESC  " };
                        dtArzesh = ClsFunction.FunQry(false, string.Concat(strArray4));
                        if (dtArzesh.Rows.Count < 1)
                        {
                            return 0.0;
                        }
                        arzeshP = ClsFunction.Val(dtArzesh.Rows[0]["Mab"].ToString().Trim());
                        // TArzeMabar is compared numerically through ClsFunction.Val, not as text.
                        // A value equal to TAsArzMabar or TTaArzMabar counts as inside band 1.
                        if ((ClsFunction.Val(TArzeMabar) >= ClsFunction.Val(dtArzesh.Rows[0]["TAsArzMabar"].ToString().Trim())) && (ClsFunction.Val(TArzeMabar) <= ClsFunction.Val(dtArzesh.Rows[0]["TTaArzMabar"].ToString().Trim())))
                        {
                            if (ClsFunction.code_dy.Substring(0, 2) == "26")
                            {
                                arzeshP += Math.Round(arzeshP * ClsFunction.Val(dtArzesh.Rows[0]["TZaArzMabar"].ToString().Trim()) * (ClsFunction.Val(dtArzesh.Rows[0]["TTaArzMabar"].ToString().Trim()) - ClsFunction.Val(TArzeMabar)) / 100.0);
                            }
                            else
                            {
                                arzeshP += Math.Round((arzeshP * ClsFunction.Val(dtArzesh.Rows[0]["TZaArzMabar"].ToString().Trim())) * (ClsFunction.Val(dtArzesh.Rows[0]["TTaArzMabar"].ToString().Trim()) - ClsFunction.Val(TArzeMabar)));
                            }
                        }
                        else if ((ClsFunction.Val(TArzeMabar) >= ClsFunction.Val(dtArzesh.Rows[0]["TAsArzMabar2"].ToString().Trim())) && (ClsFunction.Val(TArzeMabar) <= ClsFunction.Val(dtArzesh.Rows[0]["TTaArzMabar2"].ToString().Trim())))
                        {
                            // A TArzeMabar equal to TAsArzMabar2 adds nothing in this band,
                            // because the distance term is 0.
                            if (ClsFunction.code_dy.Substring(0, 2) == "26")
                            {
                                arzeshP += Math.Round(arzeshP * ClsFunction.Val(dtArzesh.Rows[0]["TZaArzMabar2"].ToString().Trim()) * (-ClsFunction.Val(dtArzesh.Rows[0]["TAsArzMabar2"].ToString().Trim()) + ClsFunction.Val(TArzeMabar)) / 100.0);
                            }
                            else
                            {
                                arzeshP += Math.Round((arzeshP * ClsFunction.Val(dtArzesh.Rows[0]["TZaArzMabar2"].ToString().Trim())) * (-ClsFunction.Val(dtArzesh.Rows[0]["TAsArzMabar2"].ToString().Trim()) + ClsFunction.Val(TArzeMabar)));
                            }
                        }
                        else
                        {
                            // This is the catch-all branch, which adds the surcharge for the full
                            // width of band 2 regardless of how far TArzeMabar lies outside it.
                            if (ClsFunction.code_dy.Substring(0, 2) == "26")
                            {
                                arzeshP += Math.Round(arzeshP * ClsFunction.Val(dtArzesh.Rows[0]["TZaArzMabar2"].ToString().Trim()) * (-ClsFunction.Val(dtArzesh.Rows[0]["TAsArzMabar2"].ToString().Trim()) + ClsFunction.Val(dtArzesh.Rows[0]["TTaArzMabar2"].ToString().Trim())) / 100.0);
                            }
                            else
                            {
                                arzeshP += Math.Round((arzeshP * ClsFunction.Val(dtArzesh.Rows[0]["TZaArzMabar2"].ToString().Trim())) * (-ClsFunction.Val(dtArzesh.Rows[0]["TAsArzMabar2"].ToString().Trim()) + ClsFunction.Val(dtArzesh.Rows[0]["TTaArzMabar2"].ToString().Trim())));
                            }
                        }
                        // The adjusted price replaces the P slot. A formula with several P slots
                        // repeats the lookup for each one.
                        formul[num7] = arzeshP.ToString();
                    }
                }
                // The filled tokens are trimmed and joined with no separator into one expression
                // string.
                for (num7 = 0; num7 < formul.Length; num7++)
                {
                    formulText = formulText + formul[num7].Trim();
                }
                if (formulText != "")
                {
                    return Convert.ToDouble(Evaluator.EvalToString(formulText));
                }
            }
            // The default 0 covers a non-formula charge row and an empty joined formula.
            return 0.0;
        }

        /// <summary>
        /// This evaluates a different charge name, with no dehyari check and no dependence on
        /// Metraj or NoeA. Only the A token is substituted. Its value is whatever the total text
        /// box holds at call time, so that box must be filled before this runs.
        /// </summary>
        public double mohasebe2AvarezFs(string TDate)
        {
            // TDate is escaped once so that both date comparisons in the query use the same quoted
            // value.
            TDate = EscapeSqlLiteral(TDate);
            DataTable dtAvarez = new DataTable();
            dtAvarez = ClsFunction.FunQry(false, " select * from Table_AR_M_AvarezShow where code_dy='" + ClsFunction.code_dy + "' and Name=N'عوارض توسعه فضای سبز'   and  DateEjra <='" + TDate + "'  and  (DateEtebar >='" + TDate + "' or DateEtebar='')  ORDER BY CodeAvarezNahve DESC  ");
            if (dtAvarez.Rows.Count < 1)
            {
                return 0.0;
            }
            if (dtAvarez.Rows[0]["NoeMablagh"].ToString().Trim() == "محاسبه با فرمول")
            {
                string[] formul;
                int num4;
                formul = dtAvarez.Rows[0]["FormulEn"].ToString().Split(new char[] { ',' });
                if (formul.Length < 1)
                {
                    return 0.0;
                }
                string formulText = "";
                for (num4 = 0; num4 < formul.Length; num4++)
                {
                    // On any tab other than 3, A is read from TSumAvarez. On tab 3, the second
                    // assignment overwrites it with TSumAvarez3. For example, a TSumAvarez3 value
                    // of "50000" fills A with 50000 on tab 3.
                    if (formul[num4].Trim() == "A")
                    {
                        formul[num4] = ClsFunction.Val(this.TSumAvarez.Text).ToString();
                        if (this.tabControl2.SelectedTabIndex == 3)
                        {
                            formul[num4] = ClsFunction.Val(this.TSumAvarez3.Text).ToString();
                        }
                    }
                }
                // The slots are concatenated trimmed, so spaces inside FormulEn entries do not
                // reach the evaluator.
                for (num4 = 0; num4 < formul.Length; num4++)
                {
                    formulText = formulText + formul[num4].Trim();
                }
                if (formulText != "")
                {
                    return Convert.ToDouble(Evaluator.EvalToString(formulText));
                }
            }
            return 0.0;
        }

        /// <summary>
        /// This looks up a third charge name and evaluates FormulEn without substituting any
        /// placeholder. The formula therefore has to be a complete expression on its own, and the
        /// result depends only on code_dy and TDate.
        /// </summary>
        public double mohasebe2Kar(string TDate)
        {
            TDate = EscapeSqlLiteral(TDate);
            DataTable dtAvarez = new DataTable();
            dtAvarez = ClsFunction.FunQry(false, " select * from Table_AR_M_AvarezShow where code_dy='" + ClsFunction.code_dy + "' and Name=N'عوارض کارشناسی'   and  DateEjra <='" + TDate + "'  and  (DateEtebar >='" + TDate + "' or DateEtebar='')  ORDER BY CodeAvarezNahve DESC  ");
            if (dtAvarez.Rows.Count < 1)
            {
                return 0.0;
            }
            if (dtAvarez.Rows[0]["NoeMablagh"].ToString().Trim() == "محاسبه با فرمول")
            {
                string[] formul;
                int num5;
                formul = dtAvarez.Rows[0]["FormulEn"].ToString().Split(new char[] { ',' });
                if (formul.Length < 1)
                {
                    return 0.0;
                }
                string formulText = "";
                // The tokens are only trimmed and joined. A letter token such as M, B, P or A is
                // passed to the evaluator unchanged.
                for (num5 = 0; num5 < formul.Length; num5++)
                {
                    formulText = formulText + formul[num5].Trim();
                }
                if (formulText != "")
                {
                    return Convert.ToDouble(Evaluator.EvalToString(formulText));
                }
            }
            return 0.0;
        }

        /// <summary>
        /// Doubles each single quote so that the value can sit inside a quoted SQL string literal.
        /// For example, a'b becomes a''b. A null input is returned as null. The methods in this
        /// file apply it only to TDate.
        /// </summary>
        private static string EscapeSqlLiteral(string value)
        {
            return value == null ? null : value.Replace("'", "''");
        }
    }
}
