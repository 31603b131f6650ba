' Lists group 8 budget lines from zirgroh_vabaste together with their proposed running-cost
' amounts for the account selected in Form_Budget_Pishnahadi_Hazine_Jari99, and prepares their
' figures. dg_show takes the account codes from cells 8 to 12 of that form's current row and the
' organisation and fiscal year from set_data. It builds one of two SQL statements, binds the
' result to DataGridView1 and writes totals of three columns into t1, t2 and t3. mohasebe fills
' amounts that are still zero from the two previous fiscal years and passes each row to sabt2.
' Both methods need the parent grid to have a current row, and text values reach SQL through
' sqlStr.
Option Compare Text
Imports calriro.modPublic
Partial Public Class Form_Budget_Pishnahadi_Hazine_JariE99_1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Rebuilds the grid for the account in the parent grid's current row, styles its columns and
    ''' writes the totals. Any failure, including a parent with no current row, is swallowed by the
    ''' outer Try. The grid and totals then keep whatever state they had reached before the failing
    ''' step.
    ''' </summary>
    Private Sub dg_show()
        Try

            ' s is reset here and built up from the filters below; it goes last in the WHERE
            ' clause, after s1 and s2.
            s = ""
            Dim dt As New DataTable

            Dim sql As String = ""

            Dim f As Integer = 0


            ' Cell 9 of the parent row (code_k) picks the branch. A value of 1 gives f = 0 and
            ' keeps code_boje values whose fourth character is 2 or more. Anything else, including
            ' an empty cell that Val reads as 0, gives f = 1 and keeps fourth characters below 2.
            ' For code_boje "1234" the fourth character is "4", so it passes only the first
            ' filter. A non-digit in that position makes the server-side cast fail, and the query
            ' throws.
            If Val(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(9).Value.ToString) = 1 Then
                f = 0
                s = " and cast(substring(zirgroh_vabaste.code_boje,4,1) as int) >=2 "

            Else
                f = 1
                s = " and   cast(substring(zirgroh_vabaste.code_boje,4,1) as int)  < 2 "
            End If

            ' With sabt_form set, only lines with a positive previous-year, previous-year approved
            ' or proposed amount remain. Lines that have no joined budget row carry NULL amounts
            ' and are dropped as well, because NULL > 0 is not true.
            If sabt_form Then
                s = s & " and (  mab_g_salmagabl >0 or  mab_mosavab_salgabl >0  or  mab_pishnadi >0   ) "
            End If


            ' When ch1 is unchecked and code_k is 1, a line is kept only in two cases:
            ' ertabat_zirgroh_vabaste links it to this account with ertabat = '1' for the current
            ' organisation and year, or any of its six joined amounts is positive. In the EXISTS,
            ' qualified zirgroh_vabaste columns refer to the outer row.
            If ch1.Checked = False And Val(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(9).Value.ToString) = 1 Then
                s = s & " and (( EXISTS (select ertabat  from  ertabat_zirgroh_vabaste  where zirgroh_vabaste.code_groh=code_groh and zirgroh_vabaste.code_m=code_zirgroh   and zirgroh_vabaste.code_m1=code_m1 and  zirgroh_vabaste.code_m2=code_m2 and  zirgroh_vabaste.code_m3=code_m3 and   ertabat='1'" & _
                    " and  code_a='" & sqlStr(set_data.code_a) & "'  and code_sh='" & sqlStr(set_data.code_sh) & "' and code_b='" & sqlStr(set_data.code_b) & "' and code_da='" & sqlStr(set_data.code_da) & "' and code_dy='" & sqlStr(set_data.code_dy) & "'" & _
                    " and salmali=" & Val(set_data.id_salmali) & "" & _
                   "   and code_g='" & sqlStr(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(8).Value.ToString.Trim) & "' and code_k='" & sqlStr(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and code_m='" & sqlStr(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and code_t='" & sqlStr(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'" & _
                   " and code_t2='" & sqlStr(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  ))" & _
                    " or (budje_pishnahadi_hazinejariE.mab_g_salmagabl>0 or  budje_pishnahadi_hazinejariE.mab_mosavab_salgabl>0" & _
                    " or budje_pishnahadi_hazinejariE.mab_pishnadi>0 or budje_pishnahadi_hazinejariE.mab_mosavab>0" & _
                    " or budje_pishnahadi_hazinejariE.mab_motamem_p>0  or budje_pishnahadi_hazinejariE.mab_motamem>0 ))  "
            End If
            ' f = 0 lists group 8 lines with code_m2 > 0 and code_m3 = 0, and the else branch
            ' lists lines with code_m3 > 0. Both branches select the same columns, so the grid's
            ' bound columns fit either result.
            If f = 0 Then

                ' The aliases code_h and name_t2 and the other column names are what the grid's
                ' designer columns must match, since automatic column generation is turned off
                ' before binding.
                sql = sql & "  SELECT        zirgroh_vabaste.code_boje as code_h, zirgroh_vabaste.name_m  as name_t2, zirgroh_vabaste.code_groh, zirgroh_vabaste.code_m, zirgroh_vabaste.code_m1, zirgroh_vabaste.code_m2, zirgroh_vabaste.code_m3, "
                sql = sql & "      budje_pishnahadi_hazinejariE.mab_g_salmagabl, budje_pishnahadi_hazinejariE.mab_mosavab_salgabl, budje_pishnahadi_hazinejariE.mab_pishnadi, budje_pishnahadi_hazinejariE.mab_mosavab, "
                sql = sql & "   budje_pishnahadi_hazinejariE.mab_motamem_p, budje_pishnahadi_hazinejariE.mab_motamem"
                ' name1, name2 and name3 are scalar subqueries. Each looks up a name from another
                ' zirgroh_vabaste row that shares the outer row's year, code_dy, code_da,
                ' code_groh and code_m. name2 also matches code_m1, and name3 also matches
                ' code_m2; each returns NULL when its level is 0. top(1) keeps each subquery to a
                ' single value.
                sql = sql & ", (SELECT top(1)  name_m FROM  zirgroh_vabaste as a1 where zirgroh_vabaste.salmali=salmali and  zirgroh_vabaste.code_dy=code_dy   and  zirgroh_vabaste.code_da=code_da   and  zirgroh_vabaste.code_groh=code_groh     and  zirgroh_vabaste.code_m=code_m )  as name1  "
                sql = sql & " ,(SELECT  top(1)  name_m FROM zirgroh_vabaste as a2 where zirgroh_vabaste.salmali=salmali and  zirgroh_vabaste.code_dy=code_dy   and  zirgroh_vabaste.code_da=code_da   and  zirgroh_vabaste.code_groh=code_groh     and  zirgroh_vabaste.code_m=code_m    and  zirgroh_vabaste.code_m1=code_m1  and  code_m1>0   )  as name2  "
                sql = sql & " ,(SELECT  top(1)  name_m FROM zirgroh_vabaste as a3 where zirgroh_vabaste.salmali=salmali and  zirgroh_vabaste.code_dy=code_dy   and  zirgroh_vabaste.code_da=code_da   and  zirgroh_vabaste.code_groh=code_groh     and  zirgroh_vabaste.code_m=code_m and     zirgroh_vabaste.code_m1=code_m1     and  zirgroh_vabaste.code_m2=code_m2  and  code_m2>0   )  as name3  "
                ' The account filter (code_g to code_t2 from the parent row) sits in the ON
                ' clause, not in WHERE. That way a line with no budget row for this account still
                ' appears, with NULL amounts. Moving the filter to WHERE would hide such lines.
                sql = sql & " FROM            zirgroh_vabaste LEFT OUTER JOIN" & _
           "    budje_pishnahadi_hazinejariE ON zirgroh_vabaste.salmali = budje_pishnahadi_hazinejariE.salmali AND zirgroh_vabaste.code_a = budje_pishnahadi_hazinejariE.code_a AND " & _
           "    zirgroh_vabaste.code_sh = budje_pishnahadi_hazinejariE.code_sh AND zirgroh_vabaste.code_b = budje_pishnahadi_hazinejariE.code_b AND " & _
           "    zirgroh_vabaste.code_da = budje_pishnahadi_hazinejariE.code_da AND zirgroh_vabaste.code_dy = budje_pishnahadi_hazinejariE.code_dy AND " & _
           "   zirgroh_vabaste.code_groh = budje_pishnahadi_hazinejariE.code_gv AND zirgroh_vabaste.code_m = budje_pishnahadi_hazinejariE.code_zv AND " & _
           "   zirgroh_vabaste.code_m1 = budje_pishnahadi_hazinejariE.code_m1 AND zirgroh_vabaste.code_m2 = budje_pishnahadi_hazinejariE.code_m2 AND " & _
            "  zirgroh_vabaste.code_m3 = budje_pishnahadi_hazinejariE.code_m3  and budje_pishnahadi_hazinejariE.code_g='" & sqlStr(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(8).Value.ToString.Trim) & _
            "' and budje_pishnahadi_hazinejariE.code_k='" & sqlStr(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & _
            "' and budje_pishnahadi_hazinejariE.code_m='" & sqlStr(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & _
            "' and budje_pishnahadi_hazinejariE.code_t='" & sqlStr(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & _
            "' and budje_pishnahadi_hazinejariE.code_t2='" & sqlStr(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  "
                ' Restricts the list to the organisation codes and fiscal year in set_data. Val
                ' turns id_salmali into a number, so a non-numeric value becomes 0.
                sql = sql & "   WHERE    zirgroh_vabaste.code_a='" & sqlStr(set_data.code_a) & "'  and zirgroh_vabaste.code_sh='" & sqlStr(set_data.code_sh) & "' and zirgroh_vabaste.code_b='" & sqlStr(set_data.code_b) & "' " & _
                                 "and zirgroh_vabaste.code_da='" & sqlStr(set_data.code_da) & "' and zirgroh_vabaste.code_dy='" & sqlStr(set_data.code_dy) & "'" & _
                                 " and zirgroh_vabaste.salmali=" & Val(set_data.id_salmali) & _
                                 "  and         (zirgroh_vabaste.code_groh = 8) AND (zirgroh_vabaste.code_m2 > 0)AND (zirgroh_vabaste.code_m3 = 0)" & s1 & s2 & s
            Else

                ' Same column list and join as the f = 0 branch; only the level filter in WHERE
                ' differs, so a change to one branch has to be repeated in the other.
                sql = sql & "  SELECT        zirgroh_vabaste.code_boje as code_h, zirgroh_vabaste.name_m  as name_t2, zirgroh_vabaste.code_groh, zirgroh_vabaste.code_m, zirgroh_vabaste.code_m1, zirgroh_vabaste.code_m2, zirgroh_vabaste.code_m3, "
                sql = sql & "      budje_pishnahadi_hazinejariE.mab_g_salmagabl, budje_pishnahadi_hazinejariE.mab_mosavab_salgabl, budje_pishnahadi_hazinejariE.mab_pishnadi, budje_pishnahadi_hazinejariE.mab_mosavab, "
                sql = sql & "   budje_pishnahadi_hazinejariE.mab_motamem_p, budje_pishnahadi_hazinejariE.mab_motamem"
                sql = sql & " ,(SELECT top(1)  name_m FROM  zirgroh_vabaste as a1 where zirgroh_vabaste.salmali=salmali and  zirgroh_vabaste.code_dy=code_dy   and  zirgroh_vabaste.code_da=code_da   and  zirgroh_vabaste.code_groh=code_groh     and  zirgroh_vabaste.code_m=code_m )  as name1  "
                sql = sql & " ,(SELECT  top(1)  name_m FROM zirgroh_vabaste as a2 where zirgroh_vabaste.salmali=salmali and  zirgroh_vabaste.code_dy=code_dy   and  zirgroh_vabaste.code_da=code_da   and  zirgroh_vabaste.code_groh=code_groh     and  zirgroh_vabaste.code_m=code_m    and  zirgroh_vabaste.code_m1=code_m1  and  code_m1>0   )  as name2  "
                sql = sql & " ,(SELECT  top(1)  name_m FROM zirgroh_vabaste as a3 where zirgroh_vabaste.salmali=salmali and  zirgroh_vabaste.code_dy=code_dy   and  zirgroh_vabaste.code_da=code_da   and  zirgroh_vabaste.code_groh=code_groh     and  zirgroh_vabaste.code_m=code_m     and  zirgroh_vabaste.code_m1=code_m1   and  zirgroh_vabaste.code_m2=code_m2  and  code_m2>0   )  as name3  "
                sql = sql & " FROM            zirgroh_vabaste LEFT OUTER JOIN" & _
           "    budje_pishnahadi_hazinejariE ON zirgroh_vabaste.salmali = budje_pishnahadi_hazinejariE.salmali AND zirgroh_vabaste.code_a = budje_pishnahadi_hazinejariE.code_a AND " & _
           "    zirgroh_vabaste.code_sh = budje_pishnahadi_hazinejariE.code_sh AND zirgroh_vabaste.code_b = budje_pishnahadi_hazinejariE.code_b AND " & _
           "    zirgroh_vabaste.code_da = budje_pishnahadi_hazinejariE.code_da AND zirgroh_vabaste.code_dy = budje_pishnahadi_hazinejariE.code_dy AND " & _
           "   zirgroh_vabaste.code_groh = budje_pishnahadi_hazinejariE.code_gv AND zirgroh_vabaste.code_m = budje_pishnahadi_hazinejariE.code_zv AND " & _
           "   zirgroh_vabaste.code_m1 = budje_pishnahadi_hazinejariE.code_m1 AND zirgroh_vabaste.code_m2 = budje_pishnahadi_hazinejariE.code_m2 AND " & _
            "  zirgroh_vabaste.code_m3 = budje_pishnahadi_hazinejariE.code_m3  and budje_pishnahadi_hazinejariE.code_g='" & sqlStr(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(8).Value.ToString.Trim) & _
            "' and budje_pishnahadi_hazinejariE.code_k='" & sqlStr(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & _
            "' and budje_pishnahadi_hazinejariE.code_m='" & sqlStr(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & _
            "' and budje_pishnahadi_hazinejariE.code_t='" & sqlStr(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & _
            "' and budje_pishnahadi_hazinejariE.code_t2='" & sqlStr(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "' "
                sql = sql & "  WHERE    zirgroh_vabaste.code_a='" & sqlStr(set_data.code_a) & "'  and zirgroh_vabaste.code_sh='" & sqlStr(set_data.code_sh) & "' and zirgroh_vabaste.code_b='" & sqlStr(set_data.code_b) & "' " & _
                  "and zirgroh_vabaste.code_da='" & sqlStr(set_data.code_da) & "' and zirgroh_vabaste.code_dy='" & sqlStr(set_data.code_dy) & "'" & _
                                 " and zirgroh_vabaste.salmali=" & Val(set_data.id_salmali) & _
                                 "  and    (zirgroh_vabaste.code_groh = 8) AND (zirgroh_vabaste.code_m3 > 0)" & s1 & s2 & s
            End If

            ' If this call throws, control jumps to the outer Catch and the grid keeps its
            ' previous data.
            dt = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)

            ' Clearing DataSource first, and turning off AutoGenerateColumns before rebinding,
            ' keeps the designer's columns instead of adding a new column for every field of dt.
            DataGridView1.DataSource = Nothing
            DataGridView1.AutoGenerateColumns = False

            DataGridView1.DataSource = dt

            ' Styling by index assumes the grid has at least 11 columns. With fewer, Columns(n)
            ' throws, the outer Catch runs, and neither focus nor totals are updated. Columns 0,
            ' 1, 2 and 4 wrap and fill the width, and AllCells row sizing lets wrapped text make
            ' rows taller.
            DataGridView1.Columns(0).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView1.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView1.Columns(2).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView1.Columns(4).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

            DataGridView1.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            DataGridView1.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            DataGridView1.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            DataGridView1.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            If dt.Rows.Count > 0 Then
            End If


            ' Errors while setting up the selection, such as Rows(0) on an empty result, are
            ' contained here so that the totals below still run.
            Try

                ' When jostajo is set, Return leaves dg_show at once. Focus is not moved, and t1,
                ' t2 and t3 keep their old values.
                If jostajo Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

                    Return
                Else
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue

                End If

                ' Otherwise focus moves to the grid and the first row's column 6 becomes the
                ' current cell.
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(6)


            Catch ex As Exception

            End Try

            Try

                ' Sums columns 6, 8 and 10 over every grid row. Val reads DBNull cells, whose text
                ' is empty, as 0. A cell whose Value is Nothing makes ToString throw, and the
                ' Catch then leaves all three totals unchanged. An empty grid also leaves them
                ' unchanged.
                If DataGridView1.Rows.Count > 0 Then
                    Dim r, r2, r3 As Double
                    r = 0
                    r2 = 0
                    r3 = 0
                    For i As Integer = 0 To DataGridView1.Rows.Count - 1

                        r = r + Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                        r2 = r2 + Val(DataGridView1.Rows(i).Cells(8).Value.ToString)
                        r3 = r3 + Val(DataGridView1.Rows(i).Cells(10).Value.ToString)
                    Next
                    ' N0 rounds to a whole number and adds the current culture's group separators;
                    ' for example, 1234567.6 becomes 1,234,568 under an English culture.
                    t1.Text = r.ToString("N0")
                    t2.Text = r2.ToString("N0")
                    t3.Text = r3.ToString("N0")
                End If
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Fills zero amounts from earlier years and then calls sabt2 for each row. It does nothing
    ''' when the grid is empty. Like dg_show, it reads the account codes from the parent grid's
    ''' current row.
    ''' </summary>
    Sub mohasebe()

        If DataGridView1.Rows.Count > 0 Then
            Dim dt As DataTable = New DataTable
            Dim eslah As Integer = 0
            Dim s1 As Integer = 0

            ' The id of the fiscal year starting on the first day of year sal - 1 goes into s1,
            ' and the id for sal - 2 goes into eslah. For sal = 1400 the compared strings are
            ' '1399/01/01' and '1398/01/01'. An id stays 0 when no year matches. This local s1 is
            ' unrelated to the s1 filter text used in dg_show.
            dt = objDbfunctions.FunQry(" select code from sal_mali where shoro='" & (sal - 1).ToString & "/01/01' and code_a='" & sqlStr(set_data.code_a) & "'  and code_sh='" & sqlStr(set_data.code_sh) & "' and code_b='" & sqlStr(set_data.code_b) & "' and code_da='" & sqlStr(set_data.code_da) & "' and code_dy='" & sqlStr(set_data.code_dy) & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                s1 = Val(dt.Rows(0).Item(0).ToString)
            End If
            dt = objDbfunctions.FunQry(" select code from sal_mali where shoro='" & (sal - 2).ToString & "/01/01' and code_a='" & sqlStr(set_data.code_a) & "'  and code_sh='" & sqlStr(set_data.code_sh) & "' and code_b='" & sqlStr(set_data.code_b) & "' and code_da='" & sqlStr(set_data.code_da) & "' and code_dy='" & sqlStr(set_data.code_dy) & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                eslah = Val(dt.Rows(0).Item(0).ToString)
            End If

            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Column 6 is filled only when it reads 0, which includes blank or DBNull. The
                ' value comes from sanad as debit minus credit for year s1, excluding noe 1 and 2,
                ' for the parent row's account. Here the account codes go in as unquoted numbers
                ' via Val, unlike the quoted, trimmed strings in dg_show.
                If Val(DataGridView1.Rows(i).Cells(6).Value.ToString) = 0 Then

                    dt = objDbfunctions.FunQry("select sum(mab_bad)-sum (mab_bas) from sanad where noe<>'2' and noe<>'1' and code_a='" & sqlStr(set_data.code_a) & "'  and code_sh='" & sqlStr(set_data.code_sh) & "' and code_b='" & sqlStr(set_data.code_b) & "' and code_da='" & sqlStr(set_data.code_da) & "' and code_dy='" & sqlStr(set_data.code_dy) & "' and salmali=" & s1 & " and code_g=" & Val(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(8).Value.ToString) & "  and code_k=" & Val(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(9).Value.ToString) & "  and code_m=" & Val(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(10).Value.ToString) & "  and code_t=" & Val(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(11).Value.ToString) & "  and code_t2=" & Val(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(12).Value.ToString) & " ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        ' A SUM over no rows still returns one row holding NULL, which Val reads
                        ' as 0, so a year with no entries writes 0. The amount is shown in
                        ' thousands: 12,345,600 gives 12345.6, which rounds to 12346. Math.Round
                        ' rounds halves to even, so 2,500 gives 2.
                        DataGridView1.Rows(i).Cells(6).Value = Math.Round(Val(dt.Rows(0).Item(0).ToString) / 1000)
                    End If

                End If
                ' Column 8 is filled from the amended running-cost budget (mab_motamem) of the year two
                ' back, also in thousands.
                If Val(DataGridView1.Rows(i).Cells(8).Value.ToString) = 0 Then

                    ' When no budget row exists for year eslah, the query returns no rows and
                    ' column 8 keeps its 0.
                    dt = objDbfunctions.FunQry("select mab_motamem from budje_pishnahadi_hazinejari where  code_a='" & sqlStr(set_data.code_a) & "'  and code_sh='" & sqlStr(set_data.code_sh) & "' and code_b='" & sqlStr(set_data.code_b) & "' and code_da='" & sqlStr(set_data.code_da) & "' and code_dy='" & sqlStr(set_data.code_dy) & "' and salmali=" & eslah & " and code_g=" & Val(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(8).Value.ToString) & "  and code_k=" & Val(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(9).Value.ToString) & "  and code_m=" & Val(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(10).Value.ToString) & "  and code_t=" & Val(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(11).Value.ToString) & "  and code_t2=" & Val(Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow.Cells(12).Value.ToString) & " ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        DataGridView1.Rows(i).Cells(8).Value = Math.Round(Val(dt.Rows(0).Item(0).ToString) / 1000)
                    End If

                End If
                ' sabt2 runs for every row, whether or not either cell was changed above.
                sabt2(i)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value stays inside its SQL string literal; for example, a'b
    ''' becomes a''b. Nothing becomes an empty string. Numeric parts of the queries use Val instead.
    ''' </summary>
    Private Shared Function sqlStr(ByVal v As String) As String
        If v Is Nothing Then Return ""
        Return v.Replace("'", "''")
    End Function


End Class
