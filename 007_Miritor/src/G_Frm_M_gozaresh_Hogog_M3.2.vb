' Shows a payroll report grid for a chosen period and employment type. The people come from the
' selection form G_Frm_M_gozaresh_Hogog3. On load, the form reads the period and employment code
' from that form and calls frm_lode_aval to rebuild the columns. It then calls frm_lode to add one
' row per person and fill it through lode. Columns come from the active benefit, deduction and
' commitment definitions, with fixed total and tax columns between them. The methods share a
' hidden first row that holds each column's definition code, plus the column names built from a
' running index.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class G_Frm_M_gozaresh_Hogog_M3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The first row (index 0) is added hidden by frm_lode_aval and holds, per column, the numeric
    ''' code_makhfi of the definition behind a dynamic column, or 0 for most fixed columns; person
    ''' rows therefore start at index 1.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Period bounds kept as text; Load fills the month fields from combo box indexes, and
    ''' frm_lode_aval builds date_shoro and date_payan from the year and month it is given.
    ''' </summary>
    Private mah_ta, sal_ta, mah_as, sal_as, date_shoro, date_payan As String
    Private code_estakhdam As Integer
    ''' <summary>
    ''' Name of the benefit column titled "کارکرد موثر", such as "M5"; it is set only when that
    ''' benefit is found and is not cleared when the columns are rebuilt, so it can keep a name from
    ''' an earlier build.
    ''' </summary>
    Private column_karkard_moaser As String
    ''' <summary>
    ''' Set to True by every call of frm_lode; nothing in this class sets it back.
    ''' </summary>
    Public mohasebe_hogog As Boolean
    ''' <summary>
    ''' Rebuilds all columns for one employment type and period, in this order: code and name, one
    ''' column per benefit, fixed benefit and tax totals, one per deduction, deduction totals, one
    ''' per commitment, and final totals. It must run before frm_lode, which adds rows under the
    ''' hidden row created here. The parameters sal_as, sal_ta, mah_as and mah_ta shadow the fields
    ''' of the same names, so the padding below changes only the local copies.
    ''' </summary>
    Public Sub frm_lode_aval(ByVal sal_as As String, ByVal sal_ta As String, ByVal mah_as As String, ByVal mah_ta As String, ByVal code_estakhdam_in As Integer, Optional ByVal code_p As String = "")

        code_estakhdam = code_estakhdam_in


        ' Pads single-digit months so the built dates have a fixed width, e.g. "3" becomes "03"
        ' while "11" is left as is.
        If Val(mah_as) < 10 Then mah_as = "0" + mah_as
        If Val(mah_ta) < 10 Then mah_ta = "0" + mah_ta

        Me.date_shoro = Trim(Trim(sal_as.ToString) + "/" + Trim(mah_as.ToString) + "/01")

        ' Picks the last day of the end month: months 1 to 6 end on 31, month 12 on 29, and months
        ' 7 to 11 on 30; e.g. mah_ta "08" gives a date ending "/08/30".
        Select Case Val(mah_ta)
            Case Is < 7
                Me.date_payan = Trim(Trim(sal_ta.ToString) + "/" + Trim(mah_ta.ToString) + "/31")
            Case Is = 12
                Me.date_payan = Trim(Trim(sal_ta.ToString) + "/" + Trim(mah_ta.ToString) + "/29")
            Case Else
                Me.date_payan = Trim(Trim(sal_ta.ToString) + "/" + Trim(mah_ta.ToString) + "/30")
        End Select

        ' Each clear is wrapped so that a failure does not stop the rebuild; rows are cleared
        ' before columns.
        Try
            Me.DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
        Try
            Me.DataGridView1.Columns.Clear()
        Catch ex As Exception
        End Try

        ' When this form is already shown and nothing is listed on the selection form, the method
        ' stops here and leaves the grid with no columns at all.
        If G_Frm_M_gozaresh_Hogog3.DataGridView2.Rows.Count < 1 And Me.Visible = True Then Exit Sub


        ' j tracks the index of the next column to be added, so Rows(0).Cells(j) addresses the
        ' column just added; each Columns.Add must be matched by one j += 1, or later codes land
        ' in the wrong column.
        Dim j As Integer = 0
        Me.DataGridView1.Columns.Add("Column0", "کد پرسنل")
        Try
            Me.DataGridView1.Rows.Clear()
            ' Row 0 is added while only the code column exists and is then hidden; it carries the
            ' per-column codes written below.
            Me.DataGridView1.Rows.Add("0")
            Me.DataGridView1.Rows(0).Visible = False
        Catch ex As Exception
        End Try

        Me.DataGridView1.Rows(0).Cells(j).Value = 0
        j += 1
        Me.DataGridView1.Columns.Add("Column1", "نام و نام خانوادگی")
        Me.DataGridView1.Rows(0).Cells(j).Value = 0
        j += 1
        ' Freezing the name column keeps the code and name in view while the many amount columns
        ' scroll.
        Me.DataGridView1.Columns("Column1").Frozen = True
        Me.DataGridView1.Columns("Column0").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.Columns(0).Width = 70
        Me.DataGridView1.Columns(1).Width = 100
        Me.DataGridView1.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        Me.DataGridView1.Columns("Column1").SortMode = DataGridViewColumnSortMode.NotSortable
        Me.DataGridView1.Columns("Column0").SortMode = DataGridViewColumnSortMode.NotSortable
        Dim tbl_name_list As DataTable = New DataTable
        Dim tbl_name_list2 As DataTable = New DataTable
        ' Fetches the benefit definitions to show. For each benefit name under this employment
        ' type and the five scope codes from set_data, the subquery keeps only the highest
        ' code_makhfi whose effective year is before sal_ta, or equal to it with an effective
        ' month up to mah_ta. The outer filters require geyre_faal '0' and sabt '1'. Rows are
        ' ordered by the joined introduction row's sort column, then newest issue year and month
        ' first.
        tbl_name_list2 = objDbfunctions.FunQry("SELECT     p_av_mazaya_khososiat.code_makhfi , p_av_mazaya_khososiat.name_mazaya " & _
                                                      " FROM         p_av_moarefi_mazaya " & _
                                                      " RIGHT OUTER JOIN p_av_mazaya_khososiat " & _
                                                      " ON p_av_moarefi_mazaya.code_dy = p_av_mazaya_khososiat.code_dy AND p_av_moarefi_mazaya.code_da = p_av_mazaya_khososiat.code_da AND p_av_moarefi_mazaya.code_b = p_av_mazaya_khososiat.code_b AND p_av_moarefi_mazaya.code_sh = p_av_mazaya_khososiat.code_sh AND  " & _
                                                      " p_av_moarefi_mazaya.code_a = p_av_mazaya_khososiat.code_a AND p_av_moarefi_mazaya.name_mazaya = p_av_mazaya_khososiat.name_mazaya" & _
                                                      " where p_av_mazaya_khososiat.code_makhfi  IN  (SELECT  max(code_makhfi) FROM         p_av_mazaya_khososiat AS a  WHERE    code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  a.code_estekhdam=" & Val(code_estakhdam) & " and    a.name_mazaya = p_av_mazaya_khososiat.name_mazaya AND a.code_estekhdam = p_av_mazaya_khososiat.code_estekhdam     and ((a.sale_ejra<'" & Replace(sal_ta, "'", "''") & "' or  (a.sale_ejra= '" & Replace(sal_ta, "'", "''") & "'  and    a.mahe_ejra<='" & Val(mah_ta) & "' ))  )) and p_av_mazaya_khososiat.geyre_faal='0' and p_av_mazaya_khososiat.sabt='1'  " & _
                                                      " and p_av_mazaya_khososiat.code_a='" & set_data.code_a & "'  and p_av_mazaya_khososiat.code_sh='" & set_data.code_sh & "' and p_av_mazaya_khososiat.code_b='" & set_data.code_b & "' and p_av_mazaya_khososiat.code_da='" & set_data.code_da & "' and p_av_mazaya_khososiat.code_dy='" & set_data.code_dy & "'    ORDER BY p_av_moarefi_mazaya.sort,sale_sodor DESC, mahe_sodor DESC ", ClsFunction.DataType.DataTable)
        If tbl_name_list2.Rows.Count > 0 Then
            For I As Integer = 0 To tbl_name_list2.Rows.Count - 1
                ' Benefit columns are named "M" plus their grid index; e.g. with three benefits
                ' after the two fixed columns they become M2, M3 and M4, and the hidden row stores
                ' each one's code_makhfi.
                Me.DataGridView1.Columns.Add("M" & j, Trim(tbl_name_list2.Rows(I).Item(1).ToString))
                CType(Me.DataGridView1.Columns("M" & j), DataGridViewTextBoxColumn).MaxInputLength = 10
                Me.DataGridView1.Columns("M" & j).DefaultCellStyle.Format = "N0"
                Me.DataGridView1.Rows(0).Cells(j).Value = Val(tbl_name_list2.Rows(I).Item(0).ToString)
                ' The effective-work benefit shows two decimals instead of whole numbers, and its
                ' column name is kept for later lookup.
                If Trim(tbl_name_list2.Rows(I).Item(1).ToString) = "کارکرد موثر" Then
                    Me.column_karkard_moaser = "M" & j
                    Me.DataGridView1.Columns("M" & j).DefaultCellStyle.Format = "N2"
                End If
                Me.DataGridView1.Columns("M" & j).SortMode = DataGridViewColumnSortMode.NotSortable
                j += 1
            Next
        End If

        ' The fixed benefit-side total and tax columns follow the dynamic benefits; each gets 0 in
        ' the hidden row because it has no definition code.
        Me.DataGridView1.Columns.Add("sum_moavage", "معوقه")
        Me.DataGridView1.Columns("sum_moavage").SortMode = DataGridViewColumnSortMode.NotSortable
        Me.DataGridView1.Columns("sum_moavage").DefaultCellStyle.Format = "N0"
        Me.DataGridView1.Rows(0).Cells(j).Value = 0
        j += 1
        Me.DataGridView1.Columns.Add("sum_mazaya", "جمع مزایا")
        Me.DataGridView1.Columns("sum_mazaya").SortMode = DataGridViewColumnSortMode.NotSortable
        Me.DataGridView1.Columns("sum_mazaya").DefaultCellStyle.Format = "N0"
        Me.DataGridView1.Rows(0).Cells(j).Value = 0
        j += 1
        Me.DataGridView1.Columns.Add("bime_mashmol", "مشمول بیمه")
        Me.DataGridView1.Columns("bime_mashmol").SortMode = DataGridViewColumnSortMode.NotSortable
        Me.DataGridView1.Columns("bime_mashmol").DefaultCellStyle.Format = "N0"
        Me.DataGridView1.Rows(0).Cells(j).Value = 0
        j += 1
        Me.DataGridView1.Columns.Add("bime_mashmol_baznashastagi", "مشمول بازنشستگی")
        Me.DataGridView1.Columns("bime_mashmol_baznashastagi").SortMode = DataGridViewColumnSortMode.NotSortable
        Me.DataGridView1.Columns("bime_mashmol_baznashastagi").DefaultCellStyle.Format = "N0"
        Me.DataGridView1.Rows(0).Cells(j).Value = 0
        j += 1
        Me.DataGridView1.Columns.Add("maliat_mashmol", "مشمول مالیات")
        Me.DataGridView1.Columns("maliat_mashmol").SortMode = DataGridViewColumnSortMode.NotSortable
        Me.DataGridView1.Columns("maliat_mashmol").DefaultCellStyle.Format = "N0"
        Me.DataGridView1.Rows(0).Cells(j).Value = 0
        j += 1
        Me.DataGridView1.Columns.Add("maliat_mashmol_asli", "مشمول مالیات اصلی")
        Me.DataGridView1.Columns("maliat_mashmol_asli").SortMode = DataGridViewColumnSortMode.NotSortable
        Me.DataGridView1.Columns("maliat_mashmol_asli").DefaultCellStyle.Format = "N0"
        Me.DataGridView1.Rows(0).Cells(j).Value = 0
        j += 1
        Me.DataGridView1.Columns.Add("sum_mablag_maliat_gamli", "معوقه مالیات")
        Me.DataGridView1.Columns("sum_mablag_maliat_gamli").SortMode = DataGridViewColumnSortMode.NotSortable
        Me.DataGridView1.Columns("sum_mablag_maliat_gamli").DefaultCellStyle.Format = "N0"
        Me.DataGridView1.Rows(0).Cells(j).Value = 0
        j += 1
        Me.DataGridView1.Columns.Add("mablag_maliat", "مالیات")
        Me.DataGridView1.Columns("mablag_maliat").SortMode = DataGridViewColumnSortMode.NotSortable
        Me.DataGridView1.Columns("mablag_maliat").DefaultCellStyle.Format = "N0"
        Me.DataGridView1.Rows(0).Cells(j).Value = 0
        j += 1
        Me.DataGridView1.Columns.Add("mogarrymahaval", "مقرری ماه اول")
        Me.DataGridView1.Columns("mogarrymahaval").SortMode = DataGridViewColumnSortMode.NotSortable
        Me.DataGridView1.Columns("mogarrymahaval").DefaultCellStyle.Format = "N0"
        Me.DataGridView1.Rows(0).Cells(j).Value = 0
        j += 1

        Me.DataGridView1.Columns.Add("mogarrymahaval_gabl", "مقرری ماه اول قبلی")
        Me.DataGridView1.Columns("mogarrymahaval_gabl").SortMode = DataGridViewColumnSortMode.NotSortable
        Me.DataGridView1.Columns("mogarrymahaval_gabl").DefaultCellStyle.Format = "N0"
        Me.DataGridView1.Rows(0).Cells(j).Value = 0
        j += 1

        Dim tbl_name_list4 As DataTable = New DataTable
        ' Applies the same selection to deduction definitions: the latest code_makhfi per
        ' deduction name that is in effect by the end year and month, active and registered.
        tbl_name_list4 = objDbfunctions.FunQry("SELECT     p_av_kosorat_khososiat.code_makhfi , p_av_kosorat_khososiat.name_kosorat " & _
                                                      " FROM         p_av_moarefi_kosorat " & _
                                                      " RIGHT OUTER JOIN p_av_kosorat_khososiat " & _
                                                      " ON p_av_moarefi_kosorat.code_dy = p_av_kosorat_khososiat.code_dy AND p_av_moarefi_kosorat.code_da = p_av_kosorat_khososiat.code_da AND  " & _
                                                      " p_av_moarefi_kosorat.code_b = p_av_kosorat_khososiat.code_b AND p_av_moarefi_kosorat.code_sh = p_av_kosorat_khososiat.code_sh AND " & _
                                                      " p_av_moarefi_kosorat.code_a = p_av_kosorat_khososiat.code_a AND p_av_moarefi_kosorat.name_kosorat = p_av_kosorat_khososiat.name_kosorat" & _
                                                      " where p_av_kosorat_khososiat.code_makhfi  IN  (SELECT  max(code_makhfi) FROM         p_av_kosorat_khososiat AS a " & _
                                                      " WHERE   a.code_estekhdam=" & Val(code_estakhdam) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and    a.name_kosorat = p_av_kosorat_khososiat.name_kosorat AND a.code_estekhdam = p_av_kosorat_khososiat.code_estekhdam     and ((a.sale_ejra<'" & Replace(sal_ta, "'", "''") & "' or  (a.sale_ejra= '" & Replace(sal_ta, "'", "''") & "'  and    a.mahe_ejra<='" & Val(mah_ta) & "' ))  )) and p_av_kosorat_khososiat.geyre_faal='0' and p_av_kosorat_khososiat.sabt='1'   " & _
                                                      " and p_av_kosorat_khososiat.code_a='" & set_data.code_a & "'  and p_av_kosorat_khososiat.code_sh='" & set_data.code_sh & "' and p_av_kosorat_khososiat.code_b='" & set_data.code_b & "' and p_av_kosorat_khososiat.code_da='" & set_data.code_da & "' and p_av_kosorat_khososiat.code_dy='" & set_data.code_dy & "'   ORDER BY p_av_moarefi_kosorat.sort,sale_sodor DESC, mahe_sodor DESC ", ClsFunction.DataType.DataTable)

        If tbl_name_list4.DefaultView.Count > 0 Then
            For I As Integer = 0 To tbl_name_list4.DefaultView.Count - 1
                ' Deduction columns are prefixed "o" plus their grid index, so the count continues
                ' after the fixed benefit-side columns.
                Me.DataGridView1.Columns.Add("o" & j, Trim(tbl_name_list4.DefaultView(I).Item(1).ToString))
                CType(Me.DataGridView1.Columns("o" & j), DataGridViewTextBoxColumn).MaxInputLength = 10
                Me.DataGridView1.Columns("o" & j).DefaultCellStyle.Format = "N0"
                Me.DataGridView1.Rows(0).Cells(j).Value = Val(tbl_name_list4.DefaultView(I).Item(0).ToString)
                Me.DataGridView1.Columns("o" & j).SortMode = DataGridViewColumnSortMode.NotSortable
                j += 1
            Next
        End If
        Dim ddatatable As New DataTable

        Dim code_p_in As String = ""
        If Me.Visible = False Then code_p_in = "  code_girande='" & code_p & "' and "
        Dim code_p_in2 As String = ""

        If Miritor.G_Frm_M_gozaresh_Hogog3.Visible Then
            For I As Integer = 0 To Miritor.G_Frm_M_gozaresh_Hogog3.DataGridView2.Rows.Count - 1
                If code_p_in2 = "" Then code_p_in2 = Trim(Miritor.G_Frm_M_gozaresh_Hogog3.DataGridView2.Rows(I).Cells(0).Value.ToString) Else code_p_in2 = code_p_in2 + "," + Trim(Miritor.G_Frm_M_gozaresh_Hogog3.DataGridView2.Rows(I).Cells(0).Value.ToString)
            Next

        End If

        Me.DataGridView1.Columns.Add("sum_moavage_k", "معوقه")
        Me.DataGridView1.Columns("sum_moavage_k").SortMode = DataGridViewColumnSortMode.NotSortable
        Me.DataGridView1.Columns("sum_moavage_k").DefaultCellStyle.Format = "N0"
        Me.DataGridView1.Rows(0).Cells(j).Value = 0
        j += 1
        ' Unlike the earlier fixed columns, sum_kosorat gets no value in the hidden row, so that
        ' cell stays empty; j is still advanced to keep the index in step.
        Me.DataGridView1.Columns.Add("sum_kosorat", "جمع کسورات")
        Me.DataGridView1.Columns("sum_kosorat").DefaultCellStyle.Format = "N0"
        Me.DataGridView1.Columns("sum_kosorat").SortMode = DataGridViewColumnSortMode.NotSortable
        j += 1

        Dim tbl_name_list6 As DataTable = New DataTable
        ' Applies the same selection again to commitment definitions, whose columns are prefixed
        ' "t".
        tbl_name_list6 = objDbfunctions.FunQry("SELECT     p_av_taahodat_khososiat.code_makhfi , p_av_taahodat_khososiat.name_taahodat " & _
                                                      " FROM         p_av_moarefi_taahodat " & _
                                                      " RIGHT OUTER JOIN p_av_taahodat_khososiat " & _
                                                      " ON p_av_moarefi_taahodat.code_dy = p_av_taahodat_khososiat.code_dy AND p_av_moarefi_taahodat.code_da = p_av_taahodat_khososiat.code_da AND  " & _
                                                      " p_av_moarefi_taahodat.code_b = p_av_taahodat_khososiat.code_b AND p_av_moarefi_taahodat.code_sh = p_av_taahodat_khososiat.code_sh AND " & _
                                                      " p_av_moarefi_taahodat.code_a = p_av_taahodat_khososiat.code_a AND p_av_moarefi_taahodat.name_taahodat = p_av_taahodat_khososiat.name_taahodat" & _
                                                      " where p_av_taahodat_khososiat.code_makhfi  IN  (SELECT  max(code_makhfi) FROM         p_av_taahodat_khososiat AS a  WHERE   a.code_estekhdam=" & Val(code_estakhdam) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and    a.name_taahodat = p_av_taahodat_khososiat.name_taahodat AND a.code_estekhdam = p_av_taahodat_khososiat.code_estekhdam     and ((a.sale_ejra<'" & Replace(sal_ta, "'", "''") & "' or  (a.sale_ejra= '" & Replace(sal_ta, "'", "''") & "'  and    a.mahe_ejra<='" & Val(mah_ta) & "' ))  )) and p_av_taahodat_khososiat.geyre_faal='0' and p_av_taahodat_khososiat.sabt='1' " & _
                                                      " and p_av_taahodat_khososiat.code_a='" & set_data.code_a & "'  and p_av_taahodat_khososiat.code_sh='" & set_data.code_sh & "' and p_av_taahodat_khososiat.code_b='" & set_data.code_b & "' and p_av_taahodat_khososiat.code_da='" & set_data.code_da & "' and p_av_taahodat_khososiat.code_dy='" & set_data.code_dy & "'    " & _
                                                      " ORDER BY p_av_moarefi_taahodat.sort,sale_sodor DESC, mahe_sodor DESC ", ClsFunction.DataType.DataTable)
        If tbl_name_list6.DefaultView.Count > 0 Then
            For I As Integer = 0 To tbl_name_list6.DefaultView.Count - 1
                Me.DataGridView1.Columns.Add("t" & j, Trim(tbl_name_list6.DefaultView(I).Item(1).ToString))
                CType(Me.DataGridView1.Columns("t" & j), DataGridViewTextBoxColumn).MaxInputLength = 10
                Me.DataGridView1.Rows(0).Cells(j).Value = Val(tbl_name_list6.DefaultView(I).Item(0).ToString)
                Me.DataGridView1.Columns("t" & j).DefaultCellStyle.Format = "N0"
                Me.DataGridView1.Columns("t" & j).SortMode = DataGridViewColumnSortMode.NotSortable
                j += 1
            Next
        End If
        ' Like sum_kosorat, these final columns leave the hidden-row cell empty;
        ' maliayat_azafekari is added hidden and without a j step because nothing is added after
        ' it.
        Me.DataGridView1.Columns.Add("sum_tahodatt", "جمع تعهدات")
        Me.DataGridView1.Columns("sum_tahodatt").DefaultCellStyle.Format = "N0"
        Me.DataGridView1.Columns("sum_tahodatt").SortMode = DataGridViewColumnSortMode.NotSortable
        j += 1
        Me.DataGridView1.Columns.Add("sum_daryafti", "خالص پرداختی")
        Me.DataGridView1.Columns("sum_daryafti").DefaultCellStyle.Format = "N0"
        Me.DataGridView1.Columns("sum_daryafti").SortMode = DataGridViewColumnSortMode.NotSortable
        j += 1
        Me.DataGridView1.Columns.Add("maliayat_azafekari", "مالیات اضافه کاری")
        Me.DataGridView1.Columns("maliayat_azafekari").DefaultCellStyle.Format = "N0"
        Me.DataGridView1.Columns("maliayat_azafekari").SortMode = DataGridViewColumnSortMode.NotSortable
        Me.DataGridView1.Columns("maliayat_azafekari").Visible = False
    End Sub

    ''' <summary>
    ''' Adds the person rows under the hidden row, then calls lode to fill them. When the selection
    ''' form is shown and no code is passed, it adds one row per listed person plus a "جمع" total
    ''' row. Otherwise it replaces the single person row at index 1 with the given code and name.
    ''' Both branches set the Tags of the code and name cells to 0.
    ''' </summary>
    Public Function frm_lode(ByVal code_p As String, ByVal name_p As String, ByVal sal_in As String, ByVal mah_in As String, ByVal code_estakhdam_in As Integer, ByVal olaviat As Integer) As Boolean
        mohasebe_hogog = True
        If Miritor.G_Frm_M_gozaresh_Hogog3.Visible And code_p = "" Then

            ' Any exception while adding rows or inside lode is swallowed, so a failure leaves
            ' whatever rows were added up to that point.
            Try

                For I As Integer = 0 To Miritor.G_Frm_M_gozaresh_Hogog3.DataGridView2.Rows.Count - 1
                    ' Uses I + 1 because index 0 is the hidden code row; e.g. the third listed
                    ' person (I = 2) lands at index 3.
                    Me.DataGridView1.Rows.Add(Trim(Miritor.G_Frm_M_gozaresh_Hogog3.DataGridView2.Rows(I).Cells(0).Value.ToString), Trim(Miritor.G_Frm_M_gozaresh_Hogog3.DataGridView2.Rows(I).Cells(1).Value.ToString))
                    Me.DataGridView1.Rows(I + 1).Cells(0).Tag = 0
                    Me.DataGridView1.Rows(I + 1).Cells(1).Tag = 0
                Next
                Me.DataGridView1.Rows.Add("جمع", "")
                Call lode()
            Catch ex As Exception

            End Try
        Else
            Try
                ' Removes the earlier person row at index 1 if there is one; when only the hidden
                ' row exists, the exception is ignored and the new row becomes index 1.
                Me.DataGridView1.Rows.RemoveAt(1)
            Catch ex As Exception
            End Try
            Me.DataGridView1.Rows.Add(code_p, name_p)
            Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 1).Cells(0).Tag = 0
            Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 1).Cells(1).Tag = 0
            Call lode()
        End If

    End Function

    ''' <summary>
    ''' Shows the three toolstrip labels only when set_narmafzar.NoeMali is 3, then reads the period
    ''' and employment code from the selection form. It then builds the columns, the rows and the
    ''' values, in that order.
    ''' </summary>
    Private Sub Form_M_Mohasebe_Hogog_M_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.ToolStripLabel1.Visible = False
        Me.ToolStripLabel2.Visible = False
        Me.ToolStripLabel5.Visible = False
        If set_narmafzar.NoeMali = 3 Then
            Me.ToolStripLabel1.Visible = True
            Me.ToolStripLabel2.Visible = True
            Me.ToolStripLabel5.Visible = True
        End If
        Try
            Me.DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try

        Dim dataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        dataGridViewCellStyle1.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1


        Me.sal_as = G_Frm_M_gozaresh_Hogog3.t1.Text
        ' The combo index is zero-based, so adding 1 gives the month number, e.g. index 6 gives 7;
        ' the Integer is stored as text in the String field.
        Me.mah_as = G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1
        Me.sal_ta = G_Frm_M_gozaresh_Hogog3.t2.Text
        Me.mah_ta = G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1
        ' Val yields 0 for empty or non-numeric text, so in that case the employment code becomes
        ' 0.
        Me.code_estakhdam = Val(G_Frm_M_gozaresh_Hogog3.te1.Text)
        Me.frm_lode_aval(Trim(Me.sal_as), Trim(Me.sal_ta), Trim(Me.mah_as), Trim(Me.mah_ta), Me.code_estakhdam)

        ' Passing an empty code makes frm_lode take the selection form's list of people when that
        ' form is visible.
        Me.frm_lode("", "", Trim(Me.sal_as), Trim(Me.mah_as), Me.code_estakhdam, 0)
        Me.lode()
    End Sub

    ''' <summary>
    ''' Returns the month padded to two digits, e.g. "4" gives "04" and "10" stays "10"; the padded
    ''' value is rebuilt from Val, so " 4" also gives "04".
    ''' </summary>
    Private Function set_mah(ByVal mah As String) As String
        set_mah = mah
        If Val(mah) < 10 Then set_mah = "0" & Val(mah)
    End Function

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

End Class
