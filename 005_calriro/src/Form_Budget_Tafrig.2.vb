' Prepares the budget-comparison screen on load. It reads two yes/no settings for the current unit
' from samat. It then creates or alters the SQL Server objects tafrig_bodje_9, tafrig_bodje_10,
' tafrig_bodje_11, sanad_jamA and tafrig_bodje_10A so their definitions fit the current NoeMali
' and salmali. Finally it fills, relabels, shows and hides the report and filter controls to
' match. The unit is fixed by the shared values code_a, code_sh, code_b, code_da and code_dy,
' while the year, the dates and the scale factor @TagsimArgam stay procedure parameters. Order
' matters: helper functions are set up before the procedures that select from them, and default
' control labels are written before later branches overwrite them.
Option Compare Text
Imports DevComponents.DotNetBar
Partial Public Class Form_Budget_Tafrig
    Inherits System.Windows.Forms.Form

    Private Sub Form_Budget_Tafrig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Seeds the date box with the first day of the fiscal year, for example salmali 1400 gives
        ' "1400/01/01", in the same char(10) form the procedures below compare as strings. The box
        ' stays hidden except in the NoeMali 1 branch from 1399, the branch whose procedures take
        ' a start date @dateAs.
        TextboxX_fensaro1.Text = salmali & "/01/01"
        ' Reset before the query so a True left by an earlier load does not carry over when this
        ' unit has no matching row.
        MazadInBodje = False
        Dim dtMazadInBodje As New DataTable
        ' Looks for any samat row with MazadInBodje = '1' for this exact unit key, with all five
        ' codes matching. Each code is embedded as a SQL literal, so Replace doubles every single
        ' quote, turning a code such as ab'c into ab''c so that the literal stays closed.
        dtMazadInBodje = objDbfunctions.FunQry(" select MazadInBodje from samat where MazadInBodje='1' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
        ' Only whether a match exists is read, not the value itself, so one or several matching
        ' rows both give True and an empty result leaves False.
        If dtMazadInBodje.Rows.Count > 0 Then MazadInBodje = True

        ' Same pattern for MazadInBodjeM from its own samat column. The two flags are set
        ' independently, so a unit can have either, both or neither.
        MazadInBodjeM = False
        Dim dtMazadInBodjeM As New DataTable
        dtMazadInBodjeM = objDbfunctions.FunQry(" select MazadInBodjeM from samat where MazadInBodjeM='1' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dtMazadInBodjeM.Rows.Count > 0 Then MazadInBodjeM = True

        ' Default state hides the date label and box; only the NoeMali 1 branch for salmali 1399
        ' or later shows them again.
        LabelX5.Visible = False
        TextboxX_fensaro1.Visible = False
        ' NoeMali 1 before 1399 redefines only tafrig_bodje_10. tafrig_bodje_9 and tafrig_bodje_11
        ' are left as they are because the block that rewrites them needs NoeMali 1 with salmali
        ' of at least 1399, or NoeMali 3.
        If NoeMali = 1 And salmali < 1399 Then

            ' Spending comparison for group '8'. Each boje_jam budget line is joined to its
            ' postings from sanad_jam(@date) on year, the five account levels and the five unit
            ' codes. Debit minus credit goes to sahme_etabarat_jari when code_k is below '3' and
            ' to sahme_etabarat_omrani when it equals '3', both as string comparisons. For
            ' example, mab_bad 3,000,000, mab_bas 500,000 and @TagsimArgam 1000 give 2500. The
            ' trailing zero and empty columns give it the same column list as the version built on
            ' tafrig_bodje_10A.
            objDbfunctions.FunQry("ALTER PROCEDURE [dbo].[tafrig_bodje_10]   ( @sal int,@code_a char(10) ,@code_sh char(10) ,@code_b char(10) ,@code_da char(10) ,@code_dy char(10),@date char(10),@TagsimArgam int)" & _
                                " AS" & _
                                " SELECT     boje_jam.code_g, boje_jam.code_k, boje_jam.code_m, " & _
                                "    boje_jam.code_t, boje_jam.code_t2, boje_jam.code_hk, " & _
                                "    boje_jam.name_k, boje_jam.code_hm, boje_jam.name_m,  " & _
                                " boje_jam.code_ht, boje_jam.name_t, boje_jam.code_h_t2, " & _
                                "    boje_jam.name_t2, CASE WHEN (dbo.sanad_jam.mab_bad - sanad_jam.mab_bas) IS NOT NULL  and  sanad_jam.code_k<'3' THEN round((dbo.sanad_jam.mab_bad - sanad_jam.mab_bas)/@TagsimArgam,0) ELSE 0 END AS sahme_etabarat_jari, " & _
                                " CASE WHEN sanad_jam.code_k='3'  " & _
                                "  THEN round((dbo.sanad_jam.mab_bad - sanad_jam.mab_bas)/@TagsimArgam,0) ELSE 0 END AS sahme_etabarat_omrani, " & _
                                " CASE WHEN (dbo.boje_jam.mab_boje_p) IS NOT NULL  " & _
                                "  THEN boje_jam.mab_boje_p ELSE 0 END as mab_boje_p, " & _
                            " CASE WHEN (dbo.boje_jam.mab_boje_m) IS NOT NULL  " & _
                            "  THEN boje_jam.mab_boje_m ELSE 0 END as mab_boje_m, " & _
                            " CASE WHEN (dbo.boje_jam.mab_boje_motamem_p) IS NOT NULL  " & _
                            "  THEN boje_jam.mab_boje_motamem_p ELSE 0 END as mab_boje_motamem_p, " & _
                            " CASE WHEN (dbo.boje_jam.mab_boje_motamem) IS NOT NULL " & _
                            " THEN boje_jam.mab_boje_motamem ELSE 0 END as mab_boje_motamem,0 as code_gv,0 as code_zv ,0 as code_m1 ,0 as code_m2 ,0 as code_m3,'' as code_hv,'' as name_hv " & _
                            " FROM         boje_jam LEFT OUTER JOIN    sanad_jam ( @date ) ON boje_jam.salmali = sanad_jam.salmali   " & _
                            " and  boje_jam.code_g = sanad_jam.code_g AND  " & _
                            " boje_jam.code_k = sanad_jam.code_k AND   " & _
                            " boje_jam.code_m = sanad_jam.code_m AND     " & _
                            " boje_jam.code_t = sanad_jam.code_t AND  " & _
                            " boje_jam.code_t2 = sanad_jam.code_t2 AND     " & _
                            " boje_jam.code_a = sanad_jam.code_a AND    " & _
                            " boje_jam.code_sh = sanad_jam.code_sh AND     " & _
                            " boje_jam.code_b = sanad_jam.code_b AND   " & _
                            " boje_jam.code_da = sanad_jam.code_da AND    " & _
                            " boje_jam.code_dy = sanad_jam.code_dy" & _
                        " WHERE     boje_jam.salmali=@sal and  (dbo.boje_jam.code_g = '8')  " & _
                        " and  boje_jam.code_a = @code_a  " & _
                        "  and boje_jam.code_sh = @code_sh   " & _
                        "and boje_jam.code_b = @code_b  " & _
                        " and boje_jam.code_da = @code_da  and boje_jam.code_dy = @code_dy", ClsFunction.DataType.DataTable)


        End If
        ' From 1399 under NoeMali 1, the date box is shown and sanad_jamA is created. sanad_jamA
        ' is the two-date counterpart of sanad_jam that tafrig_bodje_9 and tafrig_bodje_11 read in
        ' this case.
        If NoeMali = 1 And salmali >= 1399 Then
            LabelX5.Visible = True
            TextboxX_fensaro1.Visible = True
            ' sanad_jamA totals mab_bad and mab_bas per year, account path and unit key. It counts
            ' only postings with sabt_m not 0 and date_s from @dateAs to @dateTa inclusive. Rows
            ' with noe '1' or '2' are left out, and the explicit noe is null test keeps rows with
            ' no noe, because a NULL fails both inequality tests. The dates are char(10), so the
            ' range check is a string comparison, which orders correctly only for the zero-padded
            ' year/month/day form seeded at the top.
            objDbfunctions.FunQry("create FUNCTION [dbo].[sanad_jamA](@dateAs char(10) ,@dateTa char(10)) " & _
        "RETURNS table as return ( SELECT     salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, SUM(mab_bad) AS mab_bad, SUM(mab_bas) " & _
                   " AS mab_bas FROM         sanad WHERE     (sabt_m <> 0)  and  (date_s >=@dateAs)  and  (date_s <=@dateTa)  and ((noe<>'1' and noe<>'2') or noe is null)GROUP BY salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy )", ClsFunction.DataType.DataTable)

        End If
        ' The revenue comparison (9) and the balance summary (11) read the unit's revenue group
        ' (CodeGDaramad, 6 for villages) up to @date, or from 1399 between two dates.
        If NoeMali = 1 And salmali >= 1399 Or NoeMali = 3 Then
            ' VB's And binds tighter than Or, so the block runs for NoeMali 1 from 1399 or for
            ' NoeMali 3 in any year. dates is the date part of the parameter list: a single
            ' cut-off @date for NoeMali 3, and a @dateAs to @dateTa range otherwise.
            Dim dates As String = If(NoeMali = 3, "@date char(10)", "@dateAs char(10) ,@dateTa char(10)")
            ' jam is the matching source of posting totals. Aliasing it as sanad_jam in the FROM
            ' clause lets the rest of the SQL stay the same for both shapes.
            Dim jam As String = If(NoeMali = 3, "sanad_jam(@date)", "sanad_jamA ( @dateAs,@dateTa )")
            ' st collects one statement at a time and is reused for tafrig_bodje_11 once
            ' tafrig_bodje_9 has been sent.
            Dim st As String = ""
            ' Revenue comparison for the revenue group. jam_vosoli is credit minus debit (mab_bas -
            ' mab_bad), the reverse of the spending procedures. For example, mab_bas 5,000,000 and
            ' mab_bad 200,000 with @TagsimArgam 1000 gives round(4,800,000 / 1000) = 4800. The
            ' LEFT OUTER JOIN keeps budget lines that have no postings in the range, and the CASEs
            ' turn their missing amounts into 0.
            st = " ALTER PROCEDURE [dbo].[tafrig_bodje_9]   ( @sal int,@code_a char(10) ,@code_sh char(10) ,@code_b char(10) ,@code_da char(10) ,@code_dy char(10)," & dates & ",@TagsimArgam int)"
            st = st & " AS"
            ' The code and name columns come straight from budje_pishnahadi_daramad_show with no
            ' NULL handling; only the amounts are wrapped in CASE.
            st = st & " SELECT     budje_pishnahadi_daramad_show.code_g, budje_pishnahadi_daramad_show.code_k, budje_pishnahadi_daramad_show.code_m, "
            st = st & "                     budje_pishnahadi_daramad_show.code_t, budje_pishnahadi_daramad_show.code_t2, budje_pishnahadi_daramad_show.code_hk, "
            st = st & "                    budje_pishnahadi_daramad_show.name_k, budje_pishnahadi_daramad_show.code_hm, budje_pishnahadi_daramad_show.name_m, "
            st = st & "                   budje_pishnahadi_daramad_show.code_ht, budje_pishnahadi_daramad_show.name_t, budje_pishnahadi_daramad_show.code_h_t2, "
            st = st & "                    budje_pishnahadi_daramad_show.name_t2, CASE WHEN (sanad_jam.mab_bas - sanad_jam.mab_bad) IS NOT NULL "
            st = st & "                    THEN round((sanad_jam.mab_bas - sanad_jam.mab_bad)/@TagsimArgam,0) ELSE 0 END AS jam_vosoli, CASE WHEN budje_pishnahadi_daramad_show.mab_boje_p IS NOT NULL "
            st = st & "                   THEN budje_pishnahadi_daramad_show.mab_boje_p ELSE 0 END AS mab_boje_p, "
            ' sahm_jari, sahm_jari_m, sahm_jarie_motamem and sahm_jarie_motamem_p pass through as
            ' stored, with no NULL-to-0 CASE, unlike the amounts beside them.
            st = st & "                   budje_pishnahadi_daramad_show.sahm_jari, CASE WHEN budje_pishnahadi_daramad_show.mab_boje_m IS NOT NULL "
            st = st & "                    THEN budje_pishnahadi_daramad_show.mab_boje_m ELSE 0 END AS mab_boje_m, "
            st = st & "                   budje_pishnahadi_daramad_show.sahm_jari_m, CASE WHEN budje_pishnahadi_daramad_show.mab_boje_motamem IS NOT NULL "
            st = st & "                   THEN budje_pishnahadi_daramad_show.mab_boje_motamem ELSE 0 END AS  mab_boje_motamem, "
            st = st & "                  budje_pishnahadi_daramad_show.sahm_jarie_motamem,CASE WHEN budje_pishnahadi_daramad_show.mab_boje_motamem_p IS NOT NULL "
            st = st & "                 THEN budje_pishnahadi_daramad_show.mab_boje_motamem_p ELSE 0 END AS  mab_boje_motamem_p, "
            st = st & "                budje_pishnahadi_daramad_show.sahm_jarie_motamem_p"
            st = st & " FROM         budje_pishnahadi_daramad_show LEFT OUTER JOIN"
            ' The function call gets the alias sanad_jam, so the ON and SELECT clauses use one
            ' name whichever source jam holds.
            st = st & "                " & jam & "  as   sanad_jam  ON budje_pishnahadi_daramad_show.salmali = sanad_jam.salmali AND "
            st = st & "                budje_pishnahadi_daramad_show.code_g = sanad_jam.code_g AND "
            st = st & "                budje_pishnahadi_daramad_show.code_k = sanad_jam.code_k AND "
            st = st & "                budje_pishnahadi_daramad_show.code_m = sanad_jam.code_m AND "
            st = st & "                budje_pishnahadi_daramad_show.code_t = sanad_jam.code_t AND "
            st = st & "               budje_pishnahadi_daramad_show.code_t2 = sanad_jam.code_t2 AND "
            st = st & "               budje_pishnahadi_daramad_show.code_a = sanad_jam.code_a AND "
            st = st & "              budje_pishnahadi_daramad_show.code_sh = sanad_jam.code_sh AND "
            st = st & "             budje_pishnahadi_daramad_show.code_b = sanad_jam.code_b AND "
            st = st & "            budje_pishnahadi_daramad_show.code_da = sanad_jam.code_da AND "
            st = st & "         budje_pishnahadi_daramad_show.code_dy = sanad_jam.code_dy"
            ' CodeGDaramad is pasted into the text as a literal, not passed as a parameter, so its
            ' value is fixed into the stored procedure when it is altered. A later change to
            ' CodeGDaramad reaches the procedure only when this load code runs again. The unit
            ' codes, in contrast, stay parameters.
            st = st & " WHERE    budje_pishnahadi_daramad_show.salmali =@sal " & _
                    "and  (budje_pishnahadi_daramad_show.code_g = '" & CodeGDaramad & "')  " & _
                    " and  budje_pishnahadi_daramad_show.code_a = @code_a  " & _
                     " and budje_pishnahadi_daramad_show.code_sh = @code_sh  " & _
                    " and budje_pishnahadi_daramad_show.code_b = @code_b  " & _
                     "and budje_pishnahadi_daramad_show.code_da = @code_da  " & _
                     "and budje_pishnahadi_daramad_show.code_dy = @code_dy  "


            ' Sends the ALTER, which stores the procedure body; the revenue report itself is not
            ' run here.
            objDbfunctions.FunQry(st, ClsFunction.DataType.DataTable)

            ' tafrig_bodje_11 summarises revenue per moein line (code_m with name_m and code_hm)
            ' rather than per detail account. It splits each total into a current share and a
            ' development share using the percentages stored on the budget rows.
            st = " ALTER PROCEDURE [dbo].[tafrig_bodje_11]   ( @sal int,@code_a char(10) ,@code_sh char(10) ,@code_b char(10) ,@code_da char(10) ,@code_dy char(10)," & dates & ",@TagsimArgam int)"
            st = st & " AS"
            st = st & " SELECT       budje_pishnahadi_daramad_show.name_m, "
            ' Sums the net per group. A group whose lines have no postings sums to NULL, which the
            ' CASE reports as 0.
            st = st & "                      CASE WHEN sum( sanad_jam.mab_bas - sanad_jam.mab_bad) IS NOT NULL  THEN round(sum( sanad_jam.mab_bas - sanad_jam.mab_bad)/@TagsimArgam,0) ELSE 0 END AS jam_vosoli"
            ' Current share of the approved budget: each line's net is multiplied by its
            ' sahm_jari_m percentage, the products are summed, and the result is divided by 100
            ' for the percent and by @TagsimArgam for the unit. For example, net 10,000,000,
            ' sahm_jari_m 30 and @TagsimArgam 1000 give 10,000,000 × 30 / 100,000 = 3000.
            st = st & " ,ROUND((SUM(( sanad_jam.mab_bas - sanad_jam.mab_bad)* sahm_jari_m)/(@TagsimArgam*100) ),0)  AS sahm_jar_m"
            ' Takes the remaining 100 - sahm_jari_m percent. With the same numbers this gives
            ' 10,000,000 × 70 / 100,000 = 7000, so the two shares add back to the 10,000 of
            ' jam_vosoli apart from rounding. These ROUND columns have no CASE, so they stay NULL
            ' for a group with no postings.
            st = st & " , ROUND((SUM(( sanad_jam.mab_bas - sanad_jam.mab_bad)*(100 - sahm_jari_m)) / (@TagsimArgam*100)), 0) AS sahm_omrani_m"
            st = st & " , budje_pishnahadi_daramad_show.code_hm,"
            ' The supplement pair repeats the same split with sahm_jarie_motamem in place of
            ' sahm_jari_m.
            st = st & "  ROUND((SUM(( sanad_jam.mab_bas - sanad_jam.mab_bad)*sahm_jarie_motamem) / (@TagsimArgam*100)), 0) AS sahm_jar_motamem"
            st = st & " , ROUND((SUM(( sanad_jam.mab_bas - sanad_jam.mab_bad)*(100 - sahm_jarie_motamem)) / (@TagsimArgam*100)), 0) AS sahm_omrani_motamem"
            st = st & " FROM         budje_pishnahadi_daramad_show LEFT OUTER JOIN"
            st = st & "                      " & jam & "as   sanad_jam  ON budje_pishnahadi_daramad_show.salmali = sanad_jam.salmali AND "
            st = st & "                    budje_pishnahadi_daramad_show.code_g = sanad_jam.code_g AND "
            st = st & "                    budje_pishnahadi_daramad_show.code_k = sanad_jam.code_k AND "
            st = st & "                    budje_pishnahadi_daramad_show.code_m = sanad_jam.code_m AND "
            st = st & "                   budje_pishnahadi_daramad_show.code_t = sanad_jam.code_t AND "
            st = st & "                     budje_pishnahadi_daramad_show.code_t2 = sanad_jam.code_t2 AND "
            st = st & "                     budje_pishnahadi_daramad_show.code_a = sanad_jam.code_a AND "
            st = st & "                     budje_pishnahadi_daramad_show.code_sh = sanad_jam.code_sh AND "
            st = st & "                      budje_pishnahadi_daramad_show.code_b = sanad_jam.code_b AND "
            st = st & "                      budje_pishnahadi_daramad_show.code_da = sanad_jam.code_da AND "
            st = st & "                      budje_pishnahadi_daramad_show.code_dy = sanad_jam.code_dy"
            ' Every group keeps code_g, the unit codes and salmali, which is what allows the
            ' filters below to sit in HAVING. Because they are grouping columns, filtering there
            ' keeps the same rows a WHERE would, only applied after the sums are formed.
            st = st & " GROUP BY  budje_pishnahadi_daramad_show.code_g, budje_pishnahadi_daramad_show.code_k, budje_pishnahadi_daramad_show.code_m, budje_pishnahadi_daramad_show.name_m, budje_pishnahadi_daramad_show.code_a, budje_pishnahadi_daramad_show.code_sh, budje_pishnahadi_daramad_show.code_b, budje_pishnahadi_daramad_show.code_da, budje_pishnahadi_daramad_show.code_dy, budje_pishnahadi_daramad_show.salmali, budje_pishnahadi_daramad_show.code_hm "
            ' As in tafrig_bodje_9, CodeGDaramad is fixed into the text at the moment the
            ' procedure is altered.
            st = st & "  HAVING   budje_pishnahadi_daramad_show.salmali =@sal and  ( budje_pishnahadi_daramad_show.code_g = '" & CodeGDaramad & "')  " & _
                    " and  budje_pishnahadi_daramad_show.code_a = @code_a  " & _
                    " and budje_pishnahadi_daramad_show.code_sh = @code_sh  " & _
                    " and budje_pishnahadi_daramad_show.code_b = @code_b  " & _
                    "and budje_pishnahadi_daramad_show.code_da = @code_da  " & _
                    "and budje_pishnahadi_daramad_show.code_dy = @code_dy  "
            ' Stored right after tafrig_bodje_9. For NoeMali 1 from 1399, both read sanad_jamA,
            ' which the create further up sets up first.
            objDbfunctions.FunQry(st, ClsFunction.DataType.DataTable)
        End If
        ' From 1399 under NoeMali 1, the spending comparison is rebuilt in two layers. The table
        ' function tafrig_bodje_10A lists budget rows and posting rows side by side, and the
        ' procedure tafrig_bodje_10 sums them. The function has to exist before the procedure that
        ' selects from it is altered, which fixes the order of the three statements.
        If NoeMali = 1 And salmali >= 1399 Then
            ' This statement creates tafrig_bodje_10A with a single @date parameter where it does
            ' not yet exist. The ALTER that follows replaces the whole definition with the
            ' two-date version, so this body is not the one left in force. In both versions a
            ' posting counts as current when code_k is below '2' and as development when it is
            ' above '1', compared as strings.
            objDbfunctions.FunQry("create  function [dbo].[tafrig_bodje_10A]  " & _
                                " ( @sal int,@code_a char(10) ,@code_sh char(10) ,@code_b char(10) ,@code_da char(10) ,@code_dy char(10),@date char(10),@TagsimArgam int)  " & _
                                " RETURNS table as return ( SELECT        " & _
                                " b.code_g as code_g,  b.code_k as code_k, b.code_m as code_m, b.code_t as code_t,  b.code_t2 as code_t2," & _
                                " (select code_h  from kol_hasab  where b.code_g=code_g and b.code_k=code_k   and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da)  as code_hk, " & _
                                " (select name_k  from kol_hasab  where b.code_g=code_g and b.code_k=code_k   and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da)  as name_k, " & _
                                " (select code_h  from moein_hasab  where b.code_g=code_g and b.code_k=code_k and b.code_m=code_m   and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da) as code_hm," & _
                                " (select name_m  from moein_hasab  where b.code_g=code_g and b.code_k=code_k and b.code_m=code_m   and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da) as name_m, " & _
                                "   (select code_h  from tafsili_hasab  where b.code_g=code_g and b.code_k=code_k and b.code_m=code_m and b.code_t=code_t    and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da)   as code_ht, " & _
                                "  (select name_t  from tafsili_hasab  where b.code_g=code_g and b.code_k=code_k and b.code_m=code_m and b.code_t=code_t    and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da)  as name_t,  " & _
                                " (select code_h  from tafsili_hasab2  where b.code_g=code_g and b.code_k=code_k and b.code_m=code_m and b.code_t=code_t  and b.code_t2=code_t2    and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da)  as code_h_t2, " & _
                                " (select name_t2  from tafsili_hasab2  where b.code_g=code_g and b.code_k=code_k and b.code_m=code_m and b.code_t=code_t  and b.code_t2=code_t2    and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da)     name_t2, " & _
                                " 0 AS sahme_etabarat_jari, " & _
                                " 0 AS sahme_etabarat_omrani, " & _
                                " CASE WHEN (b.mab_pishnadi) IS NOT NULL THEN b.mab_pishnadi ELSE 0 END AS mab_boje_p, " & _
                                "CASE WHEN (b.mab_mosavab) IS NOT NULL THEN b.mab_mosavab ELSE 0 END AS mab_boje_m, " & _
                                " CASE WHEN (b.mab_motamem_p) IS NOT NULL THEN b.mab_motamem_p ELSE 0 END AS mab_boje_motamem_p," & _
                                "CASE WHEN (b.mab_motamem) IS NOT NULL  " & _
                                " THEN b.mab_motamem ELSE 0 END AS mab_boje_motamem, b.code_gv as code_gv , " & _
                                " b.code_zv as code_zv,  b.code_m1 as code_m1,  b.code_m2 as code_m2, b.code_m3 as code_m3," & _
                                " (select code_boje  from zirgroh_vabaste  where b.code_gv=code_groh  and b.code_zv=code_m  and b.code_m1=code_m1  and b.code_m2=code_m2   and b.code_m3=code_m3    and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da) as code_hv ,(select name_m  from zirgroh_vabaste  where b.code_gv=code_groh and b.code_zv=code_m  and b.code_m1=code_m1  and b.code_m2=code_m2   and b.code_m3=code_m3    and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da)  as name_hv " & _
                                " FROM            budje_pishnahadi_hazinejariE as b  " & _
                                " WHERE   (b.code_gv =8  and   b.salmali=@sal and  (b.code_g = '8')   and  " & _
                                "b.code_a = @code_a  and b.code_sh = @code_sh and b.code_b = @code_b  and b.code_da = @code_da  and b.code_dy = @code_dy ) union all " & _
                                " SELECT        s.code_g as code_g, s.code_k as code_k, s.code_m as code_m, s.code_t as code_t, s.code_t2 as code_t2,  " & _
                                " (select code_h  from kol_hasab  where s.code_g=code_g and s.code_k=code_k    and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da)  as code_hk,  " & _
                                "(select name_k  from kol_hasab  where s.code_g=code_g and s.code_k=code_k    and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da)  as name_k, " & _
                                " (select code_h  from moein_hasab  where s.code_g=code_g and s.code_k=code_k  and s.code_m=code_m   and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da) as code_hm,  " & _
                                " (select name_m  from moein_hasab  where s.code_g=code_g and s.code_k=code_k  and s.code_m=code_m   and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da) as name_m, " & _
                                "    (select code_h  from tafsili_hasab  where s.code_g=code_g and s.code_k=code_k  and s.code_m=code_m  and s.code_t=code_t   and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da)  as code_ht,  " & _
                                "  (select name_t  from tafsili_hasab  where s.code_g=code_g and s.code_k=code_k  and s.code_m=code_m  and s.code_t=code_t   and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da)  as name_t, " & _
                                "  (select code_h  from tafsili_hasab2  where s.code_g=code_g and s.code_k=code_k  and s.code_m=code_m  and s.code_t=code_t   and s.code_t2=code_t2   and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da)  as code_h_t2, " & _
                                "   (select name_t2  from tafsili_hasab2  where s.code_g=code_g and s.code_k=code_k  and s.code_m=code_m  and s.code_t=code_t   and s.code_t2=code_t2   and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da)     name_t2,  " & _
                                "CASE WHEN (s.mab_bad - s.mab_bas) IS NOT NULL AND s.code_k < '2' THEN round((s.mab_bad - s.mab_bas) / @TagsimArgam, 0) ELSE 0 END AS sahme_etabarat_jari, " & _
                                " CASE WHEN s.code_k > '1' THEN round((s.mab_bad - s.mab_bas) / @TagsimArgam, 0) " & _
                                " ELSE 0 END AS sahme_etabarat_omrani, 0 AS mab_boje_p,0 AS mab_boje_m, " & _
                                " 0AS mab_boje_motamem_p,0 AS mab_boje_motamem," & _
                                " s.code_goroh as code_gv ,s.code_zirgoroh  as code_zv, s.code_m1 as code_m1, s.code_m2 as code_m2, s.code_m3 as code_m3, " & _
                                " (select code_boje  from zirgroh_vabaste  where s.code_goroh=code_groh and s.code_zirgoroh=code_m  and s.code_m1=code_m1  and s.code_m2=code_m2   and s.code_m3=code_m3    and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da) as code_hv , " & _
                                " (select name_m  from zirgroh_vabaste  where s.code_goroh=code_groh and s.code_zirgoroh=code_m  and s.code_m1=code_m1  and s.code_m2=code_m2   and s.code_m3=code_m3    and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da) as name_hv" & _
                                " FROM           sanad2show  as s                                        " & _
                                " WHERE     (s.code_goroh=8  and   s.salmali=@sal and  (s.code_g = '8')   and  " & _
                                "s.code_a = @code_a  and s.code_sh = @code_sh and s.code_b = @code_b  and s.code_da = @code_da  and s.code_dy = @code_dy))", ClsFunction.DataType.DataTable)

            ' The definition left in force. Its first half takes budje_pishnahadi_hazinejariE rows
            ' with code_gv 8 and code_g '8' and sets both spending columns to 0. Its second half
            ' takes sanad2show rows with code_goroh 8 and code_g '8' and sets the four budget
            ' amounts to 0. UNION ALL keeps every row, duplicates included. Codes and names come
            ' from kol_hasab, moein_hasab, tafsili_hasab, tafsili_hasab2 and zirgroh_vabaste
            ' through scalar subqueries, and SQL Server rejects any of these at run time if it
            ' finds more than one row.
            objDbfunctions.FunQry("ALTER  function [dbo].[tafrig_bodje_10A]  " & _
                                " ( @sal int,@code_a char(10) ,@code_sh char(10) ,@code_b char(10) ,@code_da char(10) ,@code_dy char(10),@dateAs char(10),@dateTa char(10),@TagsimArgam int)  " & _
                                " RETURNS table as return ( SELECT        " & _
                                " b.code_g as code_g,  b.code_k as code_k, b.code_m as code_m, b.code_t as code_t,  b.code_t2 as code_t2," & _
                                " (select code_h  from kol_hasab  where b.code_g=code_g and b.code_k=code_k   and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da)  as code_hk, " & _
                                " (select name_k  from kol_hasab  where b.code_g=code_g and b.code_k=code_k   and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da)  as name_k, " & _
                                " (select code_h  from moein_hasab  where b.code_g=code_g and b.code_k=code_k and b.code_m=code_m   and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da) as code_hm," & _
                                " (select name_m  from moein_hasab  where b.code_g=code_g and b.code_k=code_k and b.code_m=code_m   and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da) as name_m, " & _
                                "   (select code_h  from tafsili_hasab  where b.code_g=code_g and b.code_k=code_k and b.code_m=code_m and b.code_t=code_t    and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da)   as code_ht, " & _
                                "  (select name_t  from tafsili_hasab  where b.code_g=code_g and b.code_k=code_k and b.code_m=code_m and b.code_t=code_t    and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da)  as name_t,  " & _
                                " (select code_h  from tafsili_hasab2  where b.code_g=code_g and b.code_k=code_k and b.code_m=code_m and b.code_t=code_t  and b.code_t2=code_t2    and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da)  as code_h_t2, " & _
                                " (select name_t2  from tafsili_hasab2  where b.code_g=code_g and b.code_k=code_k and b.code_m=code_m and b.code_t=code_t  and b.code_t2=code_t2    and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da)     name_t2, " & _
                                " 0 AS sahme_etabarat_jari, " & _
                                " 0 AS sahme_etabarat_omrani, " & _
                                " CASE WHEN (b.mab_pishnadi) IS NOT NULL THEN b.mab_pishnadi ELSE 0 END AS mab_boje_p, " & _
                                "CASE WHEN (b.mab_mosavab) IS NOT NULL THEN b.mab_mosavab ELSE 0 END AS mab_boje_m, " & _
                                " CASE WHEN (b.mab_motamem_p) IS NOT NULL THEN b.mab_motamem_p ELSE 0 END AS mab_boje_motamem_p," & _
                                "CASE WHEN (b.mab_motamem) IS NOT NULL  " & _
                                " THEN b.mab_motamem ELSE 0 END AS mab_boje_motamem, b.code_gv as code_gv , " & _
                                " b.code_zv as code_zv,  b.code_m1 as code_m1,  b.code_m2 as code_m2, b.code_m3 as code_m3," & _
                                " (select code_boje  from zirgroh_vabaste  where b.code_gv=code_groh  and b.code_zv=code_m  and b.code_m1=code_m1  and b.code_m2=code_m2   and b.code_m3=code_m3    and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da) as code_hv ,(select name_m  from zirgroh_vabaste  where b.code_gv=code_groh and b.code_zv=code_m  and b.code_m1=code_m1  and b.code_m2=code_m2   and b.code_m3=code_m3    and b.salmali=salmali    and b.code_dy=code_dy     and b.code_da=code_da)  as name_hv " & _
                                " FROM            budje_pishnahadi_hazinejariE as b  " & _
                                " WHERE   (b.code_gv =8  and   b.salmali=@sal and  (b.code_g = '8')   and  " & _
                                "b.code_a = @code_a  and b.code_sh = @code_sh and b.code_b = @code_b  and b.code_da = @code_da  and b.code_dy = @code_dy ) union all " & _
                                " SELECT        s.code_g as code_g, s.code_k as code_k, s.code_m as code_m, s.code_t as code_t, s.code_t2 as code_t2,  " & _
                                " (select code_h  from kol_hasab  where s.code_g=code_g and s.code_k=code_k    and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da)  as code_hk,  " & _
                                "(select name_k  from kol_hasab  where s.code_g=code_g and s.code_k=code_k    and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da)  as name_k, " & _
                                " (select code_h  from moein_hasab  where s.code_g=code_g and s.code_k=code_k  and s.code_m=code_m   and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da) as code_hm,  " & _
                                " (select name_m  from moein_hasab  where s.code_g=code_g and s.code_k=code_k  and s.code_m=code_m   and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da) as name_m, " & _
                                "    (select code_h  from tafsili_hasab  where s.code_g=code_g and s.code_k=code_k  and s.code_m=code_m  and s.code_t=code_t   and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da)  as code_ht,  " & _
                                "  (select name_t  from tafsili_hasab  where s.code_g=code_g and s.code_k=code_k  and s.code_m=code_m  and s.code_t=code_t   and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da)  as name_t, " & _
                                "  (select code_h  from tafsili_hasab2  where s.code_g=code_g and s.code_k=code_k  and s.code_m=code_m  and s.code_t=code_t   and s.code_t2=code_t2   and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da)  as code_h_t2, " & _
                                "   (select name_t2  from tafsili_hasab2  where s.code_g=code_g and s.code_k=code_k  and s.code_m=code_m  and s.code_t=code_t   and s.code_t2=code_t2   and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da)     name_t2,  " & _
                                "CASE WHEN (s.mab_bad - s.mab_bas) IS NOT NULL AND s.code_k < '2' THEN round((s.mab_bad - s.mab_bas) / 1, 0) ELSE 0 END AS sahme_etabarat_jari, " & _
                                " CASE WHEN s.code_k > '1' THEN round((s.mab_bad - s.mab_bas) / 1, 0) " & _
                                " ELSE 0 END AS sahme_etabarat_omrani, 0 AS mab_boje_p,0 AS mab_boje_m, " & _
                                " 0AS mab_boje_motamem_p,0 AS mab_boje_motamem," & _
                                " s.code_goroh as code_gv ,s.code_zirgoroh  as code_zv, s.code_m1 as code_m1, s.code_m2 as code_m2, s.code_m3 as code_m3, " & _
                                " (select code_boje  from zirgroh_vabaste  where s.code_goroh=code_groh and s.code_zirgoroh=code_m  and s.code_m1=code_m1  and s.code_m2=code_m2   and s.code_m3=code_m3    and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da) as code_hv , " & _
                                " (select name_m  from zirgroh_vabaste  where s.code_goroh=code_groh and s.code_zirgoroh=code_m  and s.code_m1=code_m1  and s.code_m2=code_m2   and s.code_m3=code_m3    and s.salmali=salmali    and s.code_dy=code_dy     and s.code_da=code_da) as name_hv" & _
                                " FROM           sanad2show  as s                                        " & _
                                " WHERE       s.code_s  in  (select code_s from sanad1 where s.code_dy=code_dy and s.salmali=salmali and s.code_s=code_s   and   date_s>=@dateAs and   date_s<=@dateTa)   " & _
                                " and      s.code_s not in  (select code_s from sanad1 where s.code_dy=code_dy and s.salmali=salmali and s.code_s=code_s and noe='1'   )and  " & _
                                " (s.code_goroh=8  and   s.salmali=@sal and  (s.code_g = '8')   and  " & _
                                "s.code_a = @code_a  and s.code_sh = @code_sh and s.code_b = @code_b  and s.code_da = @code_da  and s.code_dy = @code_dy))", ClsFunction.DataType.DataTable)



            ' Groups the function's rows by every descriptive column, so a budget row and the
            ' posting rows with the same keys merge into one line. Only the spending sums are
            ' divided by @TagsimArgam, once, here, which is why the function divides by 1. For
            ' example, a budget row with mab_boje_m 50,000 and postings of 1,200,000 and 300,000
            ' with @TagsimArgam 1000 give mab_boje_m 50,000 and sahme_etabarat_jari 1500. The
            ' function keeps only postings whose document in sanad1 is dated @dateAs to @dateTa
            ' and has no noe '1'.
            objDbfunctions.FunQry("  ALTER PROCEDURE [dbo].[tafrig_bodje_10]   ( @sal int,@code_a char(10) ,@code_sh char(10) ,@code_b char(10) ,@code_da char(10) ,@code_dy char(10),@dateAs char(10),@dateTa char(10),@TagsimArgam int)" & _
                                " AS " & _
                                " SELECT        " & _
                                " code_g ,code_k,code_m, code_t,   code_t2,  code_hk,   name_k,   code_hm,  name_m,    code_ht,    name_t,   code_h_t2,     name_t2," & _
                                "round( sum( sahme_etabarat_jari )/@TagsimArgam,0) AS sahme_etabarat_jari," & _
                                "round( sum( sahme_etabarat_omrani )/@TagsimArgam,0) AS sahme_etabarat_omrani, " & _
                                "sum(mab_boje_p) AS mab_boje_p, sum(mab_boje_m)  mab_boje_m," & _
                                " sum(mab_boje_motamem_p) AS mab_boje_motamem_p, sum(mab_boje_motamem) AS mab_boje_motamem, code_gv ," & _
                                " code_zv,  code_m1,  code_m2,  code_m3, code_hv ,  name_hv" & _
                                " FROM          tafrig_bodje_10A(@sal ,@code_a  ,@code_sh ,@code_b  ,@code_da ,@code_dy ,@dateAs,@dateTa ,@TagsimArgam )  " & _
                                " group by " & _
                                " code_g, code_k,code_m, code_t,   code_t2,  code_hk,   name_k,   code_hm,  name_m,    code_ht,    name_t,   code_h_t2,     name_t2," & _
                                " code_gv , code_zv,  code_m1,  code_m2,  code_m3, code_hv ,  name_hv  " _
                                , ClsFunction.DataType.DataTable)

        End If
        ' NoeMali 3 gets the single-@date shape of tafrig_bodje_10 used before 1399, but for group
        ' '7', with the same code_k rule: below '3' is current and equal to '3' is development. It
        ' runs after the shared block above, which has already set tafrig_bodje_9 and
        ' tafrig_bodje_11 for NoeMali 3.
        If NoeMali = 3 Then
            objDbfunctions.FunQry("ALTER PROCEDURE [dbo].[tafrig_bodje_10]   ( @sal int,@code_a char(10) ,@code_sh char(10) ,@code_b char(10) ,@code_da char(10) ,@code_dy char(10),@date char(10),@TagsimArgam int)" & _
                           " AS" & _
                           " SELECT     boje_jam.code_g, boje_jam.code_k, boje_jam.code_m, " & _
                           "    boje_jam.code_t, boje_jam.code_t2, boje_jam.code_hk, " & _
                           "    boje_jam.name_k, boje_jam.code_hm, boje_jam.name_m,  " & _
                           " boje_jam.code_ht, boje_jam.name_t, boje_jam.code_h_t2, " & _
                           "    boje_jam.name_t2, CASE WHEN (dbo.sanad_jam.mab_bad - sanad_jam.mab_bas) IS NOT NULL  and  sanad_jam.code_k<'3' THEN round((dbo.sanad_jam.mab_bad - sanad_jam.mab_bas)/@TagsimArgam,0) ELSE 0 END AS sahme_etabarat_jari, " & _
                           " CASE WHEN sanad_jam.code_k='3'  " & _
                           "  THEN round((dbo.sanad_jam.mab_bad - sanad_jam.mab_bas)/@TagsimArgam,0) ELSE 0 END AS sahme_etabarat_omrani, " & _
                           " CASE WHEN (dbo.boje_jam.mab_boje_p) IS NOT NULL  " & _
                           "  THEN boje_jam.mab_boje_p ELSE 0 END as mab_boje_p, " & _
                           " CASE WHEN (dbo.boje_jam.mab_boje_m) IS NOT NULL  " & _
                           "  THEN boje_jam.mab_boje_m ELSE 0 END as mab_boje_m, " & _
                           " CASE WHEN (dbo.boje_jam.mab_boje_motamem_p) IS NOT NULL  " & _
                           "  THEN boje_jam.mab_boje_motamem_p ELSE 0 END as mab_boje_motamem_p, " & _
                           " CASE WHEN (dbo.boje_jam.mab_boje_motamem) IS NOT NULL " & _
                           " THEN boje_jam.mab_boje_motamem ELSE 0 END as mab_boje_motamem,0 as code_gv,0 as code_zv ,0 as code_m1 ,0 as code_m2 ,0 as code_m3,'' as code_hv,'' as name_hv " & _
                           " FROM         boje_jam LEFT OUTER JOIN    sanad_jam ( @date ) ON boje_jam.salmali = sanad_jam.salmali   " & _
                           " and  boje_jam.code_g = sanad_jam.code_g AND  " & _
                           " boje_jam.code_k = sanad_jam.code_k AND   " & _
                           " boje_jam.code_m = sanad_jam.code_m AND     " & _
                           " boje_jam.code_t = sanad_jam.code_t AND  " & _
                           " boje_jam.code_t2 = sanad_jam.code_t2 AND     " & _
                           " boje_jam.code_a = sanad_jam.code_a AND    " & _
                           " boje_jam.code_sh = sanad_jam.code_sh AND     " & _
                           " boje_jam.code_b = sanad_jam.code_b AND   " & _
                           " boje_jam.code_da = sanad_jam.code_da AND    " & _
                           " boje_jam.code_dy = sanad_jam.code_dy" & _
                       " WHERE     boje_jam.salmali=@sal and  (dbo.boje_jam.code_g = '7')  " & _
                       " and  boje_jam.code_a = @code_a  " & _
                       "  and boje_jam.code_sh = @code_sh   " & _
                       "and boje_jam.code_b = @code_b  " & _
                       " and boje_jam.code_da = @code_da  and boje_jam.code_dy = @code_dy", ClsFunction.DataType.DataTable)
        End If

        If code <> 110 Then

        End If
        ' NoeMali 5 replaces the report list c21 with three entries and the list c11 with five
        ' entries. It hides c31 with its label and swaps ToolStripButton5 for ToolStripButton3.
        ' Every other NoeMali only hides ToolStripButton3.
        If NoeMali = 5 Then
            c21.Items.Clear()
            c21.Items.Add("1- خلاصه کل بودجه و تعادل درآمد و هزینه ها")
            c21.Items.Add("2- صورت مقایسه وصولی قطعی با پیش بینی درآمدها")
            c21.Items.Add("3- صورت مقایسه هزینه های پرداختی با برآورد اعتبارات")
            LabelX8.Visible = False
            c31.Visible = False
            c11.Items.Clear()
            c11.Items.Add("بودجه پیشنهادی")
            c11.Items.Add("بودجه مصوب")
            c11.Items.Add("اصلاح و متمم پیشنهادی بودجه")
            c11.Items.Add("اصلاح و متمم مصوب بودجه")
            c11.Items.Add("فرم خالی")
            ToolStripButton5.Visible = False
            ToolStripButton3.Visible = True
        Else
            ToolStripButton3.Visible = False
        End If

        ' Items are replaced by index, not added, so c31 must already hold at least four items
        ' when the form loads; fewer would raise an out-of-range error. Entries 0 and 3 are the
        ' same for every NoeMali, while entries 1 and 2 depend on whether NoeMali is 3.
        c31.Items(0) = "وظیفه خدمات اداری"
        c31.Items(3) = "جمع هزینه های جاری"
        If NoeMali = 3 Then
            c31.Items(1) = "وظیفه خدمات روستایی"
            c31.Items(2) = "وظیفه عمران روستایی"
        Else
            c31.Items(1) = "وظیفه خدمات شهری"
            c31.Items(2) = "وظیفه عمران شهری"
        End If
        ' NoeMali 1 from 1399 replaces c21 with twelve reports and shows t1, t2 and LabelX1. The
        ' first three reports are numbered 9, 10 and 11, like the procedures tafrig_bodje_9,
        ' tafrig_bodje_10 and tafrig_bodje_11 prepared above.
        If NoeMali = 1 And salmali >= 1399 Then
            c21.Items.Clear()
            c21.Items.Add("9- صورت مقایسه وصولی قطعی با پیش بینی درآمدها")
            c21.Items.Add("10- صورت مقایسه هزینه های پرداختی ، برآورد اعتبارات")
            c21.Items.Add("11- خلاصه تعادل درآمد و هزینه")
            c21.Items.Add("تملک دارایی های مالی به تفکیک ماموریت برنامه طرح پروژه")
            c21.Items.Add("تملک دارایی های سرمایه ای به تفکیک ماموریت برنامه طرح پروژه")
            c21.Items.Add("مصارف به تفکیک فصول اقتصادی-تملک دارایی های سرمایه ای")
            c21.Items.Add("مصارف به تفکیک فصول اقتصادی-تملک دارایی های مالی")
            c21.Items.Add("تعهدات قطعی سنواتی")
            c21.Items.Add("اطلاعات پروژه")
            c21.Items.Add("مصارف به تفکیک فصول اقتصادی-هزینه جاری ماموریت و برنامه")
            c21.Items.Add("مصارف به تفکیک فصول اقتصادی-هزینه جاری ماموریت  برنامه  خدمت")
            c21.Items.Add("مصارف به تفکیک فصول اقتصادی-هزینه جاری ماموريت ، برنامه ، طرح و پروژه")

            t1.Visible = True
            t2.Visible = True
            LabelX1.Visible = True
        Else
            ' Earlier NoeMali 1 years get only the three numbered entries. Other NoeMali values
            ' keep c21 as it stands, which for NoeMali 5 is the three-entry list set above.
            If NoeMali = 1 Then
                c21.Items.Clear()
                c21.Items.Add("9- صورت مقایسه وصولی قطعی با پیش بینی درآمدها")
                c21.Items.Add("10- صورت مقایسه هزینه های پرداختی ، برآورد اعتبارات")
                c21.Items.Add("11- خلاصه تعادل درآمد و هزینه")
            End If
            ' t1, t2 and LabelX1 are hidden in every case outside NoeMali 1 from 1399.
            t1.Visible = False
            t2.Visible = False
            LabelX1.Visible = False
        End If

        ' Runs after the default c31 labels, so its four labels replace them in the same index
        ' slots for NoeMali 1 from 1399 and NoeMali 3 from 1402. And binds before Or here as well,
        ' so each year limit applies only to its own NoeMali.
        If NoeMali = 1 And salmali >= 1399 Or NoeMali = 3 And salmali >= 1402 Then
            c31.Items(0) = "هرینه"
            c31.Items(1) = "تملک دارایی های سرمایه ای"
            c31.Items(2) = "تملک دارایی های مالی"
            c31.Items(3) = "جمع مصارف"
        End If
        ' NoeMali 5 finally hides c11 and LabelX3; the five items loaded into c11 earlier stay in
        ' the control while it is hidden.
        If NoeMali = 5 Then
            c11.Visible = False
            LabelX3.Visible = False
        End If
    End Sub
End Class
