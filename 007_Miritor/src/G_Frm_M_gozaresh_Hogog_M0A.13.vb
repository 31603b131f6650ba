' Builds a Crystal salary report from the computed pay grid in DataGridView1, with one report row
' per employee, and shows it in a modal viewer. printDeh first reads the month's work types for
' the chosen employment code to build the work-label column. It then walks each grid row from
' index 1, looks up per-employee work quantities, and sorts visible pay columns by name prefix
' into rotating benefit, deduction and commitment columns whose cells are joined by line breaks.
' The last grid row is taken as the totals and becomes report parameters instead of a dataset row.
' Signer titles and names come from amzakonadegan_dar_tarikh, year, month and employment values
' are read from G_Frm_M_gozaresh_Hogog01a, and every query filters on the class's five code
' fields.
Imports Fensaro
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Math
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports CrystalDecisions.ReportSource
Imports DevComponents.DotNetBar.Controls
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits Form

    ''' <summary>
    ''' Fills DataSet1 tables "hogog" and "p_etlate_persnel" and about thirty report parameters,
    ''' then opens Form_gozaresh. In each multi-line cell, the line order must match the order of
    ''' labels sent in the matching header parameter, because the report prints values under labels
    ''' line by line.
    ''' </summary>
    Sub printDeh()
        ' Label strings for the three benefit report columns. They are filled only while
        ' processing grid row 1, so each label appears once whatever the number of employees.
        Dim mazaya1 As String = ""
        Dim mazaya2 As String = ""
        Dim mazaya3 As String = ""

        ' Label strings for the three deduction columns and the two commitment columns, collected
        ' the same way as the benefit labels.
        Dim kosorat1 As String = ""
        Dim kosorat2 As String = ""
        Dim kosorat3 As String = ""
        Dim taahodat1 As String = ""
        Dim taahodat2 As String = ""

        ' Newline-joined work-type labels for the "karkard" parameter. The effective-work label
        ' always ends it, matching the last line that each employee's msg_moavagh receives.
        Dim s3 As String = ""

        ' Receive the last grid row's column strings after the row loop and are sent as the
        ' "jam_*" total parameters.
        Dim jam_mazaya1, jam_mazaya2, jam_mazaya3, sum_kosorat1, sum_kosorat2, sum_kosorat3, sum_tahodat1, sum_tahodat2, sum_jam_kol As String
        ' Per-employee cell strings, reset at the start of each grid row and passed together as
        ' one "hogog" row.
        Dim code_p, code_estekhdam, msg_moavagh, counter_mzaya1, sum_mazaya1, sum_mazaya2, COUNTER_KOSOR1, jam_kosorat1, jam_kosorat2, sum_tahodatt, sum_daryafti, jam_kol As String
        Dim sde As String
        Dim i, j, k, ii As Integer

        Dim bol_bime As Boolean = Nothing
        Dim bol_bime_bazneshastegi As Boolean = Nothing
        Dim bol_maliat As Boolean = Nothing
        ' Round-robin cursors (1, 2 or 3) that choose which report column the next visible
        ' benefit, deduction or commitment value goes into. They are reset to 1 for every
        ' employee.
        Dim skr As Integer = 1
        Dim jam_kosorat_tedad As Integer = 1
        Dim jam_mazaya_tedad As Integer = 1
        Dim ds As New DataSet1

        ' Holds the extra work types of the month, with the name from column 9 and the "noe" value
        ' from column 13 of the stored procedure result. Each row becomes one line in s3 and one
        ' line in every employee's msg_moavagh.
        Dim table1 As New DataTable()
        table1.Columns.Add("name")
        table1.Columns.Add("noe")

        If DataGridView1.Rows.Count > 0 Then
            Dim dt1 As New DataTable
            ' The stored procedure gets the year as trimmed text and the month as the 0-based
            ' combo index plus 1. For example, index 6 sends month 7.
            Dim da1 As New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", con)
            da1.SelectCommand.CommandType = CommandType.StoredProcedure
            da1.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            da1.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))
            da1.Fill(dt1)

            ' The DefaultView filter drops normal work and priority 10, keeps only the selected
            ' employment code, and restricts to the class's code fields. Single quotes in code
            ' values are doubled so that they stay inside the filter's string literals.
            dt1.DefaultView.RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'  "
            If dt1.DefaultView.Count > 0 Then
                For i = 0 To dt1.DefaultView.Count - 1
                    ' Joins the labels with newlines and no leading separator. For two work types
                    ' A and B, s3 becomes "A" newline "B", and the effective-work label is added
                    ' after them below.
                    If s3 = "" Then
                        s3 = Trim(dt1.DefaultView(i).Item(9).ToString)
                    Else
                        s3 = s3 & vbNewLine & Trim(dt1.DefaultView(i).Item(9).ToString)
                    End If
                    table1.Rows.Add(Trim(dt1.DefaultView(i).Item(9).ToString), Trim(dt1.DefaultView(i).Item(13).ToString))
                Next
            End If
        End If
        If s3 = "" Then
            s3 = "کارکرد موثر"
        Else
            s3 = s3 & vbNewLine & "کارکرد موثر"
        End If

        Dim Report As New rep_mohasebe_hogogDeh


        ' rep_set.seting is applied to the report before any data or parameters are set.
        rep_set.seting(Report)
        jam_mazaya1 = ""
        jam_mazaya2 = ""
        jam_mazaya3 = ""
        sum_kosorat1 = ""
        sum_kosorat2 = ""
        sum_kosorat3 = ""
        sum_tahodat1 = ""
        sum_tahodat2 = ""
        sum_jam_kol = ""
        ' Row 0 is never read and columns 0 and 1 hold code_p and code_estekhdam, so at least two
        ' rows and three columns are needed before any pay value exists to print.
        If DataGridView1.Rows.Count > 1 And DataGridView1.Columns.Count > 2 Then
            ' Processes grid rows 1 through Count-1. Every row except the last becomes a "hogog"
            ' row, and the last one supplies the total parameters.
            For ii = 1 To DataGridView1.Rows.Count - 1

                code_p = ""
                code_estekhdam = ""
                msg_moavagh = ""
                counter_mzaya1 = ""
                sum_mazaya1 = ""
                sum_mazaya2 = ""
                COUNTER_KOSOR1 = ""
                jam_kosorat1 = ""
                jam_kosorat2 = ""
                sum_tahodatt = ""
                sum_daryafti = ""
                jam_kol = ""


                code_p = Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString)
                code_estekhdam = Trim(DataGridView1.Rows(ii).Cells(1).Value.ToString)
                ' Restart each rotation so every employee's first benefit lands in the first
                ' benefit column. This keeps values aligned with labels that were collected from
                ' row 1.
                skr = 1
                jam_kosorat_tedad = 1
                jam_mazaya_tedad = 1
                ' For each work type in table1, one line of quantity text is added to msg_moavagh,
                ' in table1's order, so the lines stay aligned with s3.
                If table1.Rows.Count > 0 Then

                    Dim tbl_amzakonadegan As New DataTable
                    For k = 0 To table1.Rows.Count - 1
                        ' Quantities for one work type start at zero on every iteration, so a type
                        ' with no matching rows produces the text "0".
                        Dim z_day_moavagh As Integer = Nothing
                        Dim z_hour_moavagh As Integer = Nothing
                        Dim z_minute_moavagh As Integer = Nothing
                        Dim day_moavagh_text As String = "0"
                        Dim da_m As SqlDataAdapter
                        ' This one work type is compared by exact name. The others use LIKE with
                        ' surrounding wildcards, which would also match any row whose name merely
                        ' contains the label.
                        If Trim(table1.Rows(k)(0).ToString) = "کارکرد عیدی" Then
                            da_m = New SqlDataAdapter(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=@code_estakhdam and sal_jari=@sal_jari and mah_jari=@mah_jari and code_p=@code_p and name = @name and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", con)
                            da_m.SelectCommand.Parameters.AddWithValue("@name", Trim(table1.Rows(k)(0).ToString))
                        Else
                            da_m = New SqlDataAdapter(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=@code_estakhdam and sal_jari=@sal_jari and mah_jari=@mah_jari and code_p=@code_p and name like @name and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", con)
                            da_m.SelectCommand.Parameters.AddWithValue("@name", "%" & Trim(table1.Rows(k)(0).ToString) & "%")
                        End If
                        da_m.SelectCommand.Parameters.AddWithValue("@code_estakhdam", Val(G_Frm_M_gozaresh_Hogog01a.te1.Text))
                        da_m.SelectCommand.Parameters.AddWithValue("@sal_jari", Val(G_Frm_M_gozaresh_Hogog01a.t1.Text))
                        ' Month is the 0-based combo index plus 1, which is the same mapping the
                        ' stored procedure call uses.
                        da_m.SelectCommand.Parameters.AddWithValue("@mah_jari", Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1)
                        ' The person code comes from column 0 of the current grid row, so every
                        ' lookup is specific to one employee.
                        da_m.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString))
                        da_m.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                        da_m.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                        da_m.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                        da_m.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                        da_m.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                        ' A new table is created for each work type, so rows from an earlier type
                        ' never carry over into this one.
                        tbl_amzakonadegan = New DataTable
                        da_m.Fill(tbl_amzakonadegan)

                        If tbl_amzakonadegan.Rows.Count > 0 Then
                            ' Each returned row is classified by the unit word in its name: day or
                            ' item sets the day count, and hour and minute set their own counts.
                            ' When several rows share a unit, the last one read wins. Val turns a
                            ' non-numeric amount into 0.
                            For z = 0 To tbl_amzakonadegan.Rows.Count - 1

                                If InStr(tbl_amzakonadegan.Rows(z)(0).ToString, "روز") Then
                                    z_day_moavagh = Val(tbl_amzakonadegan.Rows(z)(1).ToString)
                                End If
                                If InStr(tbl_amzakonadegan.Rows(z)(0).ToString, "مورد") Then
                                    z_day_moavagh = Val(tbl_amzakonadegan.Rows(z)(1).ToString)
                                End If
                                If InStr(tbl_amzakonadegan.Rows(z)(0).ToString, "ساعت") Then
                                    z_hour_moavagh = Val(tbl_amzakonadegan.Rows(z)(1).ToString)
                                End If
                                If InStr(tbl_amzakonadegan.Rows(z)(0).ToString, "دقیقه") Then
                                    z_minute_moavagh = Val(tbl_amzakonadegan.Rows(z)(1).ToString)
                                End If
                            Next
                        End If

                        ' Formats the quantity from the nonzero parts. For example, day 2, hour 3,
                        ' minute 15 gives "2 _ 3 : 15". Zero days with 30 minutes gives "0 : 30".
                        ' Five days alone gives "5". All zero keeps "0".
                        If z_day_moavagh > 0 And (z_hour_moavagh > 0 Or z_minute_moavagh > 0) Then
                            day_moavagh_text = z_day_moavagh.ToString & " _ " & z_hour_moavagh.ToString & " : " & z_minute_moavagh.ToString
                        End If
                        If z_day_moavagh = 0 And (z_hour_moavagh > 0 Or z_minute_moavagh > 0) Then
                            day_moavagh_text = z_hour_moavagh.ToString & " : " & z_minute_moavagh.ToString
                        End If
                        If z_day_moavagh > 0 And (z_hour_moavagh = 0 And z_minute_moavagh = 0) Then
                            day_moavagh_text = z_day_moavagh.ToString
                        End If

                        ' Adds this work type's text as a new line with no leading separator. It
                        ' ends in the same line position as its label in s3.
                        If msg_moavagh = "" Then
                            msg_moavagh = day_moavagh_text
                        Else
                            msg_moavagh = msg_moavagh & vbNewLine & day_moavagh_text
                        End If

                    Next
                Else
                    ' With no extra work types, nothing goes ahead of the effective-work value, as its label stands alone.
                    Dim text_day_moavagh As String = Nothing

                    ' msg_moavagh is always empty here because it was just reset, so this branch
                    ' leaves it as an empty string.
                    text_day_moavagh = ""
                    If msg_moavagh = "" Then
                        msg_moavagh = text_day_moavagh
                    Else
                        msg_moavagh = msg_moavagh & vbNewLine & text_day_moavagh
                    End If

                End If

                ' Columns from index 2 onward are the pay values. Each one is formatted once,
                ' placed by visibility and name prefix, and possibly also added to jam_kol.
                For j = 2 To DataGridView1.Columns.Count - 1
                    Dim msg_val As String = ""
                    Try
                        ' Strips thousands separators, converts the text to Decimal and reformats
                        ' it with grouping. For example, "1,250,000" becomes "1,250,000" again. A
                        ' non-numeric cell makes CDec throw, so it becomes "0".
                        msg_val = Format(Val(CDec(Replace(Trim(DataGridView1.Rows(ii).Cells(j).Value.ToString), ",", "", 1, -1, CompareMethod.Binary))), "###,###,###,###,###,###,###,###")
                    Catch ex As Exception
                        msg_val = "0"
                    End Try
                    ' Zero formats to an empty string with the "#" pattern, and Val of that is 0,
                    ' so it is shown as "0". Val stops at the first comma, but a grouped nonzero
                    ' number never starts with 0.
                    If Val(msg_val) = 0 Then
                        msg_val = "0"
                    End If
                    ' Hidden columns take no place in any report column, and the round-robin
                    ' cursors do not advance for them.
                    If DataGridView1.Columns(j).Visible = True Then
                        ' Names starting with M, s, o, v or m go to the benefit or deduction
                        ' handling, and names starting with t go to the commitment handling.
                        ' Columns with other prefixes only reach the jam_kol check below.
                        If Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "M" Or Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "s" Or Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "o" Or Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "v" Or Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "m" Then
                            'مزایا
                            If Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "M" Or Trim(DataGridView1.Columns(j).Name) = "sum_moavage" Then
                                ' The effective-work column is not rotated into a benefit column.
                                ' Its value instead becomes the last line of msg_moavagh, next to
                                ' the effective-work label that ends s3.
                                If Trim(DataGridView1.Columns(j).HeaderText) <> "کارکرد موثر" Then


                                    ' Benefits rotate through three report columns. With visible
                                    ' benefit columns A, B, C and D, A goes to counter_mzaya1, B
                                    ' to sum_mazaya1, C to sum_mazaya2, and D back to
                                    ' counter_mzaya1 as its second line.
                                    If skr = 1 Then
                                        ' Headers are recorded only for grid row 1. Every row has
                                        ' the same columns, so the label lists line up with every
                                        ' employee's values.
                                        If ii = 1 Then
                                            If mazaya1 = "" Then
                                                mazaya1 = Trim(DataGridView1.Columns(j).HeaderText)
                                            Else
                                                mazaya1 = mazaya1 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                            End If
                                        End If

                                        If counter_mzaya1 = "" Then
                                            counter_mzaya1 = msg_val
                                        Else
                                            counter_mzaya1 = counter_mzaya1 & vbNewLine & msg_val
                                        End If
                                        skr = 2
                                    ElseIf skr = 2 Then
                                        If ii = 1 Then
                                            If mazaya2 = "" Then
                                                mazaya2 = Trim(DataGridView1.Columns(j).HeaderText)
                                            Else
                                                mazaya2 = mazaya2 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                            End If
                                        End If

                                        If sum_mazaya1 = "" Then
                                            sum_mazaya1 = msg_val
                                        Else
                                            sum_mazaya1 = sum_mazaya1 & vbNewLine & msg_val
                                        End If
                                        skr = 3

                                    ElseIf skr = 3 Then

                                        If ii = 1 Then
                                            If mazaya3 = "" Then
                                                mazaya3 = Trim(DataGridView1.Columns(j).HeaderText)
                                            Else
                                                mazaya3 = mazaya3 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                            End If
                                        End If

                                        If sum_mazaya2 = "" Then
                                            sum_mazaya2 = msg_val
                                        Else
                                            sum_mazaya2 = sum_mazaya2 & vbNewLine & msg_val
                                        End If
                                        skr = 1

                                    End If

                                Else
                                    'co_moavage
                                    If msg_moavagh = "" Then
                                        ' The effective-work value follows any work-type lines
                                        ' already added to msg_moavagh, or stands alone when there
                                        ' are none.
                                        msg_moavagh = msg_val
                                    Else
                                        msg_moavagh = msg_moavagh & vbNewLine & msg_val

                                    End If
                                End If
                            Else
                                'khesarat

                                If Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "o" Or Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "v" Or Trim(DataGridView1.Columns(j).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(j).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(j).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(j).Name) = "sum_moavage_k" Then

                                    ' Deductions rotate through three columns the same way
                                    ' benefits do. The fourth visible deduction becomes the second
                                    ' line of the first deduction column.
                                    If jam_kosorat_tedad = 1 Then

                                        If ii = 1 Then
                                            If kosorat1 = "" Then
                                                kosorat1 = Trim(DataGridView1.Columns(j).HeaderText)
                                            Else
                                                kosorat1 = kosorat1 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                            End If
                                        End If
                                        If COUNTER_KOSOR1 = "" Then
                                            COUNTER_KOSOR1 = msg_val
                                        Else
                                            COUNTER_KOSOR1 = COUNTER_KOSOR1 & vbNewLine & msg_val
                                        End If

                                        jam_kosorat_tedad = 2
                                    ElseIf jam_kosorat_tedad = 2 Then

                                        If ii = 1 Then
                                            If kosorat2 = "" Then
                                                kosorat2 = Trim(DataGridView1.Columns(j).HeaderText)
                                            Else
                                                kosorat2 = kosorat2 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                            End If
                                        End If

                                        If jam_kosorat1 = "" Then
                                            jam_kosorat1 = msg_val
                                        Else
                                            jam_kosorat1 = jam_kosorat1 & vbNewLine & msg_val
                                        End If
                                        jam_kosorat_tedad = 3
                                    ElseIf jam_kosorat_tedad = 3 Then
                                        If ii = 1 Then
                                            If kosorat3 = "" Then
                                                kosorat3 = Trim(DataGridView1.Columns(j).HeaderText)
                                            Else
                                                kosorat3 = kosorat3 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                            End If
                                        End If

                                        If jam_kosorat2 = "" Then
                                            jam_kosorat2 = msg_val
                                        Else
                                            jam_kosorat2 = jam_kosorat2 & vbNewLine & msg_val
                                        End If
                                        jam_kosorat_tedad = 1

                                    End If
                                End If
                            End If

                        ElseIf Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "t" Then

                            ' Commitment columns alternate between two report columns, and the "t"
                            ' prefix is their only test. The third visible one becomes the second
                            ' line of sum_tahodatt.
                            If jam_mazaya_tedad = 1 Then
                                If ii = 1 Then
                                    If taahodat1 = "" Then
                                        taahodat1 = Trim(DataGridView1.Columns(j).HeaderText)
                                    Else
                                        taahodat1 = taahodat1 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                    End If
                                End If

                                If sum_tahodatt = "" Then
                                    sum_tahodatt = msg_val
                                Else
                                    sum_tahodatt = sum_tahodatt & vbNewLine & msg_val
                                End If

                                jam_mazaya_tedad = 2
                            ElseIf jam_mazaya_tedad = 2 Then
                                If ii = 1 Then
                                    If taahodat2 = "" Then
                                        taahodat2 = Trim(DataGridView1.Columns(j).HeaderText)
                                    Else
                                        taahodat2 = taahodat2 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                    End If
                                End If

                                If sum_daryafti = "" Then
                                    sum_daryafti = msg_val
                                Else
                                    sum_daryafti = sum_daryafti & vbNewLine & msg_val
                                End If

                                jam_mazaya_tedad = 1
                            End If
                        End If
                    End If


                    ' The four summary columns feed jam_kol even when hidden, because this check
                    ' sits outside the visibility test. Their values are added in grid column
                    ' order.
                    If Trim(DataGridView1.Columns(j).Name) = "sum_mazaya" Or Trim(DataGridView1.Columns(j).Name) = "sum_kosorat" Or Trim(DataGridView1.Columns(j).Name) = "sum_tahodatt" Or Trim(DataGridView1.Columns(j).Name) = "sum_daryafti" Then

                        If jam_kol = "" Then
                            jam_kol = msg_val
                        Else
                            jam_kol = jam_kol & vbNewLine & msg_val
                        End If
                    End If
                Next j
                ' A second pass over the same columns adds the visible insurance and tax base
                ' columns to jam_kol after all the summary values. The pay formatting is repeated
                ' because msg_val was local to the first loop.
                For jj = 2 To DataGridView1.Columns.Count - 1
                    Dim msg_haghebmashmol As String = ""
                    Try
                        msg_haghebmashmol = Format(Val(CDec(Replace(Trim(DataGridView1.Rows(ii).Cells(jj).Value.ToString), ",", "", 1, -1, CompareMethod.Binary))), "###,###,###,###,###,###,###,###")
                    Catch ex As Exception
                        msg_haghebmashmol = "0"
                    End Try
                    If Val(msg_haghebmashmol) = 0 Then
                        msg_haghebmashmol = "0"
                    End If
                    If DataGridView1.Columns(jj).Visible = True Then


                        If Trim(DataGridView1.Columns(jj).Name) = "bime_mashmol" Then
                            If jam_kol = "" Then
                                jam_kol = msg_haghebmashmol
                            Else
                                jam_kol = jam_kol & vbNewLine & msg_haghebmashmol
                            End If
                            ' Marks that a base column was shown. Only the retirement-insurance
                            ' flag is sent to the report, as "bimebazneshategi".
                            bol_bime = True
                        End If
                        If Trim(DataGridView1.Columns(jj).Name) = "bime_mashmol_baznashastagi" Then
                            If jam_kol = "" Then
                                jam_kol = msg_haghebmashmol
                            Else
                                jam_kol = jam_kol & vbNewLine & msg_haghebmashmol
                            End If
                            bol_bime_bazneshastegi = True
                        End If
                        If Trim(DataGridView1.Columns(jj).Name) = "maliat_mashmol" Then
                            If jam_kol = "" Then
                                jam_kol = msg_haghebmashmol
                            Else
                                jam_kol = jam_kol & vbNewLine & msg_haghebmashmol
                            End If
                            bol_maliat = True
                        End If
                    End If

                    ' Loads the employee's picture row into the typed "p_etlate_persnel" table.
                    ' The query runs once per column for the same person. Any fill error is
                    ' swallowed, so a failed lookup does not stop the report.
                    Dim da_p As New SqlDataAdapter("select pic,code_p from    p_etlate_persnel where code_p=@code_p    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", con)
                    da_p.SelectCommand.Parameters.AddWithValue("@code_p", code_p)
                    da_p.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                    da_p.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                    da_p.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                    da_p.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                    da_p.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                    Try
                        da_p.Fill(ds.Tables("p_etlate_persnel"))
                    Catch
                    End Try
                Next jj

                ' Every row before the last becomes a "hogog" row, with ii as the final field. The
                ' last grid row's strings are kept for the total parameters instead.
                If Not ii = DataGridView1.Rows.Count - 1 Then
                    ds.Tables("hogog").Rows.Add(code_p, code_estekhdam, msg_moavagh, counter_mzaya1, sum_mazaya1, sum_mazaya2, COUNTER_KOSOR1, jam_kosorat1, jam_kosorat2, sum_tahodatt, sum_daryafti, jam_kol, ii)
                Else
                    jam_mazaya1 = counter_mzaya1
                    jam_mazaya2 = sum_mazaya1
                    jam_mazaya3 = sum_mazaya2
                    sum_kosorat1 = COUNTER_KOSOR1
                    sum_kosorat2 = jam_kosorat1
                    sum_kosorat3 = jam_kosorat2
                    sum_tahodat1 = sum_tahodatt
                    sum_tahodat2 = sum_daryafti
                    sum_jam_kol = jam_kol
                End If
            Next ii
        End If
        ' The dataset is complete by this point. The parameters below are set after the data
        ' source is bound.
        Report.SetDataSource(ds)
        Dim sem1 As String = ""
        Dim sem2 As String = ""
        Dim sem3 As String = ""
        Dim name1 As String = ""
        Dim name2 As String = ""
        Dim name3 As String = ""

        Dim dt2 As New DataTable
        ' sde is overwritten on the next line with set_data.date_roze, so the signer lookup uses
        ' that date and not the first day of the selected month.
        sde = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & (set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1)).ToString & "/01"
        sde = set_data.date_roze
        ' Three signer slots are looked up by their ordinal labels (first, second, third). Only
        ' the first matching row of each is used, and a slot with no match sends empty title and
        ' name parameters.
        dt2 = amzakonadegan_dar_tarikh(sde, "اول")
        If dt2.Rows.Count > 0 Then
            sem1 = Trim(dt2.Rows(0).Item(0).ToString)
            name1 = Trim(dt2.Rows(0).Item(1).ToString)
        End If

        dt2 = amzakonadegan_dar_tarikh(sde, "دوم")
        If dt2.Rows.Count > 0 Then
            sem2 = Trim(dt2.Rows(0).Item(0).ToString)
            name2 = Trim(dt2.Rows(0).Item(1).ToString)
        End If

        dt2 = amzakonadegan_dar_tarikh(sde, "سوم")
        If dt2.Rows.Count > 0 Then
            sem3 = Trim(dt2.Rows(0).Item(0).ToString)
            name3 = Trim(dt2.Rows(0).Item(1).ToString)
        End If
        Report.SetParameterValue("samat1", sem1)
        Report.SetParameterValue("name1", name1)

        Report.SetParameterValue("samat2", sem2)
        Report.SetParameterValue("name2", name2)

        Report.SetParameterValue("samat3", sem3)
        Report.SetParameterValue("name3", name3)

        ' The flag is True only when a visible retirement-insurance base column was found for some
        ' employee. Otherwise it keeps its initial value.
        Report.SetParameterValue("bimebazneshategi", bol_bime_bazneshastegi)

        Report.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        ' The month parameter takes its display name from the 1-based month number produced by
        ' set_name_mah.
        Report.SetParameterValue("mah", Trim(set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
        Report.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
        ' When NoeMali is 3, the company parameter is the fixed prefix followed by the TDeh text.
        ' Otherwise it is the stored company name.
        If set_narmafzar.NoeMali = 3 Then
            Report.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            Report.SetParameterValue("shercat", Trim(set_data.name_shercat))
        End If
        ' A checked CheckBx2 prints no date. Otherwise the date comes from dRemoteDate, converted
        ' through tabdil.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            Report.SetParameterValue("tarikh", "")
        Else
            Report.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If
        Report.SetParameterValue("karkard", s3)
        Report.SetParameterValue("mazaya1", mazaya1)

        Report.SetParameterValue("mazaya2", mazaya2)
        Report.SetParameterValue("mazaya3", mazaya3)

        Report.SetParameterValue("kosorat1", kosorat1)
        Report.SetParameterValue("kosorat2", kosorat2)
        Report.SetParameterValue("kosorat3", kosorat3)
        Report.SetParameterValue("taahodat1", taahodat1)
        Report.SetParameterValue("taahodat2", taahodat2)

        ' These totals come from the last grid row's per-column strings, so they share the line
        ' layout of the employee rows.
        Report.SetParameterValue("jam_mazaya1", jam_mazaya1)

        Report.SetParameterValue("jam_mazaya2", jam_mazaya2)


        Report.SetParameterValue("jam_mazaya3", jam_mazaya3)

        Report.SetParameterValue("jam_kosorat1", sum_kosorat1)
        Report.SetParameterValue("jam_kosorat2", sum_kosorat2)
        Report.SetParameterValue("jam_kosorat3", sum_kosorat3)
        Report.SetParameterValue("jam_taahodat1", sum_tahodat1)
        Report.SetParameterValue("jam_taahodat2", sum_tahodat2)

        Report.SetParameterValue("jam_kol", sum_jam_kol)
        ' Combo index 2 selects the arrears title. Every other selection uses the regular salary
        ' list title.
        If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
            Report.SetParameterValue("Noe", "لیست معوقه حقوق و مزایا ماه")
        Else
            Report.SetParameterValue("Noe", "لیست حقوق و مزایا ماه")
        End If

        ' The report is shown modally, so printDeh returns only after the viewer is closed.
        Form_gozaresh.CrystalReportViewer1.ReportSource = Report
        Form_gozaresh.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns the title and name of the signers with the given ordinal label whose date range
    ''' includes tarikh, restricted to the class's five code fields. The range test is inclusive on
    ''' both ends, and an empty table means no signer for that slot.
    ''' </summary>
    Private Function amzakonadegan_dar_tarikh(ByVal tarikh As String, ByVal amzakonade As String) As DataTable
        Dim dt As New DataTable
        ' The same @tarikh parameter is used for both bounds, so a single value is compared
        ' against date_as and date_ta.
        Dim da As New SqlDataAdapter("select semat,name from amzakonadegan where date_as<=@tarikh and date_ta>=@tarikh and amzakonade=@amzakonade  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", con)
        da.SelectCommand.Parameters.AddWithValue("@tarikh", tarikh)
        da.SelectCommand.Parameters.AddWithValue("@amzakonade", amzakonade)
        da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        da.Fill(dt)
        Return dt
    End Function

End Class
