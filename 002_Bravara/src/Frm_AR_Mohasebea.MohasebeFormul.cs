/*
 * Computes MablaghAvarez for each row of Table_AR_Mohasebe_ZirList in the current computation
 * whose amount is still 0, then writes those rows back in one transaction. MohasebeFormul first
 * sums each person's earlier balances into BedehiGabli or TalabGabli and copies them onto the
 * matching rows. For each row it then walks the date range from TAzDate to TTaDate backwards
 * through the Avarez's calculation methods, passing each covered span and its formula to
 * MohasebeZirFormul. Afterwards it reads the shared field Variable as the row's amount, or adds
 * the row Id to MabalegheZiad when the value is too long. Reads and method flags go through
 * FunQryParams, one connection per call; only the final delete and bulk copy share a transaction.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using Janus.Windows.GridEX;
using System.Data.SqlClient;
namespace Bravara
{
    public partial class Frm_AR_Mohasebea : Form
    {
        /// <summary>
        /// The method reads TId.Text as the computation id, TName.Tag as the Avarez code and the
        /// two date boxes as the range. TName.Tag must not be null, or ToString throws before any
        /// query runs.
        /// </summary>
        public void MohasebeFormul(string CodeZirlist, string Codefard, string CodeKhanevar, string CodeZamin, string CodeAmOm, string CodeAmKh)
        {
            #region moghadamati
            // dt1 receives a per-person prior-balance summary. In the union,
            // View_Khanevar_AvalDore rows with a non-empty DateDaryaft put Talab and Bedehi on
            // both sides, so they cancel. Each remaining row adds Talab minus Bedehi.
            // View_Khanevar_RizMohasebat counts only computations with IdMohasebe below the
            // current one. Each adds MablaghAvarez + Moavaghe - Takhfif. Rows with DateDaryaft
            // also subtract that same sum plus BedehiGabli - TalabGabli, which leaves TalabGabli -
            // BedehiGabli.
            DataTable dt1 = new DataTable();

            // The difference sum(MablaghDore) - sum(mande) goes to BedehiGabli when positive, and
            // negated to TalabGabli when negative, so at most one is non-zero. For example, 500 -
            // 200 gives 300 and 0, 200 - 500 gives 0 and 300, and 0 gives both 0.
            dt1 = FunQryParams("select case when (sum(x.MablaghDore)- sum(x.mande))>0 then (sum(x.MablaghDore)- sum(x.mande)) else '0' end as BedehiGabli,case when (sum(x.MablaghDore)- sum(x.mande))<0 then (-sum(x.MablaghDore)+ sum(x.mande)) else '0' end as TalabGabli " +
",x.IdName  as IdAfrad,x.IdLastName as IdKanevar,x.Name,x.LastName,@IdMohasebeText as IdMohasebe,@code_dy as code_dy" +        
" from ( " +
                // مانده قبوض قبلی که خرج نشده
                 " select Name,LastName,(Talab) as MablaghDore,'0' as mande,Id as IdName,CodeKhanevar as IdLastName from View_Khanevar_AvalDore " +
                 "  where  code_dy=@code_dy  and Avarez=@Avarez" +
                "     union all " +
                    "select Name,LastName,'0' as MablaghDore,  (Talab) as mande,Id as IdName,CodeKhanevar as IdLastName from View_Khanevar_AvalDore " +
                " where  DateDaryaft<>''  and  code_dy=@code_dy" +
                " and Avarez=@Avarez" +
                 "     union all " +
                // بدهی قبوض قبلی که خرج نشده
                 "select Name,LastName,'0' as MablaghDore,  (Bedehi) as mande,Id as IdName,CodeKhanevar as IdLastName from View_Khanevar_AvalDore " +
                 " where  code_dy=@code_dy" +
              " and Avarez=@Avarez" +
                " " +
                 "     union all " +
                 "select Name,LastName,(Bedehi) as MablaghDore, '0' as mande,Id as IdName,CodeKhanevar as IdLastName from View_Khanevar_AvalDore " +
                 " where DateDaryaft<>'' and  code_dy=@code_dy" +
                 " and Avarez=@Avarez" +
                "" +
               " " +
                "     union all " +
                // مانده ازقبوض ساخته شده برای دوره های قبلی
                "select Name,LastName,'0' as MablaghDore,( MablaghAvarez + Moavaghe - Takhfif + BedehiGabli  - TalabGabli )as mande,Id as IdName,CodeKhanevar as IdLastName from View_Khanevar_RizMohasebat" +
                " where  code_dy=@code_dy and DateDaryaft<>''  and IdAvarez =@Avarez and  IdMohasebe<@IdMohasebe" +
               " " +
                "     union all " +
                //مانده قبوضی که هنوز ساخته نشده ولی کنتور خوانی شده
                "select  Name,LastName,( MablaghAvarez  + Moavaghe -  Takhfif ) as MablaghDore,'0' as mande,Id as IdName,CodeKhanevar as IdLastName from View_Khanevar_RizMohasebat" +
                " where code_dy=@code_dy and IdAvarez =@Avarez   and  IdMohasebe<@IdMohasebe " +
                " " +
                " " +
                ") as x  GROUP BY x.IdName, x.IdLastName,x.Name,x.LastName",
                new SqlParameter("@IdMohasebeText", TId.Text),
                new SqlParameter("@code_dy", ClsFunction.code_dy),
                new SqlParameter("@Avarez", TName.Tag.ToString()),
                new SqlParameter("@IdMohasebe", TId.Text.Trim()));

            // Loads this computation's rows still at MablaghAvarez 0. These rows are filled in
            // below and later replaced as a whole by the delete plus bulk copy.
            dt = FunQryParams("select * from Table_AR_Mohasebe_ZirList where  IdMohasebe=@IdMohasebe and code_dy=@code_dy and  MablaghAvarez=0 ",
                new SqlParameter("@IdMohasebe", TId.Text.Trim()),
                new SqlParameter("@code_dy", ClsFunction.code_dy));
            // This assigns a reference, not a copy, so dt and dtbulkUpdate are one table and index
            // i addresses the same row in both.
            dtbulkUpdate = dt;
            for (int j = 0; j < dtbulkUpdate.Rows.Count; j++)
            {
                for (int z = 0; z < dt1.Rows.Count; z++)
                {
                    // Matching compares IdKanevar and IdAfrad as strings. A row with no summary
                    // keeps its loaded values. If several summary rows match (same ids, different
                    // Name or LastName), the last one wins.
                    if (dtbulkUpdate.Rows[j]["IdKanevar"].ToString() == dt1.Rows[z]["IdKanevar"].ToString() && dtbulkUpdate.Rows[j]["IdAfrad"].ToString() == dt1.Rows[z]["IdAfrad"].ToString())
                     {
                        // The values are assigned as strings, and the DataRow converts them to
                        // each column's type.
                        dtbulkUpdate.Rows[j]["BedehiGabli"] = dt1.Rows[z]["BedehiGabli"].ToString();
                         dtbulkUpdate.Rows[j]["TalabGabli"] = dt1.Rows[z]["TalabGabli"].ToString();
                    }
                }
            }
            // For each row, the loop takes its codes, lets the date walk build Variable, then
            // stores the amount or flags the row.
            for (i = 0; i < dt.Rows.Count; i++)
            {
               
                    // The row's own codes replace the argument values and are what every
                    // MohasebeZirFormul call below receives.
                    Codefard = dt.Rows[i]["IdAfrad"].ToString();
                    CodeKhanevar = dt.Rows[i]["IdKanevar"].ToString();
                    CodeZamin = dt.Rows[i]["CodeZamin"].ToString();
                    CodeAmOm = dt.Rows[i]["CodeAmOm"].ToString();
                    CodeAmKh = dt.Rows[i]["CodeAmKh"].ToString();
                    // CodeZirlist holds the row Id so that the row can be listed in MabalegheZiad.
                    CodeZirlist = dt.Rows[i]["Id"].ToString();
                
                
                #endregion

                #region hesAblde informul

                // Variable is a field read after the walk as this row's total, so it is reset here
                // rather than carried over from the previous row.
                Variable = 0;
               
                // The range is re-read for every row because the walk consumes TTarikhAz and
                // TTarikhTa by clearing or shrinking them.
                TTarikhAz = TAzDate.Text.Trim();
                TTarikhTa = TTaDate.Text.Trim();
                // Each pass uses the applicable method with the latest DateEjra. It either
                // finishes the range by clearing both dates, or pulls TTarikhTa back to the day
                // before that DateEjra and loops again. For example, with range day 1 to day 100
                // and a method starting on day 40 with no DateEtebar, days 40 to 100 are computed,
                // TTarikhTa becomes day 39, and the next query looks at earlier methods.
                while (TTarikhAz != "" && TTarikhTa != "")
                {
                    // The query selects formulas whose method has a DateEjra on or before TarikhAz
                    // or inside the range, ordered by dateEjra so the last row starts latest. The
                    // subquery requires CodeAvarez to equal both @AvarezMohasebe, taken from
                    // Classfrm.SFrm_AR_Mohasebe, and @Avarez, so it returns nothing when those
                    // tags differ.
                    string sqlndk = "select CodeAvarezNahve,FormulEn,(select MabnayeMohasebe from Table_AR_M_Avarez_nahvemohasebe where Id=Table_AR_M_Avarez_Formul.CodeAvarezNahve and CodeAvarez=Table_AR_M_Avarez_Formul.CodeAvarez and code_dy=@code_dy) as MabnayeMohasebe" +
                    ",(select DateEjra from Table_AR_M_Avarez_nahvemohasebe where Id=Table_AR_M_Avarez_Formul.CodeAvarezNahve and CodeAvarez=Table_AR_M_Avarez_Formul.CodeAvarez and code_dy=@code_dy) as dateEjra " +
                    ",(select DateEtebar from Table_AR_M_Avarez_nahvemohasebe where Id=Table_AR_M_Avarez_Formul.CodeAvarezNahve and CodeAvarez=Table_AR_M_Avarez_Formul.CodeAvarez and code_dy=@code_dy) as dateEtebar from Table_AR_M_Avarez_Formul where CodeAvarez=@Avarez and code_dy=@code_dy and CodeAvarezNahve in (select Id from Table_AR_M_Avarez_nahvemohasebe where CodeAvarez=@AvarezMohasebe and (( DateEjra<=@TarikhAz ) or(DateEjra>=@TarikhAz and DateEjra<=@TarikhTa)) and code_dy=@code_dy and CodeAvarez=@Avarez) order by dateEjra ";
                   
                    var dts = FunQryParams(sqlndk,
                        new SqlParameter("@code_dy", ClsFunction.code_dy),
                        new SqlParameter("@Avarez", TName.Tag.ToString()),
                        new SqlParameter("@AvarezMohasebe", Convert.ToString(Classfrm.SFrm_AR_Mohasebe.TName.Tag)),
                        new SqlParameter("@TarikhAz", TTarikhAz),
                        new SqlParameter("@TarikhTa", TTarikhTa));
                    if (dts.Rows.Count > 0)
                    {
                        // Every case reads only the last row. Its break leaves this for loop and
                        // returns to the while loop for a fresh query.
                        for (int k = 0; k < dts.Rows.Count; k++)
                        {
                             // Marks the chosen method with UsingInMohasebe '1'. This runs through
                             // FunQryParams outside the final transaction, so the flag stays even
                             // if the save fails.
                             FunQryParams(" update Table_AR_M_Avarez_nahvemohasebe set UsingInMohasebe ='1' where  CodeAvarez=@Avarez and Id=@Id and code_dy=@code_dy",
                                 new SqlParameter("@Avarez", TName.Tag.ToString()),
                                 new SqlParameter("@Id", dts.Rows[dts.Rows.Count - 1]["CodeAvarezNahve"].ToString()),
                                 new SqlParameter("@code_dy", ClsFunction.code_dy));
                           
                            // When the method has an end date, it is compared with the range in
                            // five cases. Every date is passed through ClsFunction.ShamsiTomiladi
                            // and Convert.ToDateTime before comparing.
                            if (dts.Rows[dts.Rows.Count - 1]["dateEtebar"].ToString() != "")
                            {
                                // The method covers the whole range: compute TTarikhAz to
                                // TTarikhTa and finish.
                                if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())) <= Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)) && Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEtebar"].ToString())) >= Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhTa)))
                                {
                                    MohasebeZirFormul(TTarikhAz, TTarikhTa, dts.Rows[dts.Rows.Count - 1]["FormulEn"].ToString(), dts.Rows[dts.Rows.Count - 1]["MabnayeMohasebe"].ToString(), CodeKhanevar, Codefard, CodeZamin, CodeAmOm,CodeAmKh);
                                    TTarikhTa = "";
                                    TTarikhAz = "";
                                    break;
                                    
                                }
                                // The method starts by TTarikhAz but ends inside the range: only
                                // TTarikhAz to DateEtebar is computed, and the walk finishes.
                                if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())) <= Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)) && Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEtebar"].ToString())) < Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhTa)) && Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEtebar"].ToString())) >= Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)))
                                {
                                    MohasebeZirFormul(TTarikhAz, dts.Rows[dts.Rows.Count - 1]["dateEtebar"].ToString(), dts.Rows[dts.Rows.Count - 1]["FormulEn"].ToString(), dts.Rows[dts.Rows.Count - 1]["MabnayeMohasebe"].ToString(), CodeKhanevar, Codefard, CodeZamin, CodeAmOm,CodeAmKh);
                                    TTarikhTa = "";
                                    TTarikhAz = "";
                                    break;
                                    
                                }
                                // The method ended before the range starts: nothing is computed,
                                // and the walk finishes.
                                if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())) < Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)) && Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEtebar"].ToString())) < Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhTa)) && Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEtebar"].ToString())) < Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)))
                                {
                                     TTarikhTa = "";
                                    TTarikhAz = "";
                                    break;
                                }
                                // The method starts after TTarikhAz and lasts past TTarikhTa:
                                // compute DateEjra to TTarikhTa and leave the earlier part for the
                                // next pass.
                                if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())) > Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)) && Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEtebar"].ToString())) >= Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhTa)))
                                {
                                    MohasebeZirFormul(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString(), TTarikhTa, dts.Rows[dts.Rows.Count - 1]["FormulEn"].ToString(), dts.Rows[dts.Rows.Count - 1]["MabnayeMohasebe"].ToString(), CodeKhanevar, Codefard, CodeZamin, CodeAmOm,CodeAmKh);
                                    // Converts DateEjra, steps back one day with AddDays(-1), and
                                    // formats the year, month and day through
                                    // ClsFunction.MiladiToShamsi. The new end limits the next pass
                                    // to days before this method starts.
                                    TTarikhTa = ClsFunction.MiladiToShamsi((Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1)).Year.ToString(), (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1)).Month.ToString(), (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1)).Day.ToString());
                                    break;
                                    
                                }
                                if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())) > Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)) && Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEtebar"].ToString())) < Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhTa)))
                                {
                                    // The method lies inside the range, so only DateEjra to
                                    // DateEtebar is computed. The end still moves to the day
                                    // before DateEjra, so days after DateEtebar get no further
                                    // pass.
                                    MohasebeZirFormul(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString(), dts.Rows[dts.Rows.Count - 1]["dateEtebar"].ToString(), dts.Rows[dts.Rows.Count - 1]["FormulEn"].ToString(), dts.Rows[dts.Rows.Count - 1]["MabnayeMohasebe"].ToString(), CodeKhanevar, Codefard, CodeZamin, CodeAmOm,CodeAmKh);
                                    TTarikhTa = ClsFunction.MiladiToShamsi((Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1)).Year.ToString(), (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1)).Month.ToString(), (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1)).Day.ToString());
                                    break;
                                    
                                }
                            }
                            // When the method has no end date, it is treated as open-ended and
                            // compared only by DateEjra against TTarikhAz.
                            if (dts.Rows[dts.Rows.Count - 1]["dateEtebar"].ToString() == "")
                            {
                                // The method started by TTarikhAz and covers the rest of the
                                // range: compute all of it and finish.
                                if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())) <= Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)))
                                {
                                    MohasebeZirFormul(TTarikhAz, TTarikhTa, dts.Rows[dts.Rows.Count - 1]["FormulEn"].ToString(), dts.Rows[dts.Rows.Count - 1]["MabnayeMohasebe"].ToString(), CodeKhanevar, Codefard, CodeZamin, CodeAmOm,CodeAmKh);
                                    TTarikhTa = "";
                                    TTarikhAz = "";
                                    break;
                                   
                                }
                                // The method starts after TTarikhAz (equality is caught above):
                                // compute DateEjra to TTarikhTa and pull the end back, as in the
                                // bounded case.
                                if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())) >= Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)))
                                {
                                    MohasebeZirFormul(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString(), TTarikhTa, dts.Rows[dts.Rows.Count - 1]["FormulEn"].ToString(), dts.Rows[dts.Rows.Count - 1]["MabnayeMohasebe"].ToString(), CodeKhanevar, Codefard, CodeZamin, CodeAmOm,CodeAmKh);
                                    TTarikhTa = ClsFunction.MiladiToShamsi((Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1)).Year.ToString(), (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1)).Month.ToString(), (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dts.Rows[dts.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1)).Day.ToString());
                                    break;
                                   
                                }
                               
                            }
                        }
                        
                    }
                    else
                    {
                        // No applicable method remains, so the walk stops, and any uncovered part
                        // of the range adds nothing to Variable.
                        break;
                    }
                }
                #endregion

                // Convert.ToInt64 rounds any fraction. A result whose text exceeds 12 characters,
                // such as 1000000000000 with 13 digits, is not stored; a minus sign counts toward
                // the length.
                if (Convert.ToInt64(Variable).ToString().Length > 12)
                {
                   // A flagged row keeps MablaghAvarez 0, and its Id is appended comma-separated
                   // to MabalegheZiad, which is not cleared here.
                   if (MabalegheZiad.Trim() != "") MabalegheZiad = MabalegheZiad + "," + CodeZirlist; else { MabalegheZiad = MabalegheZiad + CodeZirlist; }
                }

                   else{ dtbulkUpdate.Rows[i]["MablaghAvarez"] = Convert.ToInt64(Variable).ToString(); }
            }
            // The save uses its own connection and transaction. Disposing an uncommitted
            // SqlTransaction rolls it back, so a failure before Commit undoes the delete.
            using (SqlConnection cn = new SqlConnection(Fensaro.set_data.constring))
            {
            cn.Open();
            using (SqlTransaction tr = cn.BeginTransaction())
            {
            // The delete uses the same filter that loaded dt. Every loaded row is reinserted by
            // the bulk copy, including flagged rows still at 0.
            using (SqlCommand cmd = new SqlCommand("delete from Table_AR_Mohasebe_ZirList where IdMohasebe=@IdMohasebe and MablaghAvarez='0' and code_dy=@code_dy ", cn, tr))
            {
                cmd.Parameters.Add(new SqlParameter("@IdMohasebe", TId.Text.Trim()));
                cmd.Parameters.Add(new SqlParameter("@code_dy", ClsFunction.code_dy));
                cmd.ExecuteNonQuery();
            }
                // KeepIdentity writes the Id values from dtbulkUpdate, so the reinserted rows keep
                // their Ids instead of receiving new ones.
                using (SqlBulkCopy s = new SqlBulkCopy(cn, SqlBulkCopyOptions.KeepIdentity, tr))
                {
                    // Each DataTable column maps to the destination column of the same name; a
                    // name the table lacks makes WriteToServer fail.
                    foreach (DataColumn c in dtbulkUpdate.Columns)
                    {
                        s.ColumnMappings.Add(c.ColumnName, c.ColumnName);
                    }

                    // Sets a timeout of 600 seconds for the whole copy.
                    s.BulkCopyTimeout = 600;
                    s.DestinationTableName = " Table_AR_Mohasebe_ZirList";
                    s.WriteToServer(dtbulkUpdate);
                }
                tr.Commit();
            }
            }
        }

        /// <summary>
        /// Runs any statement with its parameters on a fresh connection and returns the result set.
        /// SqlDataAdapter.Fill opens and closes the connection itself, and for the UPDATE call the
        /// returned table is simply empty.
        /// </summary>
        private static DataTable FunQryParams(string sql, params SqlParameter[] parameters)
        {
            DataTable table = new DataTable();
            using (SqlConnection cn = new SqlConnection(Fensaro.set_data.constring))
            using (SqlCommand cmd = new SqlCommand(sql, cn))
            {
                // A SqlParameter can belong to only one command's collection, so each call site
                // creates new parameter objects.
                cmd.Parameters.AddRange(parameters);
                using (SqlDataAdapter da = new SqlDataAdapter(cmd))
                {
                    da.Fill(table);
                }
            }
            return table;
        }
    }
}
