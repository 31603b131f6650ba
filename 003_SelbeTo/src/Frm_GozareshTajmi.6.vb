' Builds a Crystal Reports document and shows it in a modal viewer. For each account row of
' dbo.dehyariShow that belongs to IdDeh, the document shows a budget amount (bodje) next to a
' posted amount taken from sanad (mab). PrintAmar is the single entry point. It reads form-level
' state (code_ga, code_ka, code_ma, code_ta, code_t2a, IdDeh) and shared settings in set_data. The
' combo boxes c3 and c4 choose how deep the account filter goes and how the budget is scaled. The
' resulting DataTable and a few report parameters are handed to the shared Form_gozaresh viewer,
' and the report is released once the viewer closes.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports Fensaro.FensaroLogic


Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form
#Region "Method"
#Region "Print"
    ''' <summary>
    ''' Runs in a fixed order: check that an account is selected, build the scaling fragment, run
    ''' exactly one of twelve SQL queries, bind the result to the report, set its parameters, then
    ''' show and release it. The twelve queries come from four filter depths (c3) times three budget
    ''' sources (code_ga and code_ka). They share one shape, so a change to the column list or the
    ''' joins must be repeated in every branch.
    ''' </summary>
    Private Sub PrintAmar()
        ' An empty or whitespace-only account box stops the method before any query runs. It shows
        ' an error box asking the user to select the account and puts focus back on the box.
        If TextboxX_chekadAll3.Text.Trim = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll3.Focus()
            Exit Sub
        End If
        ' Starts as an empty table. If no branch below matches, it stays empty and the report
        ' still opens, just with no rows. That happens when c3 has an index outside 0 to 3 (for
        ' example -1 when nothing is selected) or when code_ga is neither 6 nor 7.
        Dim TableResult As New DataTable
        ' SQL text appended directly after the budget isnull(...,0) expression, so it scales only
        ' bodje and never mab. Any c4 index other than 1 or 2 leaves it empty, which means no
        ' scaling. Example: a budget sum of 25 becomes 25000 with index 1 and 25000000 with index
        ' 2.
        Dim coeff As String = ""
        If c4.SelectedIndex = 1 Then
            coeff = "*1000"
        End If
        If c4.SelectedIndex = 2 Then
            coeff = "*1000000"
        End If
        ' c3 sets how many account levels filter both subqueries. Index 0 matches code_g and
        ' code_k, index 1 also matches code_m, index 2 adds code_t, and index 3 adds code_t2.
        ' Within each level the three queries differ only in the budget table, the budget column
        ' and the sign of mab.
        If c3.SelectedIndex = 0 Then
            ' Budget comes from budje_pishnahadi_daramad.mab_boje_motamem_p, and mab is
            ' sum(mab_bas) minus sum(mab_bad). Example: mab_bas totals 500 and mab_bad totals 200,
            ' giving mab = 300.
            If code_ga = 6 Then
                ' Returns one row per dehyariShow row with Id = IdDeh. A row is kept only when the
                ' dehyari table in set_data.databaseName has a row with the same five codes and
                ' sabt='1'. Both scalar subqueries correlate to the outer row through alias a on
                ' code_dy, code_da, code_sh, code_b and code_a. code_da is returned under the name
                ' code_de. isnull(...,0) is needed because SUM over no rows yields NULL, so
                ' missing data shows as 0. Sanad rows with noe 1 or 2 are skipped, and "or noe is
                ' null" keeps rows whose noe is NULL, which noe<>1 alone would drop.
                TableResult = objDbfunctions.FunQry("SELECT       code_a, code_sh, code_b, code_da as code_de ," & _
                                         " code_dy,isnull((select sum(mab_boje_motamem_p) from budje_pishnahadi_daramad where salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "' " & _
                                         " and code_k='" & code_ka & "'       and  a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh " & _
                                         "and a.code_b=code_b and a.code_a=code_a),0)" & coeff & " as bodje ,isnull((select sum(mab_bas)-sum(mab_bad) from sanad where " & _
                                         " Id='" & IdDeh & "' and  (( noe<>1 and noe<>2 )or noe is null)    and  " & _
                                         " salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "'  and code_k='" & code_ka & "'       and  " & _
                                         "a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a),0) as mab" & _
                                         " FROM            dbo.dehyariShow as a where  Id='" & IdDeh & "' and code_dy in(select code_dy  from " & set_data.databaseName & ".dbo.dehyari" & _
                                         " where a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a and sabt='1' )  ",
                                         ClsFunction.DataType.DataTable)
            End If
            ' Budget comes from budje_pishnahadi_hazinejari.mab_motamem_p, and the sign of mab is
            ' reversed to sum(mab_bad) minus sum(mab_bas). With the same 500 and 200 totals, mab =
            ' -300. The code_ka <> 3 and code_ka = 3 tests exclude each other, and code_ga can't
            ' be both 6 and 7, so at most one query runs per level.
            If code_ga = 7 And code_ka <> 3 Then
                TableResult = objDbfunctions.FunQry("SELECT       code_a, code_sh, code_b, code_da as code_de ," & _
                                         " code_dy,isnull((select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "' " & _
                                         " and code_k='" & code_ka & "'       and  a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh " & _
                                         "and a.code_b=code_b and a.code_a=code_a),0)" & coeff & " as bodje ,isnull((select sum(mab_bad)-sum(mab_bas) from sanad where " & _
                                         " Id='" & IdDeh & "' and (( noe<>1 and noe<>2 )or noe is null)   and  salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "'  and code_k='" & code_ka & "'       and  " & _
                                         "a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a),0) as mab" & _
                                         " FROM            dbo.dehyariShow as a where  Id='" & IdDeh & "' and code_dy in(select code_dy  from " & set_data.databaseName & ".dbo.dehyari" & _
                                         " where a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a and sabt='1' )  ",
                                         ClsFunction.DataType.DataTable)
            End If
            ' Budget comes from budje_pishnahadi_hazineomrani_manabetamin.p_mt_etabar_pishnahadi.
            ' mab is computed as in the other code_ga 7 branch, as sum(mab_bad) minus
            ' sum(mab_bas).
            If code_ga = 7 And code_ka = 3 Then
                TableResult = objDbfunctions.FunQry("SELECT       code_a, code_sh, code_b, code_da as code_de ," & _
                                         " code_dy,isnull((select sum(p_mt_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "' " & _
                                         " and code_k='" & code_ka & "'       and  a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh " & _
                                         "and a.code_b=code_b and a.code_a=code_a),0)" & coeff & " as bodje ,isnull((select sum(mab_bad)-sum(mab_bas) from sanad where " & _
                                         " Id='" & IdDeh & "' and (( noe<>1 and noe<>2 )or noe is null)   and  salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "'  and code_k='" & code_ka & "'       and  " & _
                                         "a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a),0) as mab" & _
                                         " FROM            dbo.dehyariShow as a where  Id='" & IdDeh & "' and code_dy in(select code_dy  from " & set_data.databaseName & ".dbo.dehyari" & _
                                         " where a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a and sabt='1' )  ",
                                         ClsFunction.DataType.DataTable)
            End If
        End If
        ' Same three queries as level 0, with code_m = code_ma added to both the budget subquery
        ' and the sanad subquery. The outer row set from dehyariShow doesn't change; only the
        ' amounts narrow.
        If c3.SelectedIndex = 1 Then
            If code_ga = 6 Then
                TableResult = objDbfunctions.FunQry("SELECT       code_a, code_sh, code_b, code_da as code_de ," & _
                                         " code_dy,isnull((select sum(mab_boje_motamem_p) from budje_pishnahadi_daramad where salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "' " & _
                                         " and code_k='" & code_ka & "'  and code_m='" & code_ma & "'     and  a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh " & _
                                         "and a.code_b=code_b and a.code_a=code_a),0)" & coeff & " as bodje ,isnull((select sum(mab_bas)-sum(mab_bad) from sanad where " & _
                                         " Id='" & IdDeh & "' and (( noe<>1 and noe<>2 )or noe is null)   and  salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "'  and code_k='" & code_ka & "'  and code_m='" & code_ma & "'     and  " & _
                                         "a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a),0) as mab" & _
                                         " FROM            dbo.dehyariShow as a where  Id='" & IdDeh & "' and code_dy in(select code_dy  from " & set_data.databaseName & ".dbo.dehyari" & _
                                         " where a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a and sabt='1' )  ",
                                         ClsFunction.DataType.DataTable)
            End If
            If code_ga = 7 And code_ka <> 3 Then
                TableResult = objDbfunctions.FunQry("SELECT       code_a, code_sh, code_b, code_da as code_de ," & _
                                         " code_dy,isnull((select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "' " & _
                                         " and code_k='" & code_ka & "'  and code_m='" & code_ma & "'     and  a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh " & _
                                         "and a.code_b=code_b and a.code_a=code_a),0)" & coeff & " as bodje ,isnull((select sum(mab_bad)-sum(mab_bas) from sanad where " & _
                                         " Id='" & IdDeh & "' and (( noe<>1 and noe<>2 )or noe is null)   and salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "'  and code_k='" & code_ka & "'  and code_m='" & code_ma & "'     and  " & _
                                         "a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a),0) as mab" & _
                                         " FROM            dbo.dehyariShow as a where  Id='" & IdDeh & "' and code_dy in(select code_dy  from " & set_data.databaseName & ".dbo.dehyari" & _
                                         " where a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a and sabt='1' )  ",
                                         ClsFunction.DataType.DataTable)
            End If
            If code_ga = 7 And code_ka = 3 Then
                TableResult = objDbfunctions.FunQry("SELECT       code_a, code_sh, code_b, code_da as code_de ," & _
                                         " code_dy,isnull((select sum(p_mt_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "' " & _
                                         " and code_k='" & code_ka & "'  and code_m='" & code_ma & "'     and  a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh " & _
                                         "and a.code_b=code_b and a.code_a=code_a),0)" & coeff & " as bodje ,isnull((select sum(mab_bad)-sum(mab_bas) from sanad where " & _
                                         " Id='" & IdDeh & "' and (( noe<>1 and noe<>2 )or noe is null)   and  salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "'  and code_k='" & code_ka & "'  and code_m='" & code_ma & "'     and  " & _
                                         "a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a),0) as mab" & _
                                         " FROM            dbo.dehyariShow as a where  Id='" & IdDeh & "' and code_dy in(select code_dy  from " & set_data.databaseName & ".dbo.dehyari" & _
                                         " where a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a and sabt='1' )  ",
                                        ClsFunction.DataType.DataTable)
            End If
        End If
        ' Adds code_t = code_ta to the level 1 filters, in both subqueries. The outer rows are
        ' still the same.
        If c3.SelectedIndex = 2 Then
            If code_ga = 6 Then
                TableResult = objDbfunctions.FunQry("SELECT       code_a, code_sh, code_b, code_da as code_de ," & _
                                         " code_dy,isnull((select sum(mab_boje_motamem_p) from budje_pishnahadi_daramad where salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "' " & _
                                         " and code_k='" & code_ka & "'  and code_m='" & code_ma & "'  and code_t='" & code_ta & "'   and  a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh " & _
                                         "and a.code_b=code_b and a.code_a=code_a),0)" & coeff & " as bodje ,isnull((select sum(mab_bas)-sum(mab_bad) from sanad where " & _
                                         " Id='" & IdDeh & "' and (( noe<>1 and noe<>2 )or noe is null)   and salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "'  and code_k='" & code_ka & "'  and code_m='" & code_ma & "'  and code_t='" & code_ta & "'   and  " & _
                                         "a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a),0) as mab" & _
                                         " FROM            dbo.dehyariShow as a where  Id='" & IdDeh & "' and code_dy in(select code_dy  from " & set_data.databaseName & ".dbo.dehyari" & _
                                         " where a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a and sabt='1' )  ",
                                         ClsFunction.DataType.DataTable)
            End If
            If code_ga = 7 And code_ka <> 3 Then
                TableResult = objDbfunctions.FunQry("SELECT       code_a, code_sh, code_b, code_da as code_de ," & _
                                         " code_dy,isnull((select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "' " & _
                                         " and code_k='" & code_ka & "'  and code_m='" & code_ma & "'  and code_t='" & code_ta & "'   and  a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh " & _
                                         "and a.code_b=code_b and a.code_a=code_a),0)" & coeff & " as bodje ,isnull((select sum(mab_bad)-sum(mab_bas) from sanad where " & _
                                         " Id='" & IdDeh & "' and (( noe<>1 and noe<>2 )or noe is null)   and  salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "'  and code_k='" & code_ka & "'  and code_m='" & code_ma & "'  and code_t='" & code_ta & "'   and  " & _
                                         "a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a),0) as mab" & _
                                         " FROM            dbo.dehyariShow as a where  Id='" & IdDeh & "' and code_dy in(select code_dy  from " & set_data.databaseName & ".dbo.dehyari" & _
                                         " where a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a and sabt='1' )  ",
                                         ClsFunction.DataType.DataTable)
            End If
            If code_ga = 7 And code_ka = 3 Then
                TableResult = objDbfunctions.FunQry("SELECT       code_a, code_sh, code_b, code_da as code_de ," & _
                                         " code_dy,isnull((select sum(p_mt_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "' " & _
                                         " and code_k='" & code_ka & "'  and code_m='" & code_ma & "'  and code_t='" & code_ta & "'   and  a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh " & _
                                         "and a.code_b=code_b and a.code_a=code_a),0)" & coeff & " as bodje ,isnull((select sum(mab_bad)-sum(mab_bas) from sanad where " & _
                                         " Id='" & IdDeh & "' and (( noe<>1 and noe<>2 )or noe is null)   and  salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "'  and code_k='" & code_ka & "'  and code_m='" & code_ma & "'  and code_t='" & code_ta & "'   and  " & _
                                         "a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a),0) as mab" & _
                                         " FROM            dbo.dehyariShow as a where  Id='" & IdDeh & "' and code_dy in(select code_dy  from " & set_data.databaseName & ".dbo.dehyari" & _
                                         " where a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a and sabt='1' )  ",
                                        ClsFunction.DataType.DataTable)
            End If
        End If
        ' Adds code_t2 = code_t2a on top of the level 2 filters. This is the narrowest filter the
        ' form offers.
        If c3.SelectedIndex = 3 Then
            If code_ga = 6 Then
                ' At this level the budget subquery reads mab_boje_motamem_p directly instead of
                ' summing it. SQL Server raises an error when a scalar subquery returns more than
                ' one row, so this query depends on at most one matching budget row for each set
                ' of codes. When no row matches, isnull still gives 0.
                TableResult = objDbfunctions.FunQry("SELECT       code_a, code_sh, code_b, code_da as code_de ," & _
                                         " code_dy,isnull((select mab_boje_motamem_p from budje_pishnahadi_daramad where salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "' " & _
                                         " and code_k='" & code_ka & "'  and code_m='" & code_ma & "'  and code_t='" & code_ta & "'  and code_t2='" & code_t2a & "' and  a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh " & _
                                         "and a.code_b=code_b and a.code_a=code_a),0)" & coeff & " as bodje ,isnull((select sum(mab_bas)-sum(mab_bad) from sanad where " & _
                                         " Id='" & IdDeh & "' and (( noe<>1 and noe<>2 )or noe is null)   and salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "'  and code_k='" & code_ka & "'  and code_m='" & code_ma & "'  and code_t='" & code_ta & "'  and code_t2='" & code_t2a & "' and  " & _
                                         "a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a),0) as mab" & _
                                         " FROM            dbo.dehyariShow as a where  Id='" & IdDeh & "' and code_dy in(select code_dy  from " & set_data.databaseName & ".dbo.dehyari" & _
                                         " where a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a and sabt='1' )  ",
                                         ClsFunction.DataType.DataTable)
            End If
            If code_ga = 7 And code_ka <> 3 Then
                ' The hazinejari budget is also read directly here, not summed, so the same
                ' one-row expectation applies. The code_ka = 3 query that follows still uses sum.
                TableResult = objDbfunctions.FunQry("SELECT       code_a, code_sh, code_b, code_da as code_de ," & _
                                         " code_dy,isnull((select mab_motamem_p from budje_pishnahadi_hazinejari where salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "' " & _
                                         " and code_k='" & code_ka & "'  and code_m='" & code_ma & "'  and code_t='" & code_ta & "'  and code_t2='" & code_t2a & "' and  a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh " & _
                                         "and a.code_b=code_b and a.code_a=code_a),0)" & coeff & " as bodje ,isnull((select sum(mab_bad)-sum(mab_bas) from sanad where " & _
                                         " Id='" & IdDeh & "' and (( noe<>1 and noe<>2 )or noe is null)   and salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "'  and code_k='" & code_ka & "'  and code_m='" & code_ma & "'  and code_t='" & code_ta & "'  and code_t2='" & code_t2a & "' and  " & _
                                         "a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a),0) as mab" & _
                                         " FROM            dbo.dehyariShow as a where  Id='" & IdDeh & "' and code_dy in(select code_dy  from " & set_data.databaseName & ".dbo.dehyari" & _
                                         " where a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a and sabt='1' )  ",
                                         ClsFunction.DataType.DataTable)
            End If
            If code_ga = 7 And code_ka = 3 Then
                TableResult = objDbfunctions.FunQry("SELECT       code_a, code_sh, code_b, code_da as code_de ," & _
                                         " code_dy,isnull((select sum(p_mt_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "' " & _
                                         " and code_k='" & code_ka & "'  and code_m='" & code_ma & "'  and code_t='" & code_ta & "'  and code_t2='" & code_t2a & "' and  a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh " & _
                                         "and a.code_b=code_b and a.code_a=code_a),0)" & coeff & " as bodje ,isnull((select sum(mab_bad)-sum(mab_bas) from sanad where " & _
                                         " Id='" & IdDeh & "' and (( noe<>1 and noe<>2 )or noe is null)   and salmali='" & set_data.id_salmali & "' and code_g='" & code_ga & "'  and code_k='" & code_ka & "'  and code_m='" & code_ma & "'  and code_t='" & code_ta & "'  and code_t2='" & code_t2a & "' and  " & _
                                         "a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a),0) as mab" & _
                                         " FROM            dbo.dehyariShow as a where  Id='" & IdDeh & "' and code_dy in(select code_dy  from " & set_data.databaseName & ".dbo.dehyari" & _
                                         " where a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a and sabt='1' )  ",
                                        ClsFunction.DataType.DataTable)
            End If
        End If
        ' The report receives TableResult with the columns code_a, code_sh, code_b, code_de,
        ' code_dy, bodje and mab. These names must match the fields the report expects, which is
        ' why code_da is aliased in every query.
        Dim rep As New amare_daramad_va_hazineye_mahanehDeh
        ' chap_samat is raised only around the rep_set.seting call and cleared right after it, so
        ' it is true only while that call runs. Keep the three lines together if the call moves.
        chap_samat = True
        rep.SetDataSource(TableResult)
        rep_set.seting(rep)
        chap_samat = False
        ' The hesab parameter joins the two trimmed text boxes with " - ". For example, "A" and
        ' "B" become "A - B". Both & and + concatenate strings here.
        rep.SetParameterValue("hesab", Trim(TextboxX_chekadAll3.Text.Trim) & " - " + Trim(TextboxX_chekadAll4.Text.Trim))
        rep.SetParameterValue("date", Trim(set_data.date_roze))

        ' code_g gets the group number that chose the budget source, and Sal gets the same
        ' set_data.id_salmali that filters every subquery. The report's header therefore matches
        ' the data it shows.
        rep.SetParameterValue("code_g", code_ga)
        rep.SetParameterValue("Sal", set_data.id_salmali)
        ' Form_gozaresh is a shared viewer, and ShowDialog blocks until the user closes it.
        ' Afterwards the report source is cleared before Close and Dispose, so the viewer no
        ' longer points at a disposed report the next time it opens.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rep.Close()
        rep.Dispose()
    End Sub
#End Region
#End Region

End Class
