' Builds a payroll-style report grid in DataGridView1 for a set of employees and one year and
' month, with columns for benefits, fixed tax and insurance items, deductions, outstanding loans,
' loan types and commitments. Most of these columns come from definition views filtered by the
' current set_data codes. A hidden first row holds a value per column, such as a loan number or a
' loan-type priority. The middle rows are the employees listed in
' G_Frm_M_gozaresh_Hogog01a.DataGridView2, and the last row holds column totals. Each employee
' cell is filled by its own query against p_M_Mohasebe_Moavage_showFu. CodeListSql turns a comma
' list of codes into a numeric SQL IN list for the loan query.
Imports calriro
Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds DataGridView1 from nothing on every call. It reads the year (t1), the month (c1
    ''' index + 1) and the employment code (te1) from G_Frm_M_gozaresh_Hogog01a, so that form's
    ''' controls must be set before the call. It also leaves lists of SQL string literals in the
    ''' NameMazaya, NameKoSorat and NameTaahodat fields.
    ''' </summary>
    Sub LodeMovage()
        ' Rows are cleared before columns, and any exception from either clear is ignored so the
        ' rebuild still runs.
        Try
            DataGridView1.Rows.Clear()


        Catch ex As Exception
        End Try


        Try
            DataGridView1.Columns.Clear()

        Catch ex As Exception

        End Try

        Dim i_j, i_m, i_k, i_t, i_v As Integer

        ' The method stops only when there are no employees and this form is showing. When the
        ' form is hidden, the columns are still built.
        If G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows.Count < 1 And Me.Visible = True Then
            Exit Sub
        End If

        ' Until the sum_kosorat step, shomare_ab equals the index the next added column will get.
        ' It is used both to address that column's cell in row 0 and to give column names such as
        ' M5 or o12 a unique suffix.
        Dim shomare_ab As Integer
        shomare_ab = 0
        DataGridView1.Columns.Add("Column0", "کد پرسنل")

        Try
            DataGridView1.Rows.Clear()
            ' Row 0 is a hidden carrier row. Its cell in each column holds 0 or, for loan and
            ' loan-type columns, the loan number or priority. Employee rows therefore start at
            ' index 1.
            DataGridView1.Rows.Add(New String() {"0"})
            DataGridView1.Rows(0).Visible = False
        Catch ex As Exception
        End Try
        DataGridView1.Rows(0).Cells(shomare_ab).Value = 0
        shomare_ab = shomare_ab + 1

        DataGridView1.Columns.Add("Column1", "نام و نام خانوادگی")
        DataGridView1.Rows(0).Cells(shomare_ab).Value = 0
        shomare_ab = shomare_ab + 1


        ' Freezing Column1 also keeps Column0 to its left fixed, so the code and name stay in view
        ' while the user scrolls across the many amount columns.
        DataGridView1.Columns("Column1").Frozen = True

        DataGridView1.Columns("Column0").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(0).Width = 70
        DataGridView1.Columns(1).Width = 100

        DataGridView1.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.Columns("Column1").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("Column0").SortMode = DataGridViewColumnSortMode.NotSortable



        Dim dt_mazaya As New DataTable
        Dim dt_mazaya_mahane As New DataTable
        ' Loads benefit definitions for the current set_data keys in olaviat order, minus one
        ' named item. This order becomes the order of the benefit columns.
        dt_mazaya = objDbfunctions.FunQry("select * from p_av_moarefi_mazaya where name_mazaya<>N'کارکرد موثر'   and code_a='" & set_data.code_a & "'  and code_sh='" & _
        set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by olaviat  ", ClsFunction.DataType.DataTable)

        ' Builds a comma-separated list of N'...' literals. For benefits A and B the result is
        ' N'A',N'B'.
        NameMazaya = ""
        If dt_mazaya.Rows.Count > 0 Then


            i_m = 0


            For i_m = 0 To dt_mazaya.Rows.Count - 1

                If NameMazaya = "" Then
                    NameMazaya = "N'" & Trim(dt_mazaya.Rows(i_m)("name_mazaya").ToString) & "'"
                Else
                    NameMazaya = NameMazaya & ",N'" & Trim(dt_mazaya.Rows(i_m)("name_mazaya").ToString) & "'"

                End If
                ' The M prefix matters later, because each cell query keeps only noe_amalkar
                ' values that start with the first letter of the column name.
                DataGridView1.Columns.Add("M" & shomare_ab, Trim(dt_mazaya.Rows(i_m)("name_mazaya").ToString))


                ' Columns.Add(name, header) creates a DataGridViewTextBoxColumn, so this cast
                ' succeeds and the user can enter at most 10 characters.
                DirectCast(DataGridView1.Columns("M" & shomare_ab), DataGridViewTextBoxColumn).MaxInputLength = 10
                DataGridView1.Columns("M" & shomare_ab).DefaultCellStyle.Format = "N0"
                DataGridView1.Columns("M" & shomare_ab).SortMode = DataGridViewColumnSortMode.NotSortable


                shomare_ab = shomare_ab + 1

            Next

        End If

        ' The net-pay step finds this column and sum_kosorat by their header text, not by their
        ' names.
        DataGridView1.Columns.Add("sum_mazaya", "جمع مزایا")
        DataGridView1.Columns("sum_mazaya").SortMode = DataGridViewColumnSortMode.NotSortable

        DataGridView1.Columns("sum_mazaya").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(shomare_ab).Value = 0

        shomare_ab = shomare_ab + 1

        DataGridView1.Columns.Add("bime_mashmol", "مشمول بیمه")
        DataGridView1.Columns("bime_mashmol").SortMode = DataGridViewColumnSortMode.NotSortable

        DataGridView1.Columns("bime_mashmol").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(shomare_ab).Value = 0

        shomare_ab = shomare_ab + 1

        DataGridView1.Columns.Add("bime_mashmol_baznashastagi", "مشمول بازنشستگی")
        DataGridView1.Columns("bime_mashmol_baznashastagi").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("bime_mashmol_baznashastagi").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(shomare_ab).Value = 0

        shomare_ab = shomare_ab + 1

        DataGridView1.Columns.Add("maliat_mashmol", "مشمول مالیات")
        DataGridView1.Columns("maliat_mashmol").SortMode = DataGridViewColumnSortMode.NotSortable

        DataGridView1.Columns("maliat_mashmol").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(shomare_ab).Value = 0

        shomare_ab = shomare_ab + 1

        DataGridView1.Columns.Add("maliat_mashmol_asli", "مشمول مالیات اصلی")
        DataGridView1.Columns("maliat_mashmol_asli").SortMode = DataGridViewColumnSortMode.NotSortable

        DataGridView1.Columns("maliat_mashmol_asli").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(shomare_ab).Value = 0

        shomare_ab = shomare_ab + 1

        DataGridView1.Columns.Add("sum_mablag_maliat_gamli", "معوقه مالیات")
        DataGridView1.Columns("sum_mablag_maliat_gamli").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("sum_mablag_maliat_gamli").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(shomare_ab).Value = 0

        shomare_ab = shomare_ab + 1


        ' NameKoSorat starts with the names of the three fixed deduction columns added here, and
        ' the deductions from the query are appended after them.
        NameKoSorat = "N'معوقه مالیات'"
        DataGridView1.Columns.Add("mablag_maliat", "مالیات")
        DataGridView1.Columns("mablag_maliat").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("mablag_maliat").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(shomare_ab).Value = 0

        shomare_ab = shomare_ab + 1


        NameKoSorat = NameKoSorat & ",N'مالیات'"
        DataGridView1.Columns.Add("mogarrymahaval", "مقرری ماه اول")
        DataGridView1.Columns("mogarrymahaval").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("mogarrymahaval").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(shomare_ab).Value = 0

        shomare_ab = shomare_ab + 1


        NameKoSorat = NameKoSorat & ",N'مقرری ماه اول'"
        DataGridView1.Columns.Add("mogarrymahaval_gabl", "مقرری ماه اول قبلی")
        DataGridView1.Columns("mogarrymahaval_gabl").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("mogarrymahaval_gabl").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(shomare_ab).Value = 0

        shomare_ab = shomare_ab + 1


        Dim dt_kosorat As New DataTable
        ' The query excludes exactly the names that already have fixed columns above, so none of
        ' those items gets a second column.
        dt_kosorat = objDbfunctions.FunQry("select * from p_av_moarefi_kosorat where name_kosorat<>N'مشمول بیمه' and name_kosorat<>N'مقرری ماه اول قبلی' and name_kosorat<>N'مقرری ماه اول' and name_kosorat<>N'مالیات' and name_kosorat<>N'معوقه مالیات' and name_kosorat<>N'مشمول مالیات اصلی' and name_kosorat<>N'مشمول بازنشستگی' and name_kosorat<>N'مشمول مالیات'  and code_a='" & set_data.code_a & "'  and code_sh='" & _
        set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    order by olaviat ", ClsFunction.DataType.DataTable)

        If dt_kosorat.Rows.Count > 0 Then


            i_k = 0


            For i_k = 0 To dt_kosorat.Rows.Count - 1
                NameKoSorat = NameKoSorat & ",N'" & Trim(dt_kosorat.Rows(i_k)("name_kosorat").ToString) & "'"
                DataGridView1.Columns.Add("o" & shomare_ab, Trim(dt_kosorat.Rows(i_k)("name_kosorat").ToString))

                DirectCast(DataGridView1.Columns("o" & shomare_ab), DataGridViewTextBoxColumn).MaxInputLength = 10
                DataGridView1.Columns("o" & shomare_ab).DefaultCellStyle.Format = "N0"
                DataGridView1.Columns("o" & shomare_ab).SortMode = DataGridViewColumnSortMode.NotSortable

                shomare_ab = shomare_ab + 1

            Next

        End If

        Dim dt_vam As New DataTable
        Dim str_code_girande As String
        str_code_girande = ""
        Dim str_code_p_esterdad As String
        str_code_p_esterdad = ""
        ' The code list comes from the report form's employee grid (column 0). If either Etelaate
        ' form is visible, its t6 text replaces that list; when both are visible, the last one
        ' checked wins.
        If G_Frm_M_gozaresh_Hogog01a.Visible = True Then
            For i_j = 0 To G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows.Count - 1
                If str_code_p_esterdad = "" Then
                    str_code_p_esterdad = Trim(G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows(i_j).Cells(0).Value.ToString)
                Else
                    str_code_p_esterdad = str_code_p_esterdad & "," & Trim(G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows(i_j).Cells(0).Value.ToString)

                End If
            Next
        End If
        If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True Then
            str_code_p_esterdad = Trim(F_Frm_Ev_Etelaate_Mahane_Fardi2.t6.Text)

        End If
        If F_Frm_Ev_Etelaate_Mahane2.Visible = True Then
            str_code_p_esterdad = Trim(F_Frm_Ev_Etelaate_Mahane2.t6.Text)

        End If
        ' Non-numeric codes are dropped here. If none remain, the IN list is "(NULL)" and matches no loan.
        str_code_p_esterdad = CodeListSql(str_code_p_esterdad)
        If str_code_p_esterdad = "()" Then str_code_p_esterdad = "(NULL)"

        ' Selects loans whose first installment is due by the selected month. For example, with t1
        ' = 1400 and c1 index 2 (month 3), a loan qualifies if sale_geste1 < 1400, or if
        ' sale_geste1 = 1400 and mahe_geste1 <= 3. str_code_girande is empty, so it adds nothing
        ' to the WHERE clause.
        dt_vam = objDbfunctions.FunQry("select shomare,name_tarkibi from p_mandeye_vam_koli_show where " & str_code_girande & "  (sale_geste1<" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " or (sale_geste1=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mahe_geste1<=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1) & ") )   and code_a='" & set_data.code_a & "'  and code_sh='" & _
        set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and geyre_faal<>'1' and  code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and code_girande in " & str_code_p_esterdad & "  ", ClsFunction.DataType.DataTable)
        If dt_vam.Rows.Count > 0 Then


            For i_v = 0 To dt_vam.Rows.Count - 1

                ' Adds one column per loan, headed by name_tarkibi, and stores the loan number
                ' (shomare) in the hidden row 0.
                DataGridView1.Columns.Add("vam" & shomare_ab, Trim(dt_vam.Rows(i_v)(1).ToString))
                DirectCast(DataGridView1.Columns("vam" & shomare_ab), DataGridViewTextBoxColumn).MaxInputLength = 10

                DataGridView1.Columns("vam" & shomare_ab).DefaultCellStyle.Format = "N0"


                DataGridView1.Rows(0).Cells(shomare_ab).Value = Val(dt_vam.Rows(i_v)(0).ToString)

                shomare_ab = shomare_ab + 1

            Next

        End If
        ' Loan types are read without the set_data filter. Each gets an o-prefixed column, and its
        ' olaviat is stored in row 0.
        dt_vam = objDbfunctions.FunQry("select olaviat,name_vam from p_av_moarefi_vam order by  olaviat  ", ClsFunction.DataType.DataTable)
        If dt_vam.Rows.Count > 0 Then


            For i_v = 0 To dt_vam.DefaultView.Count - 1
                ' If any step for one loan type throws, that type is skipped and shomare_ab does
                ' not move, so the next type reuses the same suffix.
                Try
                    DataGridView1.Columns.Add("o" & shomare_ab, Trim(dt_vam.DefaultView(i_v)(1).ToString))
                    DirectCast(DataGridView1.Columns("o" & shomare_ab), DataGridViewTextBoxColumn).MaxInputLength = 10

                    DataGridView1.Columns("o" & shomare_ab).DefaultCellStyle.Format = "N0"


                    DataGridView1.Rows(0).Cells(shomare_ab).Value = Val(dt_vam.DefaultView(i_v)(0).ToString)
                    DataGridView1.Columns("o" & shomare_ab).SortMode = DataGridViewColumnSortMode.NotSortable

                    shomare_ab = shomare_ab + 1
                Catch ex As Exception
                End Try


            Next

        End If
        ' From here shomare_ab runs ahead of the real column count: first by one, then by two once
        ' the round column is added. Later suffixes are larger than the column index but stay
        ' unique, and row 0 is no longer addressed by shomare_ab.
        shomare_ab = shomare_ab + 1
        DataGridView1.Columns.Add("sum_kosorat", "جمع کسورات")

        DataGridView1.Columns("sum_kosorat").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("sum_kosorat").SortMode = DataGridViewColumnSortMode.NotSortable
        shomare_ab = shomare_ab + 1


        Dim dt_tahodat As New DataTable
        ' Commitment columns use the t prefix, so their cells match noe_amalkar values that start
        ' with t. Their names are appended to NameTaahodat.
        dt_tahodat = objDbfunctions.FunQry("select * from p_av_moarefi_taahodat   where code_a='" & set_data.code_a & "'  and code_sh='" & _
        set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   order by olaviat ", ClsFunction.DataType.DataTable)

        If dt_tahodat.Rows.Count > 0 Then


            i_t = 0


            For i_t = 0 To dt_tahodat.Rows.Count - 1
                If NameTaahodat = "" Then
                    NameTaahodat = "N'" & Trim(dt_tahodat.Rows(i_t)("name_taahodat").ToString) & "'"
                Else
                    NameTaahodat = NameTaahodat & ",N'" & Trim(dt_tahodat.Rows(i_t)("name_taahodat").ToString) & "'"
                End If

                DataGridView1.Columns.Add("t" & shomare_ab, Trim(dt_tahodat.Rows(i_t)("name_taahodat").ToString))

                DirectCast(DataGridView1.Columns("t" & shomare_ab), DataGridViewTextBoxColumn).MaxInputLength = 10
                DataGridView1.Columns("t" & shomare_ab).DefaultCellStyle.Format = "N0"
                DataGridView1.Columns("t" & shomare_ab).SortMode = DataGridViewColumnSortMode.NotSortable


                shomare_ab = shomare_ab + 1

            Next

        End If

        DataGridView1.Columns.Add("sum_tahodatt", "جمع تعهدات")
        DataGridView1.Columns("sum_tahodatt").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("sum_tahodatt").SortMode = DataGridViewColumnSortMode.NotSortable
        shomare_ab = shomare_ab + 1
        DataGridView1.Columns.Add("sum_daryafti", "خالص پرداختی")
        DataGridView1.Columns("sum_daryafti").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("sum_daryafti").SortMode = DataGridViewColumnSortMode.NotSortable
        shomare_ab = shomare_ab + 1

        ' The rounding column exists only when the grid is built while this form is hidden.
        If Me.Visible = False Then
            shomare_ab = shomare_ab + 1
            DataGridView1.Columns.Add("round", "رندکردن")

            DataGridView1.Columns("round").SortMode = DataGridViewColumnSortMode.NotSortable


        End If
        ' This column is created and filled with the others, but it stays hidden.
        DataGridView1.Columns.Add("maliayat_azafekari", "مالیات اضافه کاری")
        DataGridView1.Columns("maliayat_azafekari").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("maliayat_azafekari").SortMode = DataGridViewColumnSortMode.NotSortable

        DataGridView1.Columns("maliayat_azafekari").Visible = False
        ' Adds one row per employee with the code and name, then the total row. If reading a
        ' source cell throws, the remaining employees and the total row are not added.
        Try

            For i_k = 0 To G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows.Count - 1
                DataGridView1.Rows.Add(New String() {Trim(G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows(i_k).Cells(0).Value.ToString), Trim(G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows(i_k).Cells(1).Value.ToString)})

            Next


            DataGridView1.Rows.Add(New String() {"جمع", ""})

        Catch ex As Exception

        End Try

        If DataGridView1.Rows.Count < 1 Or DataGridView1.Columns.Count < 3 Then Exit Sub


        Dim dt_amalkar As New DataTable

        Dim sum_kolli2, sum_mahane2, sum_mazaye, sum_kosorat, sum_mazaye2, sum_kosorat2 As Double
        sum_mahane2 = 0
        sum_kolli2 = 0
        sum_mazaye = 0
        sum_kosorat = 0
        ' More than two rows means the carrier row, at least one employee and the total row are
        ' all present.
        If DataGridView1.Rows.Count > 2 And DataGridView1.ColumnCount > 2 Then
            For i_m = 2 To DataGridView1.Columns.Count - 1


                sum_kolli2 = 0
                ' Rows 1 to Count-2 are the employees. Row 0 and the total row are left out.
                For i_j = 1 To DataGridView1.Rows.Count - 2


                    ' Runs one query per employee per column. For column M5 with header H and
                    ' employee code 1001, it sums magdar where name_amalkar = N'H', noe_amalkar
                    ' like 'M%' and code_p = N'1001'. An aggregate with no GROUP BY always returns
                    ' one row, and a NULL sum becomes Val("") = 0.
                    dt_amalkar = objDbfunctions.FunQry(" select sum(magdar) from p_M_Mohasebe_Moavage_showFu('" & set_data.code_da & "','" & set_data.code_dy & "' ," & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "," & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " ," & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1) & " ) where name_amalkar=N'" & Trim(DataGridView1.Columns(i_m).HeaderText.ToString).Replace("'", "''") & "' and noe_amalkar like '" & Mid(DataGridView1.Columns(i_m).Name, 1, 1) & "%'     and  code_p=N'" & Trim(DataGridView1.Rows(i_j).Cells(0).Value.ToString).Replace("'", "''") & "' and code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_moaser=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_moaser=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & _
                    set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

                    If dt_amalkar.Rows.Count > 0 Then

                        DataGridView1.Rows(i_j).Cells(i_m).Value = Val(dt_amalkar.Rows(0)(0).ToString)
                        sum_kolli2 = sum_kolli2 + Val(dt_amalkar.Rows(0)(0).ToString)
                    End If


                Next



                ' Writes the column total into the last row.
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(i_m).Value = sum_kolli2

                ' Hides a column whose total is zero, except sum_daryafti. mogarrymahaval_gabl and
                ' maliat_mashmol_asli are always hidden, whatever their totals.
                If (sum_kolli2 = 0 And Trim(DataGridView1.Columns(i_m).Name) <> "sum_daryafti") Or Trim(DataGridView1.Columns(i_m).Name) = "mogarrymahaval_gabl" Or Trim(DataGridView1.Columns(i_m).Name) = "maliat_mashmol_asli" Then
                    DataGridView1.Columns(i_m).Visible = False
                End If
            Next

            sum_mazaye2 = 0
            sum_kosorat2 = 0

            ' Net pay for each employee is the sum_mazaya cell minus the sum_kosorat cell. For
            ' example, 5,000,000 − 1,200,000 = 3,800,000.
            For i_j = 1 To DataGridView1.Rows.Count - 2


                sum_mazaye = 0
                sum_kosorat = 0

                For i_m = 2 To DataGridView1.Columns.Count - 1
                    If Trim(DataGridView1.Columns(i_m).HeaderText.ToString) = "جمع مزایا" Then
                        sum_mazaye = Val(DataGridView1.Rows(i_j).Cells(i_m).Value)
                        sum_mazaye2 = sum_mazaye2 + Val(DataGridView1.Rows(i_j).Cells(i_m).Value)
                    End If
                    If Trim(DataGridView1.Columns(i_m).HeaderText.ToString) = "جمع کسورات" Then
                        sum_kosorat = Val(DataGridView1.Rows(i_j).Cells(i_m).Value)
                        sum_kosorat2 = sum_kosorat2 + Val(DataGridView1.Rows(i_j).Cells(i_m).Value)
                    End If
                Next
                ' This replaces whatever the query loop wrote into sum_daryafti.
                DataGridView1.Rows(i_j).Cells("sum_daryafti").Value = sum_mazaye - sum_kosorat

            Next
            ' The total row gets the sum of all employees' benefits minus the sum of all their
            ' deductions.
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("sum_daryafti").Value = sum_mazaye2 - sum_kosorat2
            ' CurrentRow can be Nothing, so the deselect and the total-row shading are kept inside
            ' a Try.
            Try
                DataGridView1.CurrentRow.Selected = False
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = SystemColors.InactiveCaptionText
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Returns a parenthesised, comma-separated list of numbers for use after IN. Parts that do not
    ''' parse are dropped.
    ''' </summary>
    Private Function CodeListSql(ByVal codes As String) As String
        Dim items As New System.Collections.Generic.List(Of String)
        For Each part As String In codes.Split(","c)
            Dim value As Decimal
            ' Accepts a sign and a decimal point but not thousands separators, and always uses
            ' invariant-culture rules. For example, "12, ab, 7" becomes (12,7).
            If Decimal.TryParse(Trim(part), Globalization.NumberStyles.AllowLeadingSign Or Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture, value) Then
                items.Add(value.ToString(Globalization.CultureInfo.InvariantCulture))
            End If
        Next
        ' If no part parses, including empty input, the result is "()". The caller replaces that
        ' with (NULL).
        Return "(" & String.Join(",", items) & ")"
    End Function


End Class
