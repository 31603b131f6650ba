/*
 * Computes a fixed-amount levy for the calculation shown on the form and writes it onto that
 * calculation's zero-amount sub-list rows, plus helpers for seasonal fractions and tiered area
 * percentages. MohasebeMabLaghSabet attaches each person's prior debt or credit, then walks the
 * form's date range backwards through rate rows, calling MohasebeZirMablaghsabet for each covered
 * span. That method adds to the shared Variable field by a day, month, year or season count, and
 * uses MohasebeZaribFasl for seasons. Variable, TTarikhAz and TTarikhTa are form fields shared by
 * these calls. Dates are Shamsi yyyy/MM/dd strings read at fixed offsets and converted through
 * ClsFunction for day counts.
 */
namespace Bravara
{
    public partial class Frm_AR_Mohasebea : System.Windows.Forms.Form
    {
        /// <summary>
        /// Doubles single quotes so a value can sit inside a quoted SQL literal in the concatenated
        /// queries below, and turns null into an empty string; for example, O'Neil becomes O''Neil.
        /// </summary>
        private static string SqlText(object value)
        {
            return value == null ? "" : value.ToString().Replace("'", "''");
        }

        /// <summary>
        /// Adds the charge for one rate over the Shamsi span DateShoro..Datepayan to Variable. The
        /// basis text picks the unit, and Mablagh is the amount per unit. Nothing is reset here, so
        /// successive calls accumulate, and a basis that matches no branch adds nothing.
        /// </summary>
        public void MohasebeZirMablaghsabet(string MabnayeMohasebe, string Mablagh, string DateShoro, string Datepayan)
        {
            int cnt = 0;
            // The one-off basis adds Mablagh once, whatever the dates.
            if (MabnayeMohasebe.Trim() == "موردی")
            {
                Variable = (Variable + System.Convert.ToDouble(Mablagh));
            }
            if (MabnayeMohasebe.Trim() == "روزانه")
            {
                // The day count is inclusive: it is the Gregorian difference plus one, so
                // 1400/01/01 to 1400/01/10 gives 9 + 1 = 10 times Mablagh.
                cnt = (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(Datepayan)) - System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(DateShoro))).Days;
                Variable = (Variable + (System.Convert.ToDouble(Mablagh) * (cnt + 1)));
            }

            // The monthly and seasonal tests compare the untrimmed basis text, unlike the other
            // three.
            if (MabnayeMohasebe == "ماهانه")
            {
                string TarikhShoro;
                string TarikhDate;
                TarikhShoro = DateShoro;
                TarikhDate = Datepayan;
                System.DateTime _with1;
                System.DateTime _with2;
                int mt;
                double mt1;
                _with1 = System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(DateShoro));
                _with2 = System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(Datepayan));
                // mt counts the whole months strictly between the start and end months, with each
                // month numbered year*12 + month - 1. For example, 1400/02/15 to 1400/05/10 gives
                // 16804 - 16801 - 1 = 2 (months 3 and 4). Adjacent months give 0, and a span
                // inside one month gives -1.
                mt = System.Convert.ToInt32(TarikhDate.Substring(5, 2)) - 1 + System.Convert.ToInt32(TarikhDate.Substring(0, 4)) * 12 - (System.Convert.ToInt32(TarikhShoro.Substring(5, 2)) - 1 + System.Convert.ToInt32(TarikhShoro.Substring(0, 4)) * 12) - 1;
                // The two ClsFunction month helpers add terms derived from the end month's day and
                // the start month's day to the whole-month count before it multiplies Mablagh.
                mt1 = mt + ClsFunction.GetMonthPayan(System.Convert.ToInt32(TarikhDate.Substring(5, 2)), System.Convert.ToInt32(TarikhDate.Substring(8, 2)), TarikhDate.Substring(0, 4)) + ClsFunction.GetMonthShoro(System.Convert.ToInt32(TarikhShoro.Substring(5, 2)), System.Convert.ToInt32(TarikhShoro.Substring(8, 2)), TarikhShoro.Substring(0, 4));
                Variable = (Variable + (System.Convert.ToDouble(Mablagh) * mt1));
            }
            if (MabnayeMohasebe.Trim() == "سالانه")
            {
                tedadeSal = 0;
                // The yearly charge uses inclusive days over a 365-day year: a difference of 182
                // days gives 183 / 365, about 0.501 of Mablagh.
                tedadeSal = (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(Datepayan.ToString())) - System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(DateShoro.ToString()))).Days;
                Variable = (Variable + (System.Convert.ToDouble(Mablagh) * (System.Convert.ToDouble(tedadeSal + 1) / 365)));
                // Rounds the whole running total to two decimals, including amounts added by
                // earlier calls, not just this term.
                Variable = System.Math.Round(Variable,2);


            }
            // The seasonal basis reads its dates from the parameters passed in.
            if (MabnayeMohasebe == "فصلی")
            {
                string TarikhShoro;
                string TarikhDate;
                double MohMohasebeAz;
                double MohasebeDef;
                double DefAz;
                double DefTa;
                double sal_fasl;
                TarikhShoro = TTarikhAz;
                TarikhDate = TTarikhTa;
                MohMohasebeAz = 0;
                MohasebeDef = 0;
                DefAz = 0;
                DefTa = 0;
                MohMohasebeAz = 0;
                sal_fasl = 0;
                TarikhShoro = DateShoro;
                TarikhDate = Datepayan;

                // These are the start year and the end year of the span, read from the first four
                // characters of each date.
                var FarazSaleTahvielBargozariMojadadMali25 = ClsFunction.Val(TarikhShoro.Substring(0, 4));
                var FarazSaleMohasebeAz25 = ClsFunction.Val(TarikhDate.Substring(0, 4));

                // When the span crosses a year boundary, the start year is charged from the start
                // date to its last day. sal_fasl counts the full years in between, each worth four
                // seasons; for example, 1398/07/01 to 1401/03/31 gives sal_fasl = 2.
                if (FarazSaleMohasebeAz25 > FarazSaleTahvielBargozariMojadadMali25)
                {
                    sal_fasl = FarazSaleMohasebeAz25 - FarazSaleTahvielBargozariMojadadMali25 - 1;

                    TarikhDate = FarazSaleTahvielBargozariMojadadMali25.ToString() + "/12/29";
                    // The year ends on 12/30 when ClsFunction accepts that date, and on 12/29
                    // otherwise.
                    if (ClsFunction.IsDate(FarazSaleTahvielBargozariMojadadMali25.ToString() + "/12/30"))
                        TarikhDate = FarazSaleTahvielBargozariMojadadMali25.ToString() + "/12/30";

                    MohasebeDef = MohasebeZaribFasl(TarikhShoro, TarikhDate);

                }

                TarikhDate = Datepayan;
                // The end year's portion then runs from its 01/01. In a single-year span the
                // original start date is kept and MohasebeDef is still 0.
                if (FarazSaleMohasebeAz25 > FarazSaleTahvielBargozariMojadadMali25) TarikhShoro = TarikhDate.Substring(0, 4) + "/01/01";

                // The season total is the first-year fraction, plus the last-year fraction, plus 4
                // per full year between. So 1398/07/01 to 1401/03/31 is the 1398 second-half
                // fraction, plus the 1401 first-season fraction, plus 8.
                MohasebeDef = MohasebeDef + MohasebeZaribFasl(TarikhShoro, TarikhDate) + (sal_fasl * 4);
                Variable = (Variable + (System.Convert.ToDouble(Mablagh) * System.Convert.ToDouble(MohasebeDef)));
            }
        }


        /// <summary>
        /// Recomputes the fixed levy for the calculation in TId and the levy in TName.Tag, then
        /// rewrites its zero-amount sub-list rows with prior balances and the new amount. Every row
        /// receives the same amount, because Variable is computed once from the form's date range
        /// and not per person.
        /// </summary>
        public void MohasebeMabLaghSabet(string IdZirlist, string Codefard, string CodeKhanevar)
        {

            System.Data.DataTable dt2;
            dt2 = new System.Data.DataTable();
            dt2 = new System.Data.DataTable();
            // Per person and household, the six union branches place opening-balance and
            // earlier-calculation amounts either in MablaghDore or in mande; only earlier
            // calculations with IdMohasebe below the current Id count. A positive difference
            // becomes BedehiGabli and a negative one becomes TalabGabli, with the other set to 0.
            // Charged 500 and settled 300 gives 200 and 0; the reverse gives 0 and 200.
            dt2 = ClsFunction.FunQry(false, " select case when (sum(x.MablaghDore)- sum(x.mande))>0 then (sum(x.MablaghDore)- sum(x.mande)) else '0' end as BedehiGabli,case when (sum(x.MablaghDore)- sum(x.mande))<0 then (-sum(x.MablaghDore)+ sum(x.mande)) else '0' end as TalabGabli ,x.IdName  as IdAfrad,x.IdLastName as IdKanevar,x.Name,x.LastName,'" + SqlText(TId.Text) + "' as IdMohasebe,'" + ClsFunction.code_dy + "' as code_dy from ( select Name,LastName,(Talab) as MablaghDore,'0' as mande,Id as IdName,CodeKhanevar as IdLastName from View_Khanevar_AvalDore  where  code_dy='" + ClsFunction.code_dy + "'  and Avarez='" + SqlText(TName.Tag) + "'    union all select Name,LastName,'0' as MablaghDore,  (Talab) as mande,Id as IdName,CodeKhanevar as IdLastName from View_Khanevar_AvalDore where  DateDaryaft<>''  and  code_dy='" + ClsFunction.code_dy + "'     and Avarez='" + SqlText(TName.Tag) + "'     union all select Name,LastName,'0' as MablaghDore,  (Bedehi) as mande,Id as IdName,CodeKhanevar as IdLastName from View_Khanevar_AvalDore where  code_dy='" + ClsFunction.code_dy + "'   and Avarez='" + SqlText(TName.Tag) + "'      union all select Name,LastName,(Bedehi) as MablaghDore, '0' as mande,Id as IdName,CodeKhanevar as IdLastName from View_Khanevar_AvalDore  where DateDaryaft<>'' and  code_dy='" + ClsFunction.code_dy + "'   and Avarez='" + SqlText(TName.Tag) + "'       union all select Name,LastName,'0' as MablaghDore,( MablaghAvarez + Moavaghe - Takhfif + BedehiGabli  - TalabGabli )as mande,Id as IdName,CodeKhanevar as IdLastName from View_Khanevar_RizMohasebat where  code_dy='" + ClsFunction.code_dy + "' and DateDaryaft<>''  and IdAvarez ='" + SqlText(TName.Tag) + "' and  IdMohasebe<'" + SqlText(TId.Text.Trim()) + "'      union all select  Name,LastName,( MablaghAvarez  + Moavaghe -  Takhfif ) as MablaghDore,'0' as mande,Id as IdName,CodeKhanevar as IdLastName from View_Khanevar_RizMohasebat where code_dy='" + ClsFunction.code_dy + "' and IdAvarez ='" + SqlText(TName.Tag) + "'   and  IdMohasebe<'" + SqlText(TId.Text.Trim()) + "'  ) as x  GROUP BY x.IdName, x.IdLastName,x.Name,x.LastName");

            System.Data.DataTable dt3;
            dt3 = new System.Data.DataTable();
            // Loads the current calculation's rows that still have amount 0. These rows, held in
            // dtbulkUpdate, are edited in memory and written back later, after the originals are
            // deleted.
            dt3 = ClsFunction.FunQry(false, "select * from Table_AR_Mohasebe_ZirList where  IdMohasebe='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "' and  MablaghAvarez=0 ");
            int R;
            dtbulkUpdate = dt3;
            for (R = 0; R <= dtbulkUpdate.Rows.Count - 1; R++)
            {
                for (int i = 0; i <= dt2.Rows.Count - 1; i++)
                {
                    // Matches on both the household id and the person id. There is no break, so if
                    // several balance rows match, the last one's values are kept; unmatched rows
                    // keep their loaded balances.
                    if (dtbulkUpdate.Rows[R]["IdKanevar"].ToString() == dt2.Rows[i]["IdKanevar"].ToString() && dtbulkUpdate.Rows[R]["IdAfrad"].ToString() == dt2.Rows[i]["IdAfrad"].ToString())
                    {
                        dtbulkUpdate.Rows[R]["BedehiGabli"] = dt2.Rows[i]["BedehiGabli"].ToString();

                        dtbulkUpdate.Rows[R]["TalabGabli"] = dt2.Rows[i]["TalabGabli"].ToString();

                    }
                }
            }

            // TTarikhAz and TTarikhTa hold the part of the range not yet charged. The loop narrows
            // TTarikhTa backwards and ends when either value becomes empty. Variable is zeroed
            // because MohasebeZirMablaghsabet only adds to it.
            TTarikhAz = TAzDate.Text.Trim();
            TTarikhTa = TTaDate.Text.Trim();
            Variable = 0;

            System.Data.DataTable dt4;
            while (TTarikhAz != "" && TTarikhTa != "")
            {
                dt4 = new System.Data.DataTable();
                // Selects rates that started on or before the range start, or that start inside
                // the range. They are ordered by DateEjra then Id, so the last row is the
                // latest-starting rate, and it is the only row the body below uses.
                dt4 = ClsFunction.FunQry(false, " select Id,Mablagh, MabnayeMohasebe,DateEjra,DateEtebar  from Table_AR_M_Avarez_nahvemohasebe where CodeAvarez='" + SqlText(TName.Tag) + "' and code_dy='" + ClsFunction.code_dy + "' and( (  DateEjra<='" + SqlText(TTarikhAz) + "' ) or(DateEjra>='" + SqlText(TTarikhAz) + "' and DateEjra<='" + SqlText(TTarikhTa) + "')) and code_dy='" + ClsFunction.code_dy + "' and CodeAvarez='" + SqlText(TName.Tag) + "' order by DateEjra, Id ");
                if (dt4.Rows.Count > 0)
                {
                    for (int i = 0; i <= dt4.Rows.Count - 1; i++)
                    {
                        // Flags that latest rate as used in a calculation.
                        ClsFunction.FunQry(false, " update Table_AR_M_Avarez_nahvemohasebe set UsingInMohasebe ='1' where  CodeAvarez='" + SqlText(TName.Tag) + "' and Id='" + dt4.Rows[dt4.Rows.Count - 1]["Id"].ToString() + "' and code_dy='" + ClsFunction.code_dy + "'");

                        // With an expiry date, the rate covers DateEjra..DateEtebar. Five overlap
                        // cases with the remaining range are checked in order, and the first match
                        // wins.
                        if (dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString() != "")
                        {
                            // The rate covers the whole remaining range: charge all of it and
                            // finish.
                            if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())) <= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)) && System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhTa)))
                            {
                                MohasebeZirMablaghsabet(dt4.Rows[dt4.Rows.Count - 1]["MabnayeMohasebe"].ToString(), dt4.Rows[dt4.Rows.Count - 1]["Mablagh"].ToString(), TTarikhAz, TTarikhTa);
                                TTarikhTa = "";
                                TTarikhAz = "";
                                break;
                            }
                            // The rate started on or before the range start and expires inside the
                            // range: charge only up to DateEtebar and finish.
                            if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())) <= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)) && System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString())) <= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhTa)) && System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)))
                            {
                                MohasebeZirMablaghsabet(dt4.Rows[dt4.Rows.Count - 1]["MabnayeMohasebe"].ToString(), dt4.Rows[dt4.Rows.Count - 1]["Mablagh"].ToString(), TTarikhAz, dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString());
                                TTarikhTa = "";
                                TTarikhAz = "";
                                break;
                            }
                            // The rate expired before the range began: finish without charging.
                            if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())) < System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)) && System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString())) < System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhTa)) && System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString())) < System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)))
                            {
                                TTarikhTa = "";
                                TTarikhAz = "";
                                break;
                            }
                            // The rate starts inside the range and outlasts it: charge
                            // DateEjra..TTarikhTa, then move TTarikhTa to the day before DateEjra
                            // so the next pass re-queries for the earlier part.
                            if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)) && System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhTa)))
                            {
                                MohasebeZirMablaghsabet(dt4.Rows[dt4.Rows.Count - 1]["MabnayeMohasebe"].ToString(), dt4.Rows[dt4.Rows.Count - 1]["Mablagh"].ToString(), dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString(), TTarikhTa);
                                // The day before is found in Gregorian with AddDays(-1) and
                                // converted back to Shamsi, so DateTime handles month and year
                                // boundaries.
                                this.TTarikhTa = ClsFunction.MiladiToShamsi(System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Year.ToString(), System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Month.ToString(), System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Day.ToString());
                                break;
                            }
                            // The rate starts and expires inside the range: charge
                            // DateEjra..DateEtebar, then continue with the part before DateEjra.
                            if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)) && System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString())) <= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhTa)))
                            {
                                MohasebeZirMablaghsabet(dt4.Rows[dt4.Rows.Count - 1]["MabnayeMohasebe"].ToString(), dt4.Rows[dt4.Rows.Count - 1]["Mablagh"].ToString(), dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString(), dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString());
                                this.TTarikhTa = ClsFunction.MiladiToShamsi(System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Year.ToString(), System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Month.ToString(), System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Day.ToString());
                                break;
                            }
                        }

                        // Without an expiry date the rate is open-ended. Example: the range is
                        // 1400/01/01..1400/12/29, rate A starts 1399/01/01 and rate B starts
                        // 1400/07/01. The first pass charges B for 1400/07/01..1400/12/29 and sets
                        // TTarikhTa to 1400/06/31. The second pass no longer selects B, charges A
                        // for 1400/01/01..1400/06/31, and finishes.
                        if (dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString() == "")
                        {
                            // A rate starting exactly on TTarikhAz takes this branch, not the next
                            // one.
                            if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())) <= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)))
                            {
                                MohasebeZirMablaghsabet(dt4.Rows[dt4.Rows.Count - 1]["MabnayeMohasebe"].ToString(), dt4.Rows[dt4.Rows.Count - 1]["Mablagh"].ToString(), TTarikhAz, TTarikhTa);
                                TTarikhTa = "";
                                TTarikhAz = "";
                                break;
                            }
                            if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)))
                            {
                                MohasebeZirMablaghsabet(dt4.Rows[dt4.Rows.Count - 1]["MabnayeMohasebe"].ToString(), dt4.Rows[dt4.Rows.Count - 1]["Mablagh"].ToString(), dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString(), TTarikhTa);
                                this.TTarikhTa = ClsFunction.MiladiToShamsi(System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Year.ToString(), System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Month.ToString(), System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Day.ToString());
                                break;
                            }
                        }
                    }

                }
                else
                {
                    // No applicable rate remains: stop the loop, keeping whatever has been charged
                    // so far.
                    TTarikhTa = "";
                    TTarikhAz = "";
                }

            }

            for (R = 0; R <= dtbulkUpdate.Rows.Count - 1; R++)
            {
                // Convert.ToInt64 rounds the double to the nearest whole number, with halves going
                // to even, before the value is stored as text.
                dtbulkUpdate.Rows[R]["MablaghAvarez"] = System.Convert.ToInt64(Variable).ToString();
            }

            // The old zero-amount rows are deleted so the bulk insert below replaces them rather
            // than duplicating them; dtbulkUpdate still holds their contents.
            ClsFunction.FunQry(false, "delete from Table_AR_Mohasebe_ZirList where IdMohasebe='" + SqlText(TId.Text.Trim()) + "' and MablaghAvarez='0' and  code_dy='" + ClsFunction.code_dy + "' ");

            // KeepIdentity writes the identity values read with the rows, so the reinserted rows
            // keep their ids. Columns are mapped by identical name.
            using (System.Data.SqlClient.SqlBulkCopy bulkCopy = new System.Data.SqlClient.SqlBulkCopy(Fensaro.set_data.constring, System.Data.SqlClient.SqlBulkCopyOptions.KeepIdentity))
            {
                foreach (System.Data.DataColumn dc in dtbulkUpdate.Columns)
                {
                    bulkCopy.ColumnMappings.Add(dc.ColumnName, dc.ColumnName);
                }
                // The timeout is in seconds.
                bulkCopy.BulkCopyTimeout = 600;
                bulkCopy.DestinationTableName = " Table_AR_Mohasebe_ZirList";
                bulkCopy.WriteToServer(dtbulkUpdate);
            }

        }
        /// <summary>
        /// Returns the number of seasons, as a fraction, from sh to pa inclusive. The boundary
        /// dates it builds use pa's year, so both dates are expected in one year. A season is 93
        /// days in months 1-6 and 90 days in months 7-9. In months 10-12 it is 90 days when 12/30
        /// exists and 89 otherwise. For example, 1400/01/01 to 1400/03/31 is 93 days, giving 1.0.
        /// </summary>
        public double MohasebeZaribFasl(string sh, string pa)
        {
            double fasl_avval;
            double fasl_dovom;
            double fasl_sevom;
            // cnt is a double, so the divisions below keep their fractions.
            double cnt;

            fasl_avval = 0;
            fasl_dovom = 0;
            fasl_sevom = 0;
            cnt = 0;

            // Both dates are in the first half: each 93 inclusive days is one season, so the whole
            // first half (186 days) counts as 2.
            if (ClsFunction.Val(sh.Substring(5, 2)) <= 6 & ClsFunction.Val(pa.Substring(5, 2)) <= 6)
            {
                cnt = (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(pa)) - System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(sh))).Days + 1;
                fasl_avval = cnt / 93;
            }
            // Start in the first half, end in the second: the first-half part runs to 06/31. The
            // remainder is counted against 90-day seasons, and the whole third season counts as 1
            // when pa is in the fourth.
            if (ClsFunction.Val(sh.Substring(5, 2)) <= 6 & ClsFunction.Val(pa.Substring(5, 2)) > 6)
            {

                cnt = (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(pa.Substring(0, 4) + "/06/31")) - System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(sh))).Days + 1;
                fasl_avval = cnt / 93;

                if (ClsFunction.Val(pa.Substring(5, 2)) < 10)
                {
                    cnt = (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(pa)) - System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(pa.Substring(0, 4) + "/07/01"))).Days + 1;
                    fasl_dovom = cnt / 90;
                }
                else
                {
                    cnt = (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(pa)) - System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(pa.Substring(0, 4) + "/10/01"))).Days + 1;
                    if (ClsFunction.IsDate(ClsFunction.ShamsiTomiladi(pa.Substring(0, 4) + "/12/30")))
                        fasl_dovom = 1 + (cnt / 90);
                    else
                        fasl_dovom = 1 + (cnt / 89);
                }
            }

            // Both dates are in the second half: within one season the days are divided by that
            // season's length. A span crossing from the third season into the fourth divides each
            // part separately. A start in the second half with an end in the first half matches no
            // branch and gives 0.
            if (ClsFunction.Val(sh.Substring(5, 2)) > 6 & ClsFunction.Val(pa.Substring(5, 2)) > 6)
            {
                if (ClsFunction.Val(pa.Substring(5, 2)) < 10)
                {
                    cnt = (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(pa)) - System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(sh))).Days + 1;
                    fasl_dovom = cnt / 90;
                }
                else
                {
                    if (ClsFunction.Val(sh.Substring(5, 2)) < 10)
                    {

                        cnt = (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(pa.Substring(0, 4) + "/09/30")) - System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(sh))).Days + 1;
                        fasl_dovom = cnt / 90;

                        cnt = (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(pa)) - System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(sh.Substring(0, 4) + "/10/01"))).Days + 1;
                        if (ClsFunction.IsDate(ClsFunction.ShamsiTomiladi(pa.Substring(0, 4) + "/12/30")))
                            fasl_sevom = cnt / 90;
                        else
                            fasl_sevom = cnt / 89;
                    }
                    else
                    {
                        cnt = (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(pa)) - System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(sh))).Days + 1;
                        if (ClsFunction.IsDate(ClsFunction.ShamsiTomiladi(pa.Substring(0, 4) + "/12/30")))
                            fasl_dovom = cnt / 90;
                        else
                            fasl_dovom = cnt / 89;
                    }
                }
            }

            return fasl_avval + fasl_dovom + fasl_sevom;
        }
        /// <summary>
        /// Applies tiered percentages to an area: each band Azmetrajh..Tametrajh of list NameZarib
        /// contributes its percentage of the part of Masahat inside it. For example, bands 0-100 at
        /// 10 and 100-300 at 20 with Masahat 250 give 100*10/100 + 150*20/100 = 40. No bands gives
        /// 0.
        /// </summary>
        public decimal MohasebeZaribArazi(string Masahat, string NameZarib)
        {
            decimal Avarez;
            Avarez = 0;
            System.Data.DataTable dt;
            dt = new System.Data.DataTable();
            dt = ClsFunction.FunQry(false, " select Azmetrajh ,Tametrajh,Darsad from Table_AR_Am_Arse_Darsad_Zarib where  code_dy='" + ClsFunction.code_dy + "' and CodeList='" + SqlText(NameZarib) + "'  order  by Id ");
            if (dt.Rows.Count > 0)
            {
                // Iterates in reverse Id order; the order does not affect the sum.
                for (int i = dt.Rows.Count - 1; i >= 0; i += -1)
                {
                    // An area at or past the band's upper bound takes the full band width. An area
                    // exactly at the bound counts as full and then fails the next test, so no band
                    // is counted twice.
                    if (System.Convert.ToDecimal(dt.Rows[i]["Azmetrajh"].ToString()) <= System.Convert.ToDecimal(Masahat) && System.Convert.ToDecimal(Masahat) >= System.Convert.ToDecimal(dt.Rows[i]["Tametrajh"].ToString()))
                        Avarez = (Avarez + ((System.Convert.ToDecimal(dt.Rows[i]["Tametrajh"].ToString()) - System.Convert.ToDecimal(dt.Rows[i]["Azmetrajh"].ToString())) * System.Convert.ToDecimal(dt.Rows[i]["Darsad"].ToString())) / 100);
                    // An area inside the band takes only the part above its lower bound; bands
                    // wholly above the area add nothing.
                    if (System.Convert.ToDecimal(dt.Rows[i]["Azmetrajh"].ToString()) <= System.Convert.ToDecimal(Masahat) && System.Convert.ToDecimal(Masahat) < System.Convert.ToDecimal(dt.Rows[i]["Tametrajh"].ToString()))
                        Avarez = Avarez + ((System.Convert.ToDecimal(Masahat) - System.Convert.ToDecimal(dt.Rows[i]["Azmetrajh"].ToString())) * System.Convert.ToDecimal(dt.Rows[i]["Darsad"].ToString())) / 100;
                }
            }
            return Avarez;
        }
    }
}
