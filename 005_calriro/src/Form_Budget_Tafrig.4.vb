' Fills the numbered parameters of an a_bodjeh_11_11P Crystal report, then shows or prints it.
' form11sh99 sums mab_bas and mab_bad differences from the sanad tables for the unit keys held in
' set_data, optionally limited by the dates typed in t11 and TextboxX_fensaro1. It also sums
' columns of the budje_pishnahadi and budje_masaref tables, and c11.SelectedIndex chooses which
' columns. Sanad sums are divided by TagsimArgamTafrig and rounded in code, while budje_pishnahadi
' sums are multiplied by ZarbArgamTafrig inside the SQL, and noe_print picks the output path.
' Option Compare Text makes VB string comparisons in this file case-insensitive, so noe_print =
' "n" also matches "N".
Option Compare Text
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX

Partial Public Class Form_Budget_Tafrig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and works only from shared state: the set_data keys (id_salmali, code_a,
    ''' code_sh, code_b, code_da, code_dy), the two date boxes, c11.SelectedIndex and several
    ''' form-level flags. Each query goes through objDbfunctions.FunQry as a DataTable, and each
    ''' result is written into aShya with SetParameterValue before output. No result is kept between
    ''' calls, so every call rebuilds every figure from the database.
    ''' </summary>
    Private Sub form11sh99()

        ' A failure to open is caught and ignored, so execution always goes on to the queries. The
        ' State test only keeps Open from being called on a connection that is not Closed.
        Try
            If Fensaro.set_data.con.State = ConnectionState.Closed Then
            Fensaro.set_data.con.Open()
            End If
        Catch ex As Exception

        End Try

        Dim dataset As New DataSetBodje
 
        ' Each table holds one query result below, and its number pairs it with a report
        ' parameter: for example, rs feeds mab11 and rs10 feeds mab1.
        Dim rs As DataTable, rs1 As DataTable, rs2 As DataTable, rs3 As DataTable, rs4 As DataTable, rs5 As DataTable, rs6 As DataTable, rs7 As DataTable, rs8 As DataTable, rs9 As DataTable, rs10 As DataTable, rs11 As DataTable, rs12 As DataTable, rs13 As DataTable, rs14 As DataTable, rs15 As DataTable, rs16 As DataTable, rs17 As DataTable, rs18 As DataTable, rs19 As DataTable, rs20 As DataTable, rs21 As DataTable, rs22 As DataTable, rs23 As DataTable, rs24 As DataTable, rs25 As DataTable, rs26 As DataTable
        Dim rs31 As DataTable, rs32 As DataTable, rs33 As DataTable, rs34 As DataTable, rs35 As DataTable, rs36 As DataTable, rs37 As DataTable
        Dim mabmande As Decimal
        ' Every figure computed below ends up as a parameter of this report object, which is
        ' disposed on both the view path and the print path.
        Dim aShya As New a_bodjeh_11_11P
        '------------------------------------------------------------
        Dim sh1 As String = ""
        Try
            ' shamsi_to_miliadi.tabdil only checks that the typed text forms a date. The SQL
            ' compares the raw text with date_s, so t11 is the upper bound and TextboxX_fensaro1
            ' the lower. Text ordering is only right when both sides use the same zero-padded
            ' year/month/day layout; an unpadded month 1 sorts after 10.
            If IsDate(shamsi_to_miliadi.tabdil(t11.Text.Trim)) Then
                ' Doubling single quotes keeps the typed text inside its SQL literal. The clause
                ' starts with "and" so that it can be appended after the fixed where conditions of
                ' each sanad query.
                sh1 = " and date_s<='" & t11.Text.Trim.Replace("'", "''") & "'  "
            End If
            If IsDate(shamsi_to_miliadi.tabdil(TextboxX_fensaro1.Text.Trim)) Then
                ' The lower bound is appended after the upper one. With both boxes filled, rows
                ' must fall in the closed range; with one filled, the range is open on the other
                ' side; with neither, sh1 stays empty and no date limit applies. If tabdil throws
                ' on the first box, the Try is left before the second box is checked, so that
                ' bound is dropped too.
                sh1 = sh1 + " and date_s>='" & TextboxX_fensaro1.Text.Trim.Replace("'", "''") & "'  "
            End If
        Catch ex As Exception

        End Try
        '------------------------------------------------------------
        Dim sh3 As String = ""
        Try
            If IsDate(shamsi_to_miliadi.tabdil(t11.Text.Trim)) Then
                ' sh3 carries the same bounds for queries that read sanad2show without joining
                ' sanad1. Each clause is a correlated subquery that refers to the outer table as
                ' a, so it only works where sanad2show is aliased a, as in the m2 to m31 queries.
                ' A row is kept when its sanad1 document, matched on code_dy, code_s and salmali,
                ' has a date_s within the bound.
                sh3 = " and code_s in(select code_s from sanad1 where a.code_dy=code_dy and a.code_s=code_s and a.salmali=salmali  and date_s<='" & t11.Text.Trim.Replace("'", "''") & "' ) "
            End If
            If IsDate(shamsi_to_miliadi.tabdil(TextboxX_fensaro1.Text.Trim)) Then
                sh3 = sh3 + " and code_s in(select code_s from sanad1 where a.code_dy=code_dy and a.code_s=code_s and a.salmali=salmali  and date_s>='" & TextboxX_fensaro1.Text.Trim.Replace("'", "''") & "' ) "
            End If
        Catch ex As Exception

        End Try
        '--------------------
        chap_samat = True
        ' chap_samat is True only while rep_set.seting runs on aShya and is False again before any
        ' query. Whatever reads the flag during that call sees True, and later code sees False.
        rep_set.seting(aShya)

        chap_samat = False
        ' Each variable first gets an empty table, so none is Nothing; the FunQry results in the
        ' next block replace them.
        rs = New DataTable
        rs1 = New DataTable
        rs2 = New DataTable
        rs3 = New DataTable
        rs4 = New DataTable
        rs5 = New DataTable
        rs6 = New DataTable
        rs7 = New DataTable
        rs8 = New DataTable
        rs9 = New DataTable
        rs10 = New DataTable
        rs11 = New DataTable
        rs12 = New DataTable
        rs13 = New DataTable
        rs14 = New DataTable
        rs15 = New DataTable
        rs16 = New DataTable
        rs17 = New DataTable
        rs18 = New DataTable
        rs19 = New DataTable
        rs20 = New DataTable
        rs21 = New DataTable
        rs22 = New DataTable
        rs23 = New DataTable
        rs24 = New DataTable
        rs25 = New DataTable
        rs26 = New DataTable
        rs31 = New DataTable
        rs32 = New DataTable
        rs33 = New DataTable
        rs34 = New DataTable
        rs35 = New DataTable
        rs36 = New DataTable
        rs37 = New DataTable

        ' The condition is constant, so this block always runs. Every query in it is built by
        ' concatenating set_data values and the optional filters into the SQL text.
        If 1 = 1 Then
            ' For the sanad figures, sanad2show is joined to sanad1 on salmali, code_s, code_dy
            ' and code_da, rows whose noe is 1 or 2 are left out, and sum(mab_bas-mab_bad) gives
            ' one net figure. rs to rs5 narrow code_g 7, code_k 1 to code_m 1 through 6, and sh1
            ' bounds sanad1's date_s.
            rs = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where  noe<>'1' and noe<>'2' and  code_g>0 and  code_g='7' and  code_k='1' and  code_m='1'  and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs1 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where  noe<>'1' and noe<>'2' and  code_g>0 and  code_g='7' and  code_k='1' and  code_m='2'    and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)
            rs2 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7' and  code_k='1' and  code_m='3'    and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)
            rs3 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7' and  code_k='1' and  code_m='4'    and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)
            rs4 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7' and  code_k='1' and  code_m='5'    and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)
            rs5 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7' and  code_k='1' and  code_m='6'    and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)
            ' rs6 has no code_m filter, so it covers every code_m under code_k 1, not just the six
            ' above, and can exceed the sum of rs to rs5.
            rs6 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7' and  code_k='1'   and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)
            ' rs7 and rs8 are whole code_k 2 and code_k 3 totals. rs9 also drops code_k, giving
            ' the total for code_g 7.
            rs7 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7' and  code_k='2'   and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)
            rs8 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7' and  code_k='3'   and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)
            rs9 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7'   and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)
            ' From here the sign is reversed to mab_bad minus mab_bas, and rows are chosen by
            ' code_goroh 8 with code_zirgoroh 1 through 6 instead of by code_g and code_k. rs16 is
            ' the code_goroh 8 total over every code_zirgoroh.
            rs10 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where   noe<>'1' and noe<>'2' and code_goroh='8' and  code_zirgoroh='1'    and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)
            rs11 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where   noe<>'1' and noe<>'2' and code_goroh='8' and  code_zirgoroh='2'    and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)
            rs12 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where   noe<>'1' and noe<>'2' and code_goroh='8' and  code_zirgoroh='3'    and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)
            rs13 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where   noe<>'1' and noe<>'2' and code_goroh='8' and  code_zirgoroh='4'    and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)
            rs14 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where   noe<>'1' and noe<>'2' and code_goroh='8' and  code_zirgoroh='5'    and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)
            rs15 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where   noe<>'1' and noe<>'2' and code_goroh='8' and  code_zirgoroh='6'    and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)
            rs16 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da where   noe<>'1' and noe<>'2' and code_goroh='8'    and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'    " & sh1 & "", ClsFunction.DataType.DataTable)


            ' st_n picks the column summed from budje_pishnahadi_daramad. Index 0 or 2 sums
            ' mab_boje_m, index 1 sums mab_boje_motamem, and any other index leaves st_n empty.
            Dim st_n As String = ""
            If c11.SelectedIndex = 0 Or c11.SelectedIndex = 2 Then
                ' ZarbArgamTafrig goes into the SQL as text, so each sum comes back already
                ' multiplied by it. Later code therefore divides these figures only by 1 before
                ' rounding.
                st_n = "sum(mab_boje_m * " & ZarbArgamTafrig & " ) as mab_boje_m "
            End If
            If c11.SelectedIndex = 1 Then
                st_n = " sum(mab_boje_motamem * " & ZarbArgamTafrig & " ) as mab_boje_motamem "
            End If
            ' st_n1 follows the same index rule for budje_pishnahadi_hazinejariE, choosing
            ' mab_mosavab or mab_motamem.
            Dim st_n1 As String = ""
            If c11.SelectedIndex = 0 Or c11.SelectedIndex = 2 Then
                st_n1 = " sum(mab_mosavab * " & ZarbArgamTafrig & " ) as mab_mosavab "
            End If
            If c11.SelectedIndex = 1 Then
                st_n1 = "sum(mab_motamem * " & ZarbArgamTafrig & " ) as mab_motamem  "
            End If
            ' Clearing sh1 removes the date bounds before the budje_pishnahadi queries. Every
            ' figure from rs17 on therefore covers the whole salmali whatever dates were typed,
            ' and the sh1 still concatenated into those queries adds nothing.
            sh1 = ""
            ' These queries have no join and no noe filter. They read budje_pishnahadi_daramad by
            ' code_g 7 with the same code_k and code_m split as rs to rs9, so rs17 pairs with rs,
            ' rs22 with rs5, rs23 to rs25 with rs6 to rs8, and rs26 with rs9.
            rs17 = objDbfunctions.FunQry("select " & st_n & "  from budje_pishnahadi_daramad where   code_g='7' and  code_k='1' and  code_m='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs18 = objDbfunctions.FunQry("select  " & st_n & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='1' and  code_m='2'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs19 = objDbfunctions.FunQry("select  " & st_n & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='1' and  code_m='3'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs20 = objDbfunctions.FunQry("select  " & st_n & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='1' and  code_m='4'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs21 = objDbfunctions.FunQry("select " & st_n & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='1' and  code_m='5'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs22 = objDbfunctions.FunQry("select  " & st_n & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='1' and  code_m='6'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs23 = objDbfunctions.FunQry("select  " & st_n & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='1' and    salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs24 = objDbfunctions.FunQry("select  " & st_n & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='2' and    salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs25 = objDbfunctions.FunQry("select  " & st_n & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='3' and    salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs26 = objDbfunctions.FunQry("select  " & st_n & "    from budje_pishnahadi_daramad where   code_g='7' and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' rs31 to rs36 split budje_pishnahadi_hazinejariE by code_gv 8 and code_zv 1 through
            ' 6, matching the code_goroh and code_zirgoroh split of rs10 to rs15. rs37, with no
            ' code_zv filter, pairs with rs16.
            rs31 = objDbfunctions.FunQry("select " & st_n1 & "    from budje_pishnahadi_hazinejariE where   code_gv='8' and  code_zv='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs32 = objDbfunctions.FunQry("select " & st_n1 & "    from budje_pishnahadi_hazinejariE where   code_gv='8' and  code_zv='2'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs33 = objDbfunctions.FunQry("select " & st_n1 & "    from budje_pishnahadi_hazinejariE where   code_gv='8' and  code_zv='3'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs34 = objDbfunctions.FunQry("select " & st_n1 & "    from budje_pishnahadi_hazinejariE where   code_gv='8' and  code_zv='4'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs35 = objDbfunctions.FunQry("select " & st_n1 & "    from budje_pishnahadi_hazinejariE where   code_gv='8' and  code_zv='5'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs36 = objDbfunctions.FunQry("select " & st_n1 & "    from budje_pishnahadi_hazinejariE where   code_gv='8' and  code_zv='6'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
            rs37 = objDbfunctions.FunQry("select " & st_n1 & "      from budje_pishnahadi_hazinejariE where   code_gv='8' and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & sh1 & "", ClsFunction.DataType.DataTable)
        End If


        mabmande = 0
        Dim rsmb As DataTable = New DataTable
        ' Only index 1 can give mabmande a value. For every other index it stays 0, so mab16,
        ' mab17 and mab20 are the plain rounded sums.
        If c11.SelectedIndex = 1 Then
            ' MazadInBodjeM only chooses the source. When True, it sums code_g 5, code_k 10 rows
            ' of sanad with noe 1 and 2 left out. When False, it sums the same codes in sanad2,
            ' keeping rows whose noe_atf equals either of two quoted spellings or whose code_s is
            ' 1. Here salmali is compared with the number Val(id_salmali), not with quoted text.
            If MazadInBodjeM = True Then
                rsmb = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) from sanad where noe <> '2' and noe <> '1'    and code_g='5' and code_k='10' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            Else
                rsmb = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) from sanad2 where(noe_atf=N'سند افتتاحیه' or noe_atf=N'سند افتتاحيه'  or code_s=1)and code_g='5' and code_k='10' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            End If
            ' A second flag, MazadInBodje, decides whether the sum is used at all. When it is
            ' False the query still runs, but mabmande stays 0.
            If rsmb.Rows.Count > 0 And MazadInBodje = True Then
                ' TagsimArgamTafrig passes through ToString and Val before the division. For
                ' example, a sum of 2,500,500 with TagsimArgamTafrig 1000 gives 2500.5, and
                ' Math.Round's default to-even rule makes it 2500, not 2501. A NULL sum reads as
                ' an empty string, Val turns it into 0, and mabmande stays 0.
                mabmande = Math.Round(Val(rsmb.Rows(0).Item(0).ToString) / Val(TagsimArgamTafrig.ToString))
            End If
        End If


        ' mabmande is passed on its own here and is also added into mab16, mab17 and mab20 below.
        aShya.SetParameterValue("mabmande", mabmande)
        ' The same pattern serves every figure. A SUM with no GROUP BY returns one row even when
        ' nothing matches, holding NULL; DBNull.ToString gives an empty string, and Val of that is
        ' 0, so no match yields 0 rather than an error. The Else branch runs only when FunQry
        ' returns a table with no rows.
        If rs.Rows.Count > 0 Then
            ' For example, a net sum of 1,234,567 with TagsimArgamTafrig 1000 gives 1234.567,
            ' which rounds to 1235. Each figure is rounded separately, so a total shown by the
            ' report may differ by a unit from the sum of its parts.
            aShya.SetParameterValue("mab11", Math.Round(Val(rs.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("mab11", 0)
        End If
        If rs1.Rows.Count > 0 Then
            aShya.SetParameterValue("mab12", Math.Round(Val(rs1.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("mab12", 0)
        End If
        If rs2.Rows.Count > 0 Then
            aShya.SetParameterValue("mab13", Math.Round(Val(rs2.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("mab13", 0)
        End If
        If rs3.Rows.Count > 0 Then
            aShya.SetParameterValue("mab14", Math.Round(Val(rs3.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("mab14", 0)
        End If
        If rs4.Rows.Count > 0 Then
            aShya.SetParameterValue("mab15", Math.Round(Val(rs4.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("mab15", 0)
        End If
        If rs5.Rows.Count > 0 Then
            ' Only mab16, mab17 and mab20 include mabmande: the code_m 6 figure, the code_k 1
            ' total and the code_g 7 total. For example, rs5 summing 5,000,000 with
            ' TagsimArgamTafrig 1000 and mabmande 200 gives mab16 = 5200, and the two totals that
            ' contain code_m 6 gain the same 200 once each.
            aShya.SetParameterValue("mab16", Math.Round(Val(rs5.Rows(0).Item(0).ToString) / TagsimArgamTafrig) + mabmande)
        Else : aShya.SetParameterValue("mab16", 0)
        End If
        If rs6.Rows.Count > 0 Then
            aShya.SetParameterValue("mab17", Math.Round(Val(rs6.Rows(0).Item(0).ToString) / TagsimArgamTafrig) + mabmande)
        Else : aShya.SetParameterValue("mab17", 0)
        End If
        If rs7.Rows.Count > 0 Then
            aShya.SetParameterValue("mab18", Math.Round(Val(rs7.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("mab18", 0)
        End If
        If rs8.Rows.Count > 0 Then
            aShya.SetParameterValue("mab19", Math.Round(Val(rs8.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("mab19", 0)
        End If
        Dim mab121 As Double = 0
        If rs9.Rows.Count > 0 Then
            aShya.SetParameterValue("mab20", Math.Round(Val(rs9.Rows(0).Item(0).ToString) / TagsimArgamTafrig) + mabmande)
            ' mab121 keeps rs9's sum divided by TagsimArgamTafrig, without mabmande. After the
            ' budje_masaref adjustments below it is passed as mab23, on the same scale as
            ' mab20.
            mab121 = Math.Round(Val(rs9.Rows(0).Item(0).ToString) / TagsimArgamTafrig)
        Else : aShya.SetParameterValue("mab20", 0)
        End If
        ' The budje_pishnahadi figures are divided by 1 and rounded only, since ZarbArgamTafrig
        ' was applied in SQL. mab26 to mab31 follow code_m 1 through 6 and mab32 to mab34 the
        ' code_k 1, 2 and 3 totals, each paired with its sanad counterpart among mab11 to mab19.
        If rs17.Rows.Count > 0 Then
            aShya.SetParameterValue("mab26", Math.Round(Val(rs17.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab26", 0)
        End If
        If rs18.Rows.Count > 0 Then
            aShya.SetParameterValue("mab27", Math.Round(Val(rs18.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab27", 0)
        End If
        If rs19.Rows.Count > 0 Then
            aShya.SetParameterValue("mab28", Math.Round(Val(rs19.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab28", 0)
        End If
        If rs20.Rows.Count > 0 Then
            aShya.SetParameterValue("mab29", Math.Round(Val(rs20.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab29", 0)
        End If
        If rs21.Rows.Count > 0 Then
            aShya.SetParameterValue("mab30", Math.Round(Val(rs21.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab30", 0)
        End If
        If rs22.Rows.Count > 0 Then
            aShya.SetParameterValue("mab31", Math.Round(Val(rs22.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab31", 0)
        End If
        If rs23.Rows.Count > 0 Then
            aShya.SetParameterValue("mab32", Math.Round(Val(rs23.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab32", 0)
        End If
        If rs24.Rows.Count > 0 Then
            aShya.SetParameterValue("mab33", Math.Round(Val(rs24.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab33", 0)
        End If
        If rs25.Rows.Count > 0 Then
            aShya.SetParameterValue("mab34", Math.Round(Val(rs25.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab34", 0)
        End If
        If rs26.Rows.Count > 0 Then
            ' mab35 adds three separately rounded totals, for code_k 1, 2 and 3, so it can differ
            ' from one rounded total and excludes any other code_k. mab38 comes from rs26, the
            ' total over all code_k. Like the other budget figures, mab38 is divided by 1.
            aShya.SetParameterValue("mab35", Math.Round(Val(rs23.Rows(0).Item(0).ToString) / 1) + Math.Round(Val(rs24.Rows(0).Item(0).ToString) / 1) + Math.Round(Val(rs25.Rows(0).Item(0).ToString) / 1))
            aShya.SetParameterValue("mab38", Math.Round(Val(rs26.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab35", 0)
            aShya.SetParameterValue("mab38", 0)
        End If

        ' mab1 to mab6 carry the reversed-sign sanad sums for code_goroh 8, code_zirgoroh 1
        ' through 6. They are scaled by TagsimArgamTafrig like the code_g 7 figures, but mabmande
        ' is never added.
        If rs10.Rows.Count > 0 Then
            aShya.SetParameterValue("mab1", Math.Round(Val(rs10.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("mab1", 0)
        End If
        If rs11.Rows.Count > 0 Then
            aShya.SetParameterValue("mab2", Math.Round(Val(rs11.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("mab2", 0)
        End If
        If rs12.Rows.Count > 0 Then
            aShya.SetParameterValue("mab3", Math.Round(Val(rs12.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("mab3", 0)
        End If
        If rs13.Rows.Count > 0 Then
            aShya.SetParameterValue("mab4", Math.Round(Val(rs13.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("mab4", 0)
        End If
        If rs14.Rows.Count > 0 Then
            aShya.SetParameterValue("mab5", Math.Round(Val(rs14.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("mab5", 0)
        End If
        If rs15.Rows.Count > 0 Then
            aShya.SetParameterValue("mab6", Math.Round(Val(rs15.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("mab6", 0)
        End If
        ' mab39 to mab44 are the matching budje_pishnahadi_hazinejariE figures for code_zv 1
        ' through 6, already scaled in SQL.
        If rs31.Rows.Count > 0 Then
            aShya.SetParameterValue("mab39", Math.Round(Val(rs31.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab39", 0)
        End If
        If rs32.Rows.Count > 0 Then
            aShya.SetParameterValue("mab40", Math.Round(Val(rs32.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab40", 0)
        End If
        If rs33.Rows.Count > 0 Then
            aShya.SetParameterValue("mab41", Math.Round(Val(rs33.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab41", 0)
        End If
        If rs34.Rows.Count > 0 Then
            aShya.SetParameterValue("mab42", Math.Round(Val(rs34.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab42", 0)
        End If
        If rs35.Rows.Count > 0 Then
            aShya.SetParameterValue("mab43", Math.Round(Val(rs35.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab43", 0)
        End If
        If rs36.Rows.Count > 0 Then
            aShya.SetParameterValue("mab44", Math.Round(Val(rs36.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab44", 0)
        End If
        ' mabg and mabf each collect a single total, so mab25 ends equal to mab7 and mab50 equal
        ' to mab45. With no row, both stay 0, which is also what mab7 and mab45 receive.
        Dim mabg, mabf As Double
        mabg = 0
        mabf = 0
        If rs16.Rows.Count > 0 Then
            mabg = mabg + Math.Round(Val(rs16.Rows(0).Item(0).ToString) / TagsimArgamTafrig)
            aShya.SetParameterValue("mab7", Math.Round(Val(rs16.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("mab7", 0)
        End If

        If rs37.Rows.Count > 0 Then
            mabf = mabf + Math.Round(Val(rs37.Rows(0).Item(0).ToString) / 1)
            aShya.SetParameterValue("mab45", Math.Round(Val(rs37.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("mab45", 0)
        End If


        Dim rs500 As New DataTable
        If 1 = 1 Then
            ' mab46 comes from budje_masaref rows whose Id is above 3 and below 7, or exactly -2.
            ' The MabMs query always runs, and for index 1 a MabMt query replaces its result, so
            ' only one of them reaches the report. Column 0 is the constant aa, which is why the
            ' value is read from column 1.
            rs500 = objDbfunctions.FunQry(" select 0 as  aa ,sum(MabMs * " & ZarbArgamTafrig & " )  from  budje_masaref   where ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If c11.SelectedIndex = 1 Then
                rs500 = objDbfunctions.FunQry(" select  0 as aa ,sum(MabMt* " & ZarbArgamTafrig & ")    from  budje_masaref   where ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            End If
        End If
        If rs500.Rows.Count > 0 Then
            ' mab8 is 0 on both branches. Unlike most figures, mab46 is neither rounded nor
            ' divided by TagsimArgamTafrig.
            aShya.SetParameterValue("mab8", 0)
            aShya.SetParameterValue("mab46", Val(rs500.Rows(0).Item(1).ToString))
        Else : aShya.SetParameterValue("mab8", 0)
            aShya.SetParameterValue("mab46", 0)
        End If
        If c11.SelectedIndex = 0 Or c11.SelectedIndex = 2 Or c11.SelectedIndex = 4 Then
            ' NoeB is set only for indices 0, 2, 4 and 1.
            aShya.SetParameterValue("NoeB", "بودجه مصوب")
        End If
        If c11.SelectedIndex = 1 Then
            aShya.SetParameterValue("NoeB", "اصلاح متمم مصوب")
        End If

        Dim rs50 As New DataTable
        ' Both budje_masaref queries select mostly literal zeros. This one sums only MabPM over
        ' rows with Id above '20'. Because MabP is the literal 0 in both queries, mab21 and mab22
        ' are 0 and the add and subtract leave mab121 unchanged, so mab23 equals the rounded rs9
        ' figure without mabmande. For example, rs9 summing 12,345,600 with TagsimArgamTafrig 1000
        ' gives mab20 = 12346 plus mabmande, and mab23 = 12346.
        rs500 = objDbfunctions.FunQry("select  0 as MabP,  0 as MabMs ,  0 as MabMtP , 0 as MabMt ,  sum(MabPM) as MabPM, 0 as MabMsM , 0 as MabMtPM ,  0 as MabMtM   from  budje_masaref  where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "  and Id >'20'  ", ClsFunction.DataType.DataTable)
        ' rs50 has no aggregate, so it returns one row per budje_masaref row with Id '20'. When
        ' there is no such row, the Else branch below sets mab22 and mab24 to 0. rs500 above,
        ' being a SUM, always returns one row.
        rs50 = objDbfunctions.FunQry("select 0 as   MabP, 0 as   MabMs ,  0 as  MabMtP , 0 as  MabMt , 0 as MabPM,  0 as  MabMsM ,  0 as  MabMtPM ,0 as  MabMtM   from  budje_masaref  where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "  and Id ='20'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("mab21", Val(rs500.Rows(0).Item("MabP").ToString))
            ' mab10 is the one real value from this query: the MabPM sum, passed unscaled and
            ' unrounded.
            aShya.SetParameterValue("mab10", Val(rs500.Rows(0).Item("MabPM").ToString))
            mab121 = mab121 + Val(rs500.Rows(0).Item("MabP").ToString)
        Else : aShya.SetParameterValue("mab21", 0)
            aShya.SetParameterValue("mab10", 0)
        End If
        If rs50.Rows.Count > 0 Then
            aShya.SetParameterValue("mab22", Val(rs50.Rows(0).Item("MabP").ToString))
            aShya.SetParameterValue("mab24", Val(rs50.Rows(0).Item("MabPM").ToString))
            mab121 = mab121 - Val(rs50.Rows(0).Item("MabP").ToString)
        Else : aShya.SetParameterValue("mab22", 0)
            aShya.SetParameterValue("mab24", 0)
        End If
        '---------
        aShya.SetParameterValue("mab23", mab121)
        aShya.SetParameterValue("mab25", mabg)
        aShya.SetParameterValue("mab50", mabf)
        aShya.SetParameterValue("mab36", 0)
        aShya.SetParameterValue("mab37", 0)
        aShya.SetParameterValue("mab9", 0)
        aShya.SetParameterValue("mab47", 0)
        aShya.SetParameterValue("mab48", 0)
        aShya.SetParameterValue("mab49", 0)
        rs500 = New DataTable
        ' st_461 repeats the st_n1 rule for the m-series queries: mab_mosavab for index 0 or 2,
        ' mab_motamem for index 1, and empty for any other index.
        Dim st_461 As String = ""
        If c11.SelectedIndex = 0 Or c11.SelectedIndex = 2 Then
            st_461 = " sum(mab_mosavab * " & ZarbArgamTafrig & " ) as mab_mosavab "
        End If
        If c11.SelectedIndex = 1 Then
            st_461 = "sum(mab_motamem * " & ZarbArgamTafrig & " ) as mab_motamem  "
        End If

        ' m1 and m3 split budje_pishnahadi_hazinejari code_g 8 into code_k 1 and every non-null
        ' code_k other than 1. In SQL, NULL <> '1' is unknown, so rows with a NULL code_k fall
        ' into neither figure.
        rs500 = objDbfunctions.FunQry("select  " & st_461 & "  from budje_pishnahadi_hazinejari where code_g='8' and  code_k='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m1", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("m1", 0)
        End If

        rs500 = objDbfunctions.FunQry("select  " & st_461 & "  from budje_pishnahadi_hazinejari where code_g='8' and  code_k<>'1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m3", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("m3", 0)
        End If
        ' m5 to m10 take budje_pishnahadi_hazinejariE rows with code_gv 8 and code_zv 1 through 6,
        ' limited to code_g 8, code_k 1. m19 to m24 below repeat the split for code_k other than
        ' 1.
        rs500 = objDbfunctions.FunQry("select  " & st_461 & "  from budje_pishnahadi_hazinejariE where code_gv='8' and  code_zv='1'  and  code_g='8' and  code_k='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m5", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("m5", 0)
        End If
        rs500 = objDbfunctions.FunQry("select  " & st_461 & "  from budje_pishnahadi_hazinejariE where code_gv='8' and  code_zv='2'  and  code_g='8' and  code_k='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m6", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("m6", 0)
        End If
        rs500 = objDbfunctions.FunQry("select  " & st_461 & "  from budje_pishnahadi_hazinejariE where code_gv='8' and  code_zv='3'  and  code_g='8' and  code_k='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m7", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("m7", 0)
        End If
        rs500 = objDbfunctions.FunQry("select  " & st_461 & "  from budje_pishnahadi_hazinejariE where code_gv='8' and  code_zv='4'  and  code_g='8' and  code_k='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m8", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("m8", 0)
        End If

        rs500 = objDbfunctions.FunQry("select  " & st_461 & "  from budje_pishnahadi_hazinejariE where code_gv='8' and  code_zv='5'  and  code_g='8' and  code_k='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m9", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("m9", 0)
        End If
        rs500 = objDbfunctions.FunQry("select  " & st_461 & "  from budje_pishnahadi_hazinejariE where code_gv='8' and  code_zv='6'  and  code_g='8' and  code_k='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m10", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("m10", 0)
        End If
        ' m11 reads the first budje_masaref row with Id '7'. Columns are read by position, so the
        ' select list order matters: 1 is MabMs, 3 MabMt, 6 darsadmd and 8 darsadmt. Index 0 or 2
        ' uses MabMs with darsadmd, and the Else branch, for every other index, uses MabMt with
        ' darsadmt. For example, MabMs 2,000,000 with darsadmd 30 gives m11 = 600,000, unrounded
        ' and unscaled.
        If c11.SelectedIndex = 0 Or c11.SelectedIndex = 2 Then

            rs500 = objDbfunctions.FunQry("select   MabP, MabMs, MabMtP, MabMt, Id, darsadp, darsadmd, darsadmtp, darsadmt  from  budje_masaref  where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "  and Id ='7'  ", ClsFunction.DataType.DataTable)
            If rs500.Rows.Count > 0 Then
                aShya.SetParameterValue("m11", Val(rs500.Rows(0).Item(1).ToString) * Val(rs500.Rows(0).Item(6).ToString) / 100)

            Else : aShya.SetParameterValue("m11", 0)
            End If
        Else
            rs500 = objDbfunctions.FunQry("select   MabP, MabMs, MabMtP, MabMt, Id, darsadp, darsadmd, darsadmtp, darsadmt  from  budje_masaref  where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "  and Id ='7'  ", ClsFunction.DataType.DataTable)
            If rs500.Rows.Count > 0 Then
                aShya.SetParameterValue("m11", Val(rs500.Rows(0).Item(3).ToString) * Val(rs500.Rows(0).Item(8).ToString) / 100)

            Else : aShya.SetParameterValue("m11", 0)
            End If
        End If

        rs500 = objDbfunctions.FunQry("select  " & st_461 & "  from budje_pishnahadi_hazinejariE where code_gv='8' and  code_zv='1'  and  code_g='8' and  code_k<>'1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m19", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("m19", 0)
        End If
        rs500 = objDbfunctions.FunQry("select  " & st_461 & "  from budje_pishnahadi_hazinejariE where code_gv='8' and  code_zv='2'  and  code_g='8' and  code_k<>'1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m20", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("m20", 0)
        End If
        rs500 = objDbfunctions.FunQry("select  " & st_461 & "  from budje_pishnahadi_hazinejariE where code_gv='8' and  code_zv='3'  and  code_g='8' and  code_k<>'1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m21", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("m21", 0)
        End If
        rs500 = objDbfunctions.FunQry("select  " & st_461 & "  from budje_pishnahadi_hazinejariE where code_gv='8' and  code_zv='4'  and  code_g='8' and  code_k<>'1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m22", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("m22", 0)
        End If
        rs500 = objDbfunctions.FunQry("select  " & st_461 & "  from budje_pishnahadi_hazinejariE where code_gv='8' and  code_zv='5'  and  code_g='8' and  code_k<>'1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m23", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("m23", 0)
        End If
        rs500 = objDbfunctions.FunQry("select  " & st_461 & "  from budje_pishnahadi_hazinejariE where code_gv='8' and  code_zv='6'  and  code_g='8' and  code_k<>'1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m24", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / 1))
        Else : aShya.SetParameterValue("m24", 0)
        End If
        '
        If c11.SelectedIndex = 0 Or c11.SelectedIndex = 2 Then

            rs500 = objDbfunctions.FunQry("select   MabP, MabMs, MabMtP, MabMt, Id, darsadp, darsadmd, darsadmtp, darsadmt  from  budje_masaref  where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "  and Id ='7'  ", ClsFunction.DataType.DataTable)
            If rs500.Rows.Count > 0 Then
                ' m25 takes the remaining percentage of the same Id '7' row. With MabMs 2,000,000
                ' and darsadmd 30 it is 2,000,000 * 70 / 100 = 1,400,000, so m11 plus m25 equals
                ' MabMs. A darsadmd above 100 makes m25 negative.
                aShya.SetParameterValue("m25", Val(rs500.Rows(0).Item(1).ToString) * (100 - Val(rs500.Rows(0).Item(6).ToString)) / 100)

            Else : aShya.SetParameterValue("m25", 0)
            End If
        Else
            rs500 = objDbfunctions.FunQry("select   MabP, MabMs, MabMtP, MabMt, Id, darsadp, darsadmd, darsadmtp, darsadmt  from  budje_masaref  where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "  and Id ='7'  ", ClsFunction.DataType.DataTable)
            If rs500.Rows.Count > 0 Then
                aShya.SetParameterValue("m25", Val(rs500.Rows(0).Item(3).ToString) * (100 - Val(rs500.Rows(0).Item(8).ToString)) / 100)

            Else : aShya.SetParameterValue("m25", 0)
            End If
        End If
        ' The sanad figures for the m series read sanad2show alone, aliased a for sh3. A row is
        ' kept when noe_atf differs from the quoted text or is NULL; the explicit NULL test is
        ' needed because a NULL compared with <> is unknown in SQL and would drop the row. Unlike
        ' rs to rs16, no noe filter applies, and the dates come from sh3 rather than sh1. m2 is
        ' the code_k 1 total and m4 the total for other code_k.
        rs500 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from sanad2show as a where (noe_atf <> N'بستن موقت' or  noe_atf  is null ) " & sh3 & "    and code_g='8' and  code_k='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m2", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("m2", 0)
        End If
        rs500 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from   sanad2show as a where (noe_atf <> N'بستن موقت' or  noe_atf  is null ) " & sh3 & "       and  code_g='8' and  code_k<>'1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m4", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("m4", 0)
        End If
        ' m12 to m17 narrow the code_k 1 rows to code_goroh 8 with code_zirgoroh 1 through 6, each
        ' scaled by TagsimArgamTafrig and rounded separately. m26 to m31 below do the same for
        ' code_k other than 1.
        rs500 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from   sanad2show as a where (noe_atf <> N'بستن موقت' or  noe_atf  is null ) " & sh3 & "       and  code_goroh='8' and  code_zirgoroh='1'  and  code_g='8' and  code_k='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m12", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("m12", 0)
        End If
        rs500 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from   sanad2show as a where (noe_atf <> N'بستن موقت' or  noe_atf  is null ) " & sh3 & "       and  code_goroh='8' and  code_zirgoroh='2'  and  code_g='8' and  code_k='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m13", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("m13", 0)
        End If
        rs500 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from   sanad2show as a where (noe_atf <> N'بستن موقت' or  noe_atf  is null ) " & sh3 & "       and  code_goroh='8' and  code_zirgoroh='3'  and  code_g='8' and  code_k='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m14", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("m14", 0)
        End If
        rs500 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from   sanad2show as a where (noe_atf <> N'بستن موقت' or  noe_atf  is null ) " & sh3 & "       and  code_goroh='8' and  code_zirgoroh='4'  and  code_g='8' and  code_k='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m15", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("m15", 0)
        End If
        rs500 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from   sanad2show as a where (noe_atf <> N'بستن موقت' or  noe_atf  is null ) " & sh3 & "       and  code_goroh='8' and  code_zirgoroh='5'  and  code_g='8' and  code_k='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m16", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("m16", 0)
        End If
        rs500 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from   sanad2show as a where (noe_atf <> N'بستن موقت' or  noe_atf  is null ) " & sh3 & "       and  code_goroh='8' and  code_zirgoroh='6'  and  code_g='8' and  code_k='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m17", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("m17", 0)
        End If
        aShya.SetParameterValue("m18", 0)
        rs500 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from   sanad2show as a where (noe_atf <> N'بستن موقت' or  noe_atf  is null ) " & sh3 & "       and  code_goroh='8' and  code_zirgoroh='1'  and  code_g='8' and  code_k<>'1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m26", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("m26", 0)
        End If
        rs500 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from   sanad2show as a where (noe_atf <> N'بستن موقت' or  noe_atf  is null ) " & sh3 & "       and  code_goroh='8' and  code_zirgoroh='2'  and  code_g='8' and  code_k<>'1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m27", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("m27", 0)
        End If
        rs500 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from   sanad2show as a where (noe_atf <> N'بستن موقت' or  noe_atf  is null ) " & sh3 & "       and  code_goroh='8' and  code_zirgoroh='3'  and  code_g='8' and  code_k<>'1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m28", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("m28", 0)
        End If
        rs500 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from   sanad2show as a where (noe_atf <> N'بستن موقت' or  noe_atf  is null ) " & sh3 & "       and  code_goroh='8' and  code_zirgoroh='4'  and  code_g='8' and  code_k<>'1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m29", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("m29", 0)
        End If
        rs500 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from   sanad2show as a where (noe_atf <> N'بستن موقت' or  noe_atf  is null ) " & sh3 & "       and  code_goroh='8' and  code_zirgoroh='5'  and  code_g='8' and  code_k<>'1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m30", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("m30", 0)
        End If
        rs500 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from   sanad2show as a where (noe_atf <> N'بستن موقت' or  noe_atf  is null ) " & sh3 & "       and  code_goroh='8' and  code_zirgoroh='6'  and  code_g='8' and  code_k<>'1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If rs500.Rows.Count > 0 Then
            aShya.SetParameterValue("m31", Math.Round(Val(rs500.Rows(0).Item(0).ToString) / TagsimArgamTafrig))
        Else : aShya.SetParameterValue("m31", 0)
        End If
        aShya.SetParameterValue("m32", 0)
        '---------------------------------
        aShya.SetParameterValue("ArgaBe", ArgaBeTafrig)

        ' NM uses the first label for index 0 or 2 and the second for every other index. This
        ' differs from NoeB, where index 4 also gets the first label.
        If c11.SelectedIndex = 0 Or c11.SelectedIndex = 2 Then
            aShya.SetParameterValue("NM", "مقایسه با بودجه مصوب")
        Else : aShya.SetParameterValue("NM", "مقایسه با اصلاح و متمم مصوب")
        End If
        ' noe_print decides the output, and under Option Compare Text either case of n opens the
        ' viewer. ShowDialog blocks until the viewer form closes, so the Dispose at the end runs
        ' only after the report has been viewed.
        If noe_print = "n" Then
            Form_gozaresh.CrystalReportViewer1.ReportSource = aShya
            Form_gozaresh.ShowDialog()

        Else
            ' Any other noe_print asks first. A No answer disposes the report and leaves the
            ' method without printing.
            If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                aShya.Dispose() : Exit Sub
            Else
                ' PrintToPrinter sends one collated copy of pages 1 through 1000 to the printer
                ' set in the report's print options.
                aShya.PrintToPrinter(1, True, 1, 1000)
            End If
        End If
        ' This is reached after viewing or after a confirmed print; the declined path has already
        ' disposed and exited.
        aShya.Dispose()

    End Sub


End Class
