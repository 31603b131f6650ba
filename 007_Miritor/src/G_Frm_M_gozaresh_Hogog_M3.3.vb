' Builds a payroll report grid for one employment code over a chosen month range. First the
' temporary table is emptied for the current company keys and refilled month by month from the
' table function. Then every person row and value column is filled from that table, matched by
' column header and type prefix; bonus and mission columns take extra data from other tables.
' Last, a totals row is written and empty columns are hidden. The temp table must be refilled
' before the cell queries run, and those queries also rely on the fields sal_as, mah_as, sal_ta,
' mah_ta and code_estakhdam.
Partial Public Class G_Frm_M_gozaresh_Hogog_M3
    Inherits System.Windows.Forms.Form


    Sub lode()
        ' Columns 0 and 1 are never filled as values: column 0 holds the person code used as
        ' code_p, and value columns start at index 2.
        If DataGridView1.Rows.Count < 1 Or DataGridView1.Columns.Count < 3 Then Exit Sub

        Dim dt As DataTable
        Dim daryafti1, daryafti_jadval As Double

        ' The temporary table's rows of the current company keys are emptied first so they hold only
        ' the chosen period; months from an earlier run would otherwise be summed again.
        objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

        ' Each bound is a year/month/20 string built from the other form's year box and month
        ' combo, with the combo index made 1-based for set_mah. Later, Mid reads the year at
        ' characters 1-4 and the month at 6-7, so a four-digit year and a two-character month are
        ' expected.
        Dim mah_as_shamsi As String = G_Frm_M_gozaresh_Hogog3.t1.Text & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1) & "/20"
        Dim mah_ta_shamsi As String = G_Frm_M_gozaresh_Hogog3.t2.Text & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1) & "/20"
        Dim dif As Integer
        ' The comparison is done on strings, so it orders the bounds correctly only while both
        ' keep the same fixed-width layout. If the end comes before the start, nothing is inserted
        ' and the cell sums read an emptied table.
        If mah_ta_shamsi >= mah_as_shamsi Then
            ' The month count is taken from the Gregorian equivalents of both bounds. The loop
            ' runs dif+1 times so that both end months are included; for example, dif 2 loads
            ' three months.
            dif = DateDiff(DateInterval.Month, CDate(shamsi_to_miliadi.tabdil(mah_as_shamsi)), CDate(shamsi_to_miliadi.tabdil(mah_ta_shamsi)))
            If dif > -1 Then
                For IK As Integer = 0 To dif
                    ' Each pass copies one month's rows for the employment code typed in te1 into
                    ' the temp table, with the year and month cut from the current mah_as_shamsi.
                    objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "' ," & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "," & Val(Mid(mah_as_shamsi, 1, 4)) & " ," & Val(Mid(mah_as_shamsi, 6, 2)) & " ) where code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(Mid(mah_as_shamsi, 1, 4)) & " and mah_jari=" & Val(Mid(mah_as_shamsi, 6, 2)) & " ", ClsFunction.DataType.DataTable)
                    ' The bound moves forward through Gregorian dates: convert, add one month,
                    ' convert back, so the next pass reads the following Shamsi month.
                    Dim mah_bad As Date = DateAdd(DateInterval.Month, 1, CDate(shamsi_to_miliadi.tabdil(mah_as_shamsi)))
                    mah_as_shamsi = MiladiToShamsi.tabdil(mah_bad.Year, mah_bad.Month, mah_bad.Day)
                Next IK
            End If
        End If

        dt = New DataTable
        daryafti1 = 0
        daryafti_jadval = 0

        If DataGridView1.Rows.Count > 2 And DataGridView1.ColumnCount > 2 Then

            ' Rows 1 to Count-2 are person rows. Row 0 and the last row are skipped, and the last
            ' row receives the column totals later on.
            For ROW As Integer = 1 To DataGridView1.Rows.Count - 2
                ' This value is declared once per row, so the mission amount found in one column
                ' carries over to the columns after it in the same row.
                Dim mogarrymamooriat_ghabl As Double = 0

                For COL As Integer = 2 To DataGridView1.Columns.Count - 1
                    Dim eydi As Double = 0

                    If Trim(DataGridView1.Columns(COL).HeaderText) = "علی الحساب" Then
                        Dim daryafti_alihesab As Integer = 0
                    End If


                    'mablaghe kole eydi o padash

                    If Trim(DataGridView1.Columns(COL).HeaderText) = "عیدی و پاداش" Then

                        Dim daryafti_eydi As Integer = 0

                        Dim DT_EYDI As New DataTable

                        ' The bonus is the Mablag of the first row whose registered header
                        ' (sabt='1') falls in the range. The range test compares years first and
                        ' looks at months only on the boundary years; for example, 1402/11 to
                        ' 1403/02 accepts 1402/12 but not 1402/10.
                        DT_EYDI = objDbfunctions.FunQry("select Maliayat,Mablag from p_M_Mohasebe_Eydi  where code_p=N'" & SqlText(Trim(DataGridView1.Rows(ROW).Cells(0).Value.ToString)) & "'  and Id In (select Id from p_M_Mohasebe_EydiSarbarg where  code_estakhdam='" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "' and ((sal_jari>" & Val(sal_as) & " or  (sal_jari=" & Val(sal_as) & " and  mah_jari>=" & Val(mah_as) & ")) and (sal_jari<" & Val(sal_ta) & " or  (sal_jari=" & Val(sal_ta) & " and  mah_jari<=" & Val(mah_ta) & ") ) )    and sabt ='1')", ClsFunction.DataType.DataTable)
                        If DT_EYDI.Rows.Count > 0 Then
                            daryafti_eydi = CInt(Val(DT_EYDI.Rows(0).Item(1).ToString))
                        End If

                        ' The temp-table sum for this column is added to the bonus. The header
                        ' text must equal name_amalkar, and the first letter of the column Name
                        ' must begin noe_amalkar.
                        dt = objDbfunctions.FunQry(" select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow where name_amalkar=N'" & SqlText(Trim(DataGridView1.Columns(COL).HeaderText.ToString)) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code_p=N'" & SqlText(Trim(DataGridView1.Rows(ROW).Cells(0).Value.ToString)) & "' and code_estakhdam=" & Val(code_estakhdam) & "   and noe_amalkar like '" & SqlText(Mid(Trim(DataGridView1.Columns(COL).Name.ToString), 1, 1)) & "%' and ((sal_jari>" & Val(sal_as) & " or  (sal_jari=" & Val(sal_as) & " and  mah_jari>=" & Val(mah_as) & ")) and (sal_jari<" & Val(sal_ta) & " or  (sal_jari=" & Val(sal_ta) & " and  mah_jari<=" & Val(mah_ta) & ") ) )", ClsFunction.DataType.DataTable)
                        ' When no rows match, SUM gives NULL, whose text Val turns into 0. CInt
                        ' then rounds the total to a whole number.
                        If dt.Rows.Count > 0 Then daryafti_eydi = CInt(daryafti_eydi + Val(dt.Rows(0).Item(0).ToString))

                        DataGridView1.Rows(ROW).Cells(COL).Value = daryafti_eydi

                        ' The bonus total is also kept in cell 1's Tag, and cell 0's Tag is reset
                        ' to 0.
                        DataGridView1.Rows(ROW).Cells(0).Tag = 0
                        DataGridView1.Rows(ROW).Cells(1).Tag = daryafti_eydi

                        eydi += daryafti_eydi

                    Else

                        ' Every other column gets the plain temp-table sum, matched by the same
                        ' header, prefix and range rules.
                        dt = objDbfunctions.FunQry(" select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow where name_amalkar=N'" & SqlText(Trim(DataGridView1.Columns(COL).HeaderText.ToString)) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code_p=N'" & SqlText(Trim(DataGridView1.Rows(ROW).Cells(0).Value.ToString)) & "' and code_estakhdam=" & Val(code_estakhdam) & "   and noe_amalkar like '" & SqlText(Mid(Trim(DataGridView1.Columns(COL).Name.ToString), 1, 1)) & "%' and ((sal_jari>" & Val(sal_as) & " or  (sal_jari=" & Val(sal_as) & " and  mah_jari>=" & Val(mah_as) & ")) and (sal_jari<" & Val(sal_ta) & " or  (sal_jari=" & Val(sal_ta) & " and  mah_jari<=" & Val(mah_ta) & ") ) )", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                            DataGridView1.Rows(ROW).Cells(COL).Value = Val(dt.Rows(0).Item(0).ToString)
                            eydi += Val(dt.Rows(0).Item(0).ToString)
                        End If
                    End If

                    ' These lines make sure both Tags hold a number once any column of the row has
                    ' been processed.
                    If DataGridView1.Rows(ROW).Cells(1).Tag = Nothing Then
                        DataGridView1.Rows(ROW).Cells(1).Tag = 0
                    End If
                    If DataGridView1.Rows(ROW).Cells(0).Tag = Nothing Then
                        DataGridView1.Rows(ROW).Cells(0).Tag = 0
                    End If

                    ' When NoeMali is 1, the mission column is overwritten with travel cost plus
                    ' both lodging amounts from p_M_Mamoriyat for the period, which replaces the
                    ' temp-table value.
                    If Trim(DataGridView1.Columns(COL).HeaderText) = "حق ماموریت" And set_narmafzar.NoeMali = 1 Then
                        Dim dtMoamoriyat As New DataTable
                        dtMoamoriyat = objDbfunctions.FunQry("select sum(HazineSafar+MabBaBeytote+MabBedonBeytote)  from p_M_Mamoriyat where code_p='" & SqlText(Trim(DataGridView1.Rows(ROW).Cells(0).Value.ToString)) & " '     and  ((sal_jari>" & Val(sal_as) & " or  (sal_jari=" & Val(sal_as) & " and  mah_jari>=" & Val(mah_as) & ")) and (sal_jari<" & Val(sal_ta) & " or  (sal_jari=" & Val(sal_ta) & " and  mah_jari<=" & Val(mah_ta) & ") ) )  ", ClsFunction.DataType.DataTable)
                        If dtMoamoriyat.Rows.Count > 0 Then
                            mogarrymamooriat_ghabl = Val(dtMoamoriyat.Rows(0).Item(0).ToString)
                        Else
                            mogarrymamooriat_ghabl = 0
                        End If
                        DataGridView1.Rows(ROW).Cells(COL).Value = mogarrymamooriat_ghabl
                    End If


                    ' The benefit-total and net-payment columns gain the row's mission amount.
                    ' Nothing is added if the mission column comes after them in column order.
                    If Trim(DataGridView1.Columns(COL).HeaderText) = "جمع مزایا" Then
                        DataGridView1.Rows(ROW).Cells(COL).Value = Val(DataGridView1.Rows(ROW).Cells(COL).Value) + mogarrymamooriat_ghabl
                    End If

                    If Trim(DataGridView1.Columns(COL).HeaderText) = "خالص پرداختی" Then
                        DataGridView1.Rows(ROW).Cells(COL).Value = Val(DataGridView1.Rows(ROW).Cells(COL).Value) + mogarrymamooriat_ghabl
                    End If
                Next
            Next




            ' In the second pass, each value column is summed over the person rows and the result
            ' is written into the last row.
            For COL As Integer = 2 To DataGridView1.Columns.Count - 1
                Dim sum As Double
                sum = 0
                For ROW As Integer = 1 To DataGridView1.Rows.Count - 2


                    sum = sum + Val(DataGridView1.Rows(ROW).Cells(COL).Value)
                Next
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(COL).Value = sum

                ' A column is hidden when its total is 0, except sum_daryafti. mogarrymahaval_gabl
                ' and maliat_mashmol_asli are hidden whatever their total.
                If (sum = 0 And Not Trim(DataGridView1.Columns(COL).Name) = "sum_daryafti") Or Trim(DataGridView1.Columns(COL).Name) = "mogarrymahaval_gabl" Or Trim(DataGridView1.Columns(COL).Name) = "maliat_mashmol_asli" Then
                    DataGridView1.Columns(COL).Visible = False
                End If
            Next

            ' When there is no current row, the first statement throws and the Catch absorbs it.
            ' In that case the colouring line is skipped, so the totals row keeps its default
            ' colour.
            Try
                DataGridView1.CurrentRow.Selected = False
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = System.Drawing.SystemColors.InactiveCaptionText
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; for example,
    ''' O'Neil becomes O''Neil. Nothing is returned unchanged.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' SplashScreen1 is shown modally with noe set to 1 and is disposed once its dialog closes.
        SplashScreen1.noe = 1
        SplashScreen1.ShowDialog()
        SplashScreen1.Dispose()
    End Sub
End Class
