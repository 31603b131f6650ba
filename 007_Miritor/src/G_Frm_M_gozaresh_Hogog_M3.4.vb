' Builds and shows a Crystal Reports salary statement from the rows of DataGridView1 for a year
' and month range chosen on G_Frm_M_gozaresh_Hogog3. The range uses t1/c1 as the start and t2/c2
' as the end, and te1 is the employment code. The single method reads the grid row by row and
' skips row 0. Visible columns are routed by name prefix into three benefit slots, three deduction
' slots and two obligation slots, each cell joining its values with line breaks. The last grid row
' fills the total parameters instead of a data row. Signatories are then looked up, every report
' parameter is set, and the viewer form is opened modally.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class G_Frm_M_gozaresh_Hogog_M3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs set_data codes, the range controls on G_Frm_M_gozaresh_Hogog3 and dRemoteDate to be
    ''' filled before it runs, because all of them go straight into the queries and parameters.
    ''' </summary>
    Private Sub print()
        Dim param_as As String
        Dim num_col As Int32
        Dim mazaya1 As String = ""
        Dim mazaya2 As String = ""
        Dim mazaya3 As String = ""
        Dim kosorat1 As String = ""
        Dim kosorat2 As String = ""
        Dim kosorat3 As String = ""
        ' t_ch, m_ch and k_ch_tt hold one work item's day-or-case, hour and minute sums. num_col,
        ' k_ch and t_ch_tt are rotation counters that pick the next benefit, deduction or
        ' obligation slot.
        Dim t_ch As Int32
        Dim m_ch As Int32
        Dim k_ch As Int32
        Dim k_ch_tt As Int32
        Dim k As String
        Dim t_ch_tt As Int32
        Dim taahodat1 As String = ""
        Dim taahodat2 As String = ""

        Dim imp_s As String

        ' Each rotation starts at slot 1, and each grid row resets it to slot 1 again.
        num_col = 1
        k_ch = 1
        t_ch_tt = 1

        imp_s = ""

        Dim ds As New DataSet1
        Dim dt_t As DataTable
        ' dt lists the work item names in the same order as the lines of the work-time header
        ' imp_s. Each row's work-time cell later repeats that order, one line per item.
        Dim dt As New DataTable

        dt.Columns.Add("name")
        dt.Columns.Add("noe")

        Dim dt_imp As DataTable
        If DataGridView1.Rows.Count > 0 Then

            dt_imp = New DataTable
            ' Range filter: a record is kept if (year > start year, or same year and month >=
            ' start month) and (year < end year, or same year and month <= end month). Month is
            ' SelectedIndex + 1. Example: start 1400 with index 2 and end 1400 with index 5 keep
            ' months 3 to 6 of year 1400.
            dt_imp = objDbfunctions.FunQry(" SELECT distinct name_amalkar from p_karkad_in_etalaat_mahane  where  code_estakhdam='" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and ( ( sal_jari>" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " or ( sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & "  and mah_jari>=" & Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1) & ")) and  ( sal_jari<" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " or ( sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & "  and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1) & ")))  ", ClsFunction.DataType.DataTable)
            If dt_imp.Rows.Count > 0 Then
                For i As Integer = 0 To dt_imp.Rows.Count - 1

                    ' Names are joined with line breaks so each name lands on its own line of the
                    ' header parameter.
                    If imp_s = "" Then
                        imp_s = Trim(dt_imp.Rows(i).Item(0).ToString)
                    Else
                        imp_s = imp_s & vbCrLf & Trim(dt_imp.Rows(i).Item(0).ToString)
                    End If
                    dt.Rows.Add(Trim(dt_imp.Rows(i).Item(0).ToString), "")

                Next
            End If

        End If

        ' The effective-work label always becomes the last header line. It matches the
        ' effective-work column value that is appended last to each row's work-time cell.
        If imp_s = "" Then
            imp_s = "کارکرد موثر"
        Else
            imp_s = imp_s & vbCrLf & "کارکرد موثر"
        End If

        Dim cr As New rep_mohasebe_hogog_saliane
        rep_set.seting(cr)

        Dim jam_mazaya1 As String = ""
        Dim jam_mazaya2 As String = ""
        Dim jam_mazaya3 As String = ""

        Dim jam_kosorat1 As String = ""
        Dim jam_kosorat2 As String = ""
        Dim jam_kosorat3 As String = ""

        Dim jam_taahodat1 As String = ""
        Dim jam_taahodat2 As String = ""

        Dim jam_kol As String = ""

        ' Data rows need at least two grid rows and more than two columns. Columns 0 and 1 are
        ' text (code and name), and values start at column 2.
        If DataGridView1.Rows.Count > 1 And DataGridView1.Columns.Count > 2 Then

            ' Starts at 1, so grid row 0 never reaches the report.
            For i As Integer = 1 To DataGridView1.Rows.Count - 1

                Dim mn As String = ""
                Dim str3 As String = ""
                Dim str_karkard As String = ""
                Dim j_m1 As String = ""
                Dim j_m2 As String = ""
                Dim j_m3 As String = ""
                Dim j_k1 As String = ""
                Dim j_k2 As String = ""
                Dim j_k3 As String = ""
                Dim j_t1 As String = ""
                Dim j_t2 As String = ""
                Dim str2tt As String = ""

                ' The cell-0 value is also the code_p used to filter this row's work item sums.
                mn = Trim(DataGridView1.Rows(i).Cells(0).Value.ToString)
                str3 = Trim(DataGridView1.Rows(i).Cells(1).Value.ToString)

                ' Resetting the counters per row sends the k-th benefit, deduction or obligation
                ' column to the same slot in every row, so it lines up with the headers captured
                ' at i = 1.
                num_col = 1
                k_ch = 1
                t_ch_tt = 1

                If dt.Rows.Count > 0 Then
                    Dim dt_mk As New DataTable
                    For k1 As Integer = 0 To dt.Rows.Count - 1
                        ' Cleared per work item so a unit missing for this item does not carry
                        ' over from the previous one.
                        t_ch = 0
                        m_ch = 0
                        k_ch_tt = 0
                        k = ""

                        ' Sums magdar per name for this row's code_p and work item within the same
                        ' range. It matches the item by substring and keeps only noe values
                        ' containing k. Grouping by name gives one row per unit variant of the
                        ' item.
                        dt_mk = objDbfunctions.FunQry(" select name,sum(magdar) from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and ((sal_jari>" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " and mah_jari>=" & Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex) + 1 & ")) and (sal_jari<" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex) + 1 & "))) and   code_p=N'" & Replace(Trim(DataGridView1.Rows(i).Cells(0).Value.ToString), "'", "''") & "' and name like N'%" & Replace(Trim(dt.Rows(k1).Item(0).ToString), "'", "''") & "%' and noe like N'%k%' group by name ", ClsFunction.DataType.DataTable)

                        If dt_mk.Rows.Count > 0 Then

                            For j As Integer = 0 To dt_mk.Rows.Count - 1

                                ' The day and case unit words both write t_ch, so if both appear,
                                ' the later row in the result wins. The hour and minute words fill
                                ' m_ch and k_ch_tt.
                                If InStr(dt_mk.Rows(j).Item(0).ToString, "روز") Then
                                    t_ch = Val(dt_mk.Rows(j).Item(1).ToString)
                                End If

                                If InStr(dt_mk.Rows(j).Item(0).ToString, "مورد") Then
                                    t_ch = Val(dt_mk.Rows(j).Item(1).ToString)
                                End If

                                If InStr(dt_mk.Rows(j).Item(0).ToString, "ساعت") Then
                                    m_ch = Val(dt_mk.Rows(j).Item(1).ToString)
                                End If
                                If InStr(dt_mk.Rows(j).Item(0).ToString, "دقیقه") Then
                                    k_ch_tt = Val(dt_mk.Rows(j).Item(1).ToString)
                                End If

                            Next

                        End If

                        ' Formats the item as days then hours : minutes. Examples: 5 days, 3
                        ' hours, 20 minutes gives "5 _ 3 : 20"; 0 days and 2 hours gives "2 : 0";
                        ' 4 days alone gives "4".
                        If t_ch > 0 And (m_ch > 0 Or k_ch_tt > 0) Then
                            k = t_ch.ToString & " _ " & m_ch.ToString & " : " & k_ch_tt.ToString
                        End If
                        If t_ch = 0 And (m_ch > 0 Or k_ch_tt > 0) Then
                            k = m_ch.ToString & " : " & k_ch_tt.ToString
                        End If
                        If t_ch > 0 And (m_ch = 0 And k_ch_tt = 0) Then
                            k = t_ch.ToString
                        End If
                        ' Any combination not matched above, including all zero or a negative day
                        ' sum beside positive hours, falls through to "0".
                        If k = "" Then
                            k = "0"
                        End If
                        ' One line per work item keeps this cell aligned with the header lines in
                        ' imp_s.
                        If str_karkard = "" Then
                            str_karkard = k
                        Else
                            str_karkard = str_karkard & vbCrLf & k
                        End If
                    Next
                Else
                    ' With no work items, the work-time cell holds only the effective-work value.
                    Dim str_zero As String = ""
                    If str_karkard = "" Then
                        str_karkard = str_zero
                    Else
                        str_karkard = str_karkard & vbCrLf & str_zero
                    End If

                End If

                For j As Integer = 2 To DataGridView1.Columns.Count - 1

                    Dim s As String = ""
                    Try
                        ' Strips separators, parses as Decimal and reformats with thousands
                        ' grouping and no decimals. For example "1234567" becomes "1,234,567". A
                        ' value that cannot be parsed becomes "0".
                        s = Format(CDec(Replace(Trim(DataGridView1.Rows(i).Cells(j).Value.ToString), ",", "")), "###,###,###,###,###,###,###,###")
                    Catch ex As Exception
                        s = "0"
                    End Try

                    ' A zero value formats to an empty string under this pattern; Val of that is
                    ' 0, so it is shown as "0". A grouped value such as "1,234" reads as 1 through
                    ' Val and is kept.
                    If Val(s) = 0 Then
                        s = "0"
                    End If

                    ' Only visible columns feed the slot strings. The totals check further down
                    ' runs for hidden columns too.
                    If DataGridView1.Columns(j).Visible = True Then

                        Dim s_2 As String = Mid(Trim(DataGridView1.Columns(j).Name), 1, 1)

                        ' Benefit columns are those whose name starts with M, plus sum_moavage.
                        If (s_2 = "M" OrElse s_2 = "s") AndAlso (Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "M" Or Trim(DataGridView1.Columns(j).Name) = "sum_moavage") Then

                            ' The effective-work column goes into the work-time cell after the
                            ' work item lines instead of into a benefit slot.
                            If Trim(DataGridView1.Columns(j).HeaderText) <> "کارکرد موثر" Then
                                ' Round robin over three slots: benefit columns A, B, C, D, E go
                                ' to slots 1, 2, 3, 1, 2. So mazaya1 gets A and D, mazaya2 gets B
                                ' and E, and mazaya3 gets C.
                                If num_col = 1 Then

                                    ' Headers are collected only on the first data row, so each
                                    ' header appears once while every row adds its own value line.
                                    If i = 1 Then

                                        If mazaya1 = "" Then
                                            mazaya1 = Trim(DataGridView1.Columns(j).HeaderText)
                                        Else
                                            mazaya1 = mazaya1 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                        End If

                                    End If

                                    If j_m1 = "" Then
                                        j_m1 = s
                                    Else
                                        j_m1 = j_m1 & vbCrLf & s
                                    End If

                                    num_col = 2

                                ElseIf num_col = 2 Then

                                    If i = 1 Then

                                        If mazaya2 = "" Then
                                            mazaya2 = Trim(DataGridView1.Columns(j).HeaderText)
                                        Else
                                            mazaya2 = mazaya2 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                        End If

                                    End If

                                    If j_m2 = "" Then
                                        j_m2 = s
                                    Else
                                        j_m2 = j_m2 & vbCrLf & s
                                    End If
                                    num_col = 3
                                ElseIf num_col = 3 Then

                                    If i = 1 Then

                                        If mazaya3 = "" Then
                                            mazaya3 = Trim(DataGridView1.Columns(j).HeaderText)
                                        Else
                                            mazaya3 = mazaya3 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                        End If

                                    End If

                                    If j_m3 = "" Then
                                        j_m3 = s
                                    Else
                                        j_m3 = j_m3 & vbCrLf & s
                                    End If

                                    num_col = 1

                                End If
                            Else

                                If str_karkard = "" Then
                                    str_karkard = s
                                Else
                                    str_karkard = str_karkard & vbCrLf & s
                                End If

                            End If

                        ElseIf (s_2 = "o" OrElse s_2 = "v" OrElse s_2 = "m" OrElse s_2 = "s") AndAlso (Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "o" Or Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "v" Or Trim(DataGridView1.Columns(j).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(j).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(j).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(j).Name) = "sum_moavage_k") Then

                            If k_ch = 1 Then

                                If i = 1 Then

                                    If kosorat1 = "" Then
                                        kosorat1 = Trim(DataGridView1.Columns(j).HeaderText)
                                    Else
                                        kosorat1 = kosorat1 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                    End If

                                End If

                                If j_k1 = "" Then
                                    j_k1 = s
                                Else
                                    j_k1 = j_k1 & vbCrLf & s
                                End If

                                k_ch = 2

                            ElseIf k_ch = 2 Then

                                If i = 1 Then

                                    If kosorat2 = "" Then
                                        kosorat2 = Trim(DataGridView1.Columns(j).HeaderText)
                                    Else
                                        kosorat2 = kosorat2 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                    End If

                                End If

                                If j_k2 = "" Then
                                    j_k2 = s
                                Else
                                    j_k2 = j_k2 & vbCrLf & s
                                End If

                                k_ch = 3
                            ElseIf k_ch = 3 Then

                                If i = 1 Then

                                    If kosorat3 = "" Then
                                        kosorat3 = Trim(DataGridView1.Columns(j).HeaderText)
                                    Else
                                        kosorat3 = kosorat3 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                    End If

                                End If

                                If j_k3 = "" Then
                                    j_k3 = s
                                Else
                                    j_k3 = j_k3 & vbCrLf & s
                                End If

                                k_ch = 1

                            End If

                        ElseIf s_2 = "t" Then

                            ' Obligation columns (name starting with t) alternate between two
                            ' slots: the 1st, 3rd and 5th go to slot 1, and the rest go to slot 2.
                            If t_ch_tt = 1 Then

                                If i = 1 Then

                                    If taahodat1 = "" Then
                                        taahodat1 = Trim(DataGridView1.Columns(j).HeaderText)
                                    Else
                                        taahodat1 = taahodat1 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                    End If

                                End If

                                If j_t1 = "" Then
                                    j_t1 = s
                                Else
                                    j_t1 = j_t1 & vbCrLf & s
                                End If

                                t_ch_tt = 2

                            ElseIf t_ch_tt = 2 Then

                                If i = 1 Then
                                    If taahodat2 = "" Then
                                        taahodat2 = Trim(DataGridView1.Columns(j).HeaderText)
                                    Else
                                        taahodat2 = taahodat2 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                    End If

                                End If

                                If j_t2 = "" Then
                                    j_t2 = s
                                Else
                                    j_t2 = j_t2 & vbCrLf & s
                                End If

                                t_ch_tt = 1
                            End If

                        End If

                    End If

                    ' The four total columns form one cell. A blank line separates each total so
                    ' they can sit beside the taller slot cells.
                    If Trim(DataGridView1.Columns(j).Name) = "sum_mazaya" Or Trim(DataGridView1.Columns(j).Name) = "sum_kosorat" Or Trim(DataGridView1.Columns(j).Name) = "sum_tahodatt" Or Trim(DataGridView1.Columns(j).Name) = "sum_daryafti" Then

                        If str2tt = "" Then
                            str2tt = s
                        Else
                            str2tt = str2tt & vbCrLf & vbCrLf & s
                        End If

                    End If

                Next

                ' Every row but the last becomes a hogog data row, with i as its sequence value.
                ' The last grid row is read as the totals row and only feeds the jam_ parameters.
                If i <> DataGridView1.Rows.Count - 1 Then
                    ds.Tables("hogog").Rows.Add(mn, str3, str_karkard, j_m1, j_m2, j_m3, j_k1, j_k2, j_k3, j_t1, j_t2, str2tt, i)
                Else
                    jam_mazaya1 = j_m1
                    jam_mazaya2 = j_m2
                    jam_mazaya3 = j_m3

                    jam_kosorat1 = j_k1
                    jam_kosorat2 = j_k2
                    jam_kosorat3 = j_k3

                    jam_taahodat1 = j_t1
                    jam_taahodat2 = j_t2

                    jam_kol = str2tt
                End If

            Next
        End If

        ' Binds the dataset once all data rows are in it. The parameters below are set afterward.
        cr.SetDataSource(ds)

        Dim samat1, samat2, samat3, name1, name2, name3 As String

        samat1 = ""
        samat2 = ""
        samat3 = ""
        name1 = ""
        name2 = ""
        name3 = ""

        ' Signatories are chosen by rank (first, second, third) whose date_as to date_ta span
        ' covers set_data.date_roze and whose codes match set_data. Only the first matching row is
        ' used, and an empty title and name are passed when none match.
        dt_t = New DataTable
        param_as = set_data.date_roze
        dt_t = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & param_as & "' and date_ta>='" & param_as & "' and amzakonade=N'اول'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt_t.Rows.Count > 0 Then
            samat1 = Trim(dt_t.Rows(0).Item(0).ToString)
            name1 = Trim(dt_t.Rows(0).Item(1).ToString)

        End If

        dt_t = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & param_as & "' and date_ta>='" & param_as & "' and amzakonade=N'دوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt_t.Rows.Count > 0 Then
            samat2 = Trim(dt_t.Rows(0).Item(0).ToString)
            name2 = Trim(dt_t.Rows(0).Item(1).ToString)

        End If


        dt_t = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & param_as & "' and date_ta>='" & param_as & "' and amzakonade=N'سوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt_t.Rows.Count > 0 Then
            samat3 = Trim(dt_t.Rows(0).Item(0).ToString)
            name3 = Trim(dt_t.Rows(0).Item(1).ToString)

        End If

        cr.SetParameterValue("samat1", samat1)
        cr.SetParameterValue("name1", name1)
        cr.SetParameterValue("samat2", samat2)
        cr.SetParameterValue("name2", name2)
        cr.SetParameterValue("samat3", samat3)
        cr.SetParameterValue("name3", name3)
        ' The range parameters repeat what the queries used, with months shown as SelectedIndex +
        ' 1.
        cr.SetParameterValue("sal_as", Trim(G_Frm_M_gozaresh_Hogog3.t1.Text))
        cr.SetParameterValue("mah_as", Trim((G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1)))
        cr.SetParameterValue("sal_ta", Trim(G_Frm_M_gozaresh_Hogog3.t2.Text))
        cr.SetParameterValue("mah_ta", Trim((G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1)))
        cr.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog3.te2.Text))
        cr.SetParameterValue("shercat", Trim(set_data.name_shercat))
        ' The print date is dRemoteDate passed through MiladiToShamsi.tabdil.
        cr.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))

        ' The header lines here must stay in the same order as the work-time lines of each data
        ' row.
        cr.SetParameterValue("karkard", imp_s)
        cr.SetParameterValue("mazaya1", mazaya1)
        cr.SetParameterValue("mazaya2", mazaya2)
        cr.SetParameterValue("mazaya3", mazaya3)
        cr.SetParameterValue("kosorat1", kosorat1)
        cr.SetParameterValue("kosorat2", kosorat2)
        cr.SetParameterValue("kosorat3", kosorat3)
        cr.SetParameterValue("taahodat1", taahodat1)
        cr.SetParameterValue("taahodat2", taahodat2)
        cr.SetParameterValue("jam_mazaya1", jam_mazaya1)
        cr.SetParameterValue("jam_mazaya2", jam_mazaya2)
        cr.SetParameterValue("jam_mazaya3", jam_mazaya3)
        cr.SetParameterValue("jam_kosorat1", jam_kosorat1)
        cr.SetParameterValue("jam_kosorat2", jam_kosorat2)
        cr.SetParameterValue("jam_kosorat3", jam_kosorat3)
        cr.SetParameterValue("jam_taahodat1", jam_taahodat1)
        cr.SetParameterValue("jam_taahodat2", jam_taahodat2)
        cr.SetParameterValue("jam_kol", jam_kol)

        ' ShowDialog blocks until the viewer is closed.
        Form_gozaresh.CrystalReportViewer1.ReportSource = cr
        Form_gozaresh.ShowDialog()


    End Sub


End Class
