' Builds and shows the monthly payroll summary report. print reads the filled DataGridView1 row by
' row and turns each visible amount column into stacked text lines, grouped by the first letter of
' the column name. It writes one hogog row per employee into a DataSet1, which becomes the data
' source of a rep_mohasebe_hogog report. Year, month and employment code come from the controls of
' G_Frm_M_gozaresh_Hogog01a, and every query is narrowed by the five organisation codes held in
' set_data. The grid's last row is treated as the totals row and goes into report parameters, and
' select_amzakonade supplies the three signatories before the report is shown modally in
' Form_gozaresh.
Imports Fensaro
Imports System.Data.SqlClient
Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The grid layout is taken to be column 0 person code, column 1 name and amounts from column 2
    ''' on. Row 0 is never read, the middle rows are employees and the last row is totals. Each
    ''' stacked text field is built in the same order as its caption lines, so the report can place
    ''' every value beside its caption.
    ''' </summary>
    Private Sub print()


        ' karkard collects the work-type captions shown at the left of the report, one per line.
        ' Each employee's nobate_kar text must produce one line per caption, in the same order.
        Dim karkard As String
        ' mazaya1..3, kosorat1..3 and taahodat1..2 hold column header captions, one per line. They
        ' are appended only while row 1 is processed and form the caption of each report slot.
        Dim mazaya1 As String = ""
        Dim mazaya2 As String = ""
        Dim mazaya3 As String = ""
        Dim kosorat1 As String = ""
        Dim kosorat2 As String = ""
        Dim kosorat3 As String = ""

        Dim taahodat1 As String = ""
        Dim taahodat2 As String = ""

        ' i, j and k are round-robin slot counters: i for three benefit slots, k for three
        ' deduction slots, j for two commitment slots. They are reset to 1 for every grid row, so
        ' each row distributes its columns exactly like row 1, which built the captions.
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        i = 1
        j = 1
        k = 1
        karkard = ""
        ' ds supplies the typed tables p_etlate_persnel and hogog that are filled below and later
        ' bound to the report. dt2 keeps the work-type labels from the stored procedure in display
        ' order.
        Dim ds As New DataSet1
        Dim dt2 As New DataTable
        dt2.Columns.Add("name")
        dt2.Columns.Add("noe")
        If DataGridView1.Rows.Count > 0 Then
            Dim dt As New DataTable
            ' The stored procedure receives the year as the text of t1 and the month as the
            ' selected index plus one as text, e.g. index 0 gives "1".
            Dim ad1 As New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", set_data.con)
            ad1.SelectCommand.CommandType = CommandType.StoredProcedure

            ad1.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            ad1.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(CStr(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
            ad1.Fill(dt)
            ' rd is the same object as dt.DefaultView, so setting its RowFilter makes the Count
            ' and indexing on dt.DefaultView below see only the filtered rows.
            Dim rd As DataView = dt.DefaultView
            ' Keeps rows other than the normal-work label whose employment code equals Val of te1,
            ' whose olaviat is not 10, and which carry the current organisation codes. The values
            ' are concatenated into the filter as quoted literals.
            rd.RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            If dt.DefaultView.Count > 0 Then
                For idx As Integer = 0 To dt.DefaultView.Count - 1

                    If karkard = "" Then
                        ' Column 9 of the procedure result is used as the work-type label; column
                        ' 13 is stored next to it in dt2.
                        karkard = Trim(dt.DefaultView(idx).Item(9).ToString)
                    Else
                        karkard = karkard & vbNewLine & Trim(dt.DefaultView(idx).Item(9).ToString)
                    End If

                    dt2.Rows.Add(Trim(dt.DefaultView(idx).Item(9).ToString), Trim(dt.DefaultView(idx).Item(13).ToString))

                Next
            End If
        End If
        ' The effective-work caption is always added last. Its value comes from the grid column
        ' with that header text, which is appended to nobate_kar after the per-type quantities, so
        ' the two line up.
        If karkard = "" Then
            karkard = "کارکرد موثر"
        Else
            karkard = karkard & vbNewLine & "کارکرد موثر"
        End If


        ' rep_set.seting is applied to the new report before any data or parameters are set on it.
        Dim rep As New rep_mohasebe_hogog
        rep_set.seting(rep)

        ' These receive the totals row's stacked values in order: benefit slots 1 to 3, deduction
        ' slots 1 to 3, commitment slots 1 and 2, then the summary columns. They feed the jam_
        ' parameters.
        Dim bime As String = ""
        Dim bazneshast As String = ""
        Dim malyat As String = ""
        Dim sanavat As String = ""
        Dim rozharfe As String = ""
        Dim etelaat_pardakhty As String = ""
        Dim kosorat As String = ""
        Dim mogarrymahaval As String = ""
        Dim jam_whole As String = ""
        ' Needs at least one row after row 0 and at least one amount column after code and name.
        ' Otherwise hogog stays empty and only captions and signatories are printed.
        If DataGridView1.Rows.Count > 1 And DataGridView1.Columns.Count > 2 Then
            For row As Integer = 1 To DataGridView1.Rows.Count - 1
                ' comment1..3, comment11..33, Jam1 and Jam2 are this employee's stacked values per
                ' slot, matching mazaya1..3, kosorat1..3 and taahodat1..2. jam_sum gathers the
                ' four summary columns.
                Dim code_p As String = ""
                Dim name_p As String = ""
                Dim nobate_kar As String = ""
                Dim comment1 As String = ""
                Dim comment2 As String = ""
                Dim comment3 As String = ""
                Dim comment11 As String = ""
                Dim comment22 As String = ""
                Dim comment33 As String = ""
                Dim Jam1 As String = ""
                Dim Jam2 As String = ""
                Dim jam_sum As String = ""

                ' Value.ToString fails on an empty cell, so every processed row must have a code
                ' in column 0 and a name in column 1.
                code_p = Trim(DataGridView1.Rows(row).Cells(0).Value.ToString)

                ' Loads this person's picture row into the typed p_etlate_persnel table, which
                ' accumulates across rows. Any error from the fill is swallowed, so a failed load
                ' does not stop the report.
                Dim ad_p1 As New SqlDataAdapter("select pic,code_p from  p_etlate_persnel where code_p=@code_p    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", set_data.con)
                ad_p1.SelectCommand.Parameters.AddWithValue("@code_p", code_p)
                ad_p1.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
                ad_p1.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                ad_p1.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
                ad_p1.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
                ad_p1.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                Dim dt7 As New DataTable
                Try
                    ad_p1.Fill(ds.Tables("p_etlate_persnel"))
                Catch
                End Try

                name_p = Trim(DataGridView1.Rows(row).Cells(1).Value.ToString)

                i = 1
                j = 1
                k = 1
                ' One line is added to nobate_kar for each label in dt2, keeping its line count
                ' equal to the captions in karkard before the effective-work line.
                If dt2.Rows.Count > 0 Then
                    Dim k6 As New DataTable

                    For kr As Integer = 0 To dt2.Rows.Count - 1

                        Dim ek As Integer = 0
                        Dim dak As Integer = 0
                        Dim dk As Integer = 0
                        Dim sum_ham_moafagh As String = "0"
                        '==============================
                        Dim sql_k6 As String
                        ' For the one label tested here, the query matches that exact name or the
                        ' variant named in the condition. Any other label matches every name
                        ' containing it, so one label can return several rows, such as separate
                        ' day, hour and minute entries. Only rows whose noe contains k are read.
                        If Trim(dt2.Rows(kr).Item(0).ToString) = "کارکرد عیدی" Then
                            sql_k6 = " select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=@code_estakhdam and sal_jari=@sal_jari and mah_jari=@mah_jari and code_p=@code_p and (name = @name or name = N'کارکرد عیدی _ روز' )  and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                        Else
                            sql_k6 = " select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=@code_estakhdam and sal_jari=@sal_jari and mah_jari=@mah_jari and code_p=@code_p and name like N'%' + @name + N'%' and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                        End If
                        Dim ad_k6 As New SqlDataAdapter(sql_k6, set_data.con)
                        ad_k6.SelectCommand.Parameters.AddWithValue("@code_estakhdam", Val(G_Frm_M_gozaresh_Hogog01a.te1.Text))
                        ad_k6.SelectCommand.Parameters.AddWithValue("@sal_jari", Val(G_Frm_M_gozaresh_Hogog01a.t1.Text))
                        ' The month is sent as a number here, the same index-plus-one value the
                        ' stored procedure receives as text.
                        ad_k6.SelectCommand.Parameters.AddWithValue("@mah_jari", Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1)
                        ad_k6.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row).Cells(0).Value.ToString))
                        ad_k6.SelectCommand.Parameters.AddWithValue("@name", Trim(dt2.Rows(kr).Item(0).ToString))
                        ad_k6.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
                        ad_k6.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        ad_k6.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
                        ad_k6.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
                        ad_k6.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        k6 = New DataTable
                        ad_k6.Fill(k6)

                        If k6.Rows.Count > 0 Then
                            ' Row names are scanned for the day and item words (into ek), the hour
                            ' word (into dak) and the minute word (into dk). A later matching row
                            ' overwrites an earlier one, and Val turns a non-numeric amount into
                            ' 0.
                            For i6 = 0 To k6.Rows.Count - 1

                                If InStr(k6.Rows(i6).Item(0).ToString, "روز") Then
                                    ek = Val(k6.Rows(i6).Item(1).ToString)
                                End If
                                If InStr(k6.Rows(i6).Item(0).ToString, "مورد") Then
                                    ek = Val(k6.Rows(i6).Item(1).ToString)
                                End If
                                If InStr(k6.Rows(i6).Item(0).ToString, "ساعت") Then
                                    dak = Val(k6.Rows(i6).Item(1).ToString)
                                End If
                                If InStr(k6.Rows(i6).Item(0).ToString, "دقیقه") Then
                                    dk = Val(k6.Rows(i6).Item(1).ToString)
                                End If
                            Next

                        End If
                        ' Formats the quantity. For example, ek 3, dak 2, dk 30 gives "3 _ 2 :
                        ' 30"; ek 0, dak 1, dk 15 gives "1 : 15"; ek 5 alone gives "5". When all
                        ' three are zero, sum_ham_moafagh keeps its initial "0".
                        If ek > 0 And (dak > 0 Or dk > 0) Then
                            sum_ham_moafagh = ek.ToString & " _ " & dak.ToString & " : " & dk.ToString


                        End If
                        If ek = 0 And (dak > 0 Or dk > 0) Then
                            sum_ham_moafagh = dak.ToString & " : " & dk.ToString
                        End If
                        If ek > 0 And (dak = 0 And dk = 0) Then
                            sum_ham_moafagh = ek.ToString
                        End If

                        If nobate_kar = "" Then
                            nobate_kar = sum_ham_moafagh
                        Else
                            nobate_kar = nobate_kar & vbNewLine & sum_ham_moafagh
                        End If
                    Next
                Else
                    ' With no labels nothing is fetched, and appending this empty string leaves
                    ' nobate_kar empty at this point.
                    Dim tedad_sati3 As String = ""

                    If nobate_kar = "" Then
                        nobate_kar = tedad_sati3
                    Else
                        nobate_kar = nobate_kar & vbNewLine & tedad_sati3
                    End If
                End If



                '//////////////////////////////////////////////////
                For ii As Integer = 2 To DataGridView1.Columns.Count - 1
                    ' Every column from index 2 on is treated as an amount.
                    Dim mablagh_str2 As String = ""


                    Try
                        ' Commas are stripped before CDec, and the number is reformatted with
                        ' thousands separators and rounded to a whole number, e.g. "1,250,000"
                        ' becomes 1250000 and back to "1,250,000". An empty or non-numeric cell
                        ' makes CDec throw and yields "0".
                        mablagh_str2 = Format(Val(CDec(Replace(Trim(DataGridView1.Rows(row).Cells(ii).Value.ToString), ",", ""))), "###,###,###,###,###,###,###,###")

                    Catch ex As Exception
                        mablagh_str2 = "0"

                    End Try

                    ' Zero formats with this pattern as an empty string, which Val reads as 0, so
                    ' it is replaced by "0". A grouped value such as "1,250" reads as 1 and is
                    ' kept.
                    If Val(mablagh_str2) = 0 Then
                        mablagh_str2 = "0"
                    End If

                    ' Only visible columns are placed in a slot; hidden columns are still checked
                    ' for the summary names further down.
                    If DataGridView1.Columns(ii).Visible = True Then

                        ' The first character of the column name picks the group. VB runs only the
                        ' first matching Case, so names starting with s are handled by the first
                        ' branch and never reach the later one that also lists s.
                        Select Case Mid(Trim(DataGridView1.Columns(ii).Name), 1, 1)
                            Case "M", "s"
                                ' Benefits are names starting with M plus sum_moavage. The column
                                ' whose header is the effective-work caption goes to nobate_kar
                                ' instead of a slot.
                                If Mid(Trim(DataGridView1.Columns(ii).Name), 1, 1) = "M" Or Trim(DataGridView1.Columns(ii).Name) = "sum_moavage" Then
                                    If Trim(DataGridView1.Columns(ii).HeaderText) <> "کارکرد موثر" Then

                                        ' Slot cycling example: with visible benefit columns A, B,
                                        ' C and D, A goes to slot 1, B to 2, C to 3 and D back to
                                        ' slot 1 as its second line. So mazaya1 reads A then D,
                                        ' and comment1 holds their values in that order.
                                        If i = 1 Then
                                            ' Captions are captured only from row 1, so all rows
                                            ' must show the same visible columns in the same order
                                            ' for values to stay beside their captions.
                                            If row = 1 Then
                                                If mazaya1 = "" Then
                                                    mazaya1 = Trim(DataGridView1.Columns(ii).HeaderText)
                                                Else
                                                    mazaya1 = mazaya1 & vbNewLine & Trim(DataGridView1.Columns(ii).HeaderText)
                                                End If
                                            End If

                                            If comment1 = "" Then
                                                comment1 = mablagh_str2
                                            Else
                                                comment1 = comment1 & vbNewLine & mablagh_str2
                                            End If
                                            i = 2

                                        ElseIf i = 2 Then
                                            If row = 1 Then
                                                If mazaya2 = "" Then
                                                    mazaya2 = Trim(DataGridView1.Columns(ii).HeaderText)
                                                Else
                                                    mazaya2 = mazaya2 & vbNewLine & Trim(DataGridView1.Columns(ii).HeaderText)
                                                End If
                                            End If

                                            If comment2 = "" Then
                                                comment2 = mablagh_str2
                                            Else
                                                comment2 = comment2 & vbNewLine & mablagh_str2
                                            End If
                                            i = 3

                                        ElseIf i = 3 Then
                                            If row = 1 Then
                                                If mazaya3 = "" Then
                                                    mazaya3 = Trim(DataGridView1.Columns(ii).HeaderText)
                                                Else
                                                    mazaya3 = mazaya3 & vbNewLine & Trim(DataGridView1.Columns(ii).HeaderText)
                                                End If
                                            End If

                                            If comment3 = "" Then
                                                comment3 = mablagh_str2
                                            Else
                                                comment3 = comment3 & vbNewLine & mablagh_str2
                                            End If
                                            i = 1
                                        End If

                                    Else
                                        ' This makes the effective-work amount the last line of
                                        ' nobate_kar, opposite the effective-work caption at the
                                        ' end of karkard.
                                        If nobate_kar = "" Then
                                            nobate_kar = mablagh_str2
                                        Else
                                            nobate_kar = nobate_kar & vbNewLine & mablagh_str2
                                        End If
                                    End If
                                Else
                                    ' Among names starting with s, only sum_mablag_maliat_gamli
                                    ' and sum_moavage_k can pass this test, because the other
                                    ' alternatives need a different first character. Those two
                                    ' join the deduction slots.
                                    If Mid(Trim(DataGridView1.Columns(ii).Name), 1, 1) = "o" Or
                                       Mid(Trim(DataGridView1.Columns(ii).Name), 1, 1) = "v" Or
                                       Trim(DataGridView1.Columns(ii).Name) = "mablag_maliat" Or
                                       Trim(DataGridView1.Columns(ii).Name) = "sum_mablag_maliat_gamli" Or
                                       Trim(DataGridView1.Columns(ii).Name) = "mogarrymahaval" Or
                                       Trim(DataGridView1.Columns(ii).Name) = "sum_moavage_k" Then

                                        ' Deductions rotate through three slots with k, exactly as
                                        ' benefits rotate with i.
                                        If k = 1 Then
                                            If row = 1 Then
                                                If kosorat1 = "" Then
                                                    kosorat1 = Trim(DataGridView1.Columns(ii).HeaderText)
                                                Else
                                                    kosorat1 = kosorat1 & vbNewLine & Trim(DataGridView1.Columns(ii).HeaderText)
                                                End If
                                            End If

                                            If comment11 = "" Then
                                                comment11 = mablagh_str2
                                            Else
                                                comment11 = comment11 & vbNewLine & mablagh_str2
                                            End If
                                            k = 2
                                        ElseIf k = 2 Then
                                            If row = 1 Then
                                                If kosorat2 = "" Then
                                                    kosorat2 = Trim(DataGridView1.Columns(ii).HeaderText)
                                                Else
                                                    kosorat2 = kosorat2 & vbNewLine & Trim(DataGridView1.Columns(ii).HeaderText)
                                                End If
                                            End If

                                            If comment22 = "" Then
                                                comment22 = mablagh_str2
                                            Else
                                                comment22 = comment22 & vbNewLine & mablagh_str2
                                            End If

                                            k = 3
                                        ElseIf k = 3 Then
                                            If row = 1 Then
                                                If kosorat3 = "" Then
                                                    kosorat3 = Trim(DataGridView1.Columns(ii).HeaderText)
                                                Else
                                                    kosorat3 = kosorat3 & vbNewLine & Trim(DataGridView1.Columns(ii).HeaderText)
                                                End If
                                            End If

                                            If comment33 = "" Then
                                                comment33 = mablagh_str2
                                            Else
                                                comment33 = comment33 & vbNewLine & mablagh_str2
                                            End If
                                            k = 1
                                        End If
                                    End If
                                End If

                            ' Here names starting with o or v, plus mablag_maliat and
                            ' mogarrymahaval, become deductions. Any other name reaching this
                            ' branch adds nothing to the report.
                            Case "o", "v", "m", "s"
                                If Mid(Trim(DataGridView1.Columns(ii).Name), 1, 1) = "o" Or
                                   Mid(Trim(DataGridView1.Columns(ii).Name), 1, 1) = "v" Or
                                   Trim(DataGridView1.Columns(ii).Name) = "mablag_maliat" Or
                                   Trim(DataGridView1.Columns(ii).Name) = "sum_mablag_maliat_gamli" Or
                                   Trim(DataGridView1.Columns(ii).Name) = "mogarrymahaval" Or
                                   Trim(DataGridView1.Columns(ii).Name) = "sum_moavage_k" Then

                                    If k = 1 Then
                                        If row = 1 Then
                                            If kosorat1 = "" Then
                                                kosorat1 = Trim(DataGridView1.Columns(ii).HeaderText)
                                            Else
                                                kosorat1 = kosorat1 & vbNewLine & Trim(DataGridView1.Columns(ii).HeaderText)
                                            End If
                                        End If

                                        If comment11 = "" Then
                                            comment11 = mablagh_str2
                                        Else
                                            comment11 = comment11 & vbNewLine & mablagh_str2
                                        End If
                                        k = 2
                                    ElseIf k = 2 Then
                                        If row = 1 Then
                                            If kosorat2 = "" Then
                                                kosorat2 = Trim(DataGridView1.Columns(ii).HeaderText)
                                            Else
                                                kosorat2 = kosorat2 & vbNewLine & Trim(DataGridView1.Columns(ii).HeaderText)
                                            End If
                                        End If

                                        If comment22 = "" Then
                                            comment22 = mablagh_str2
                                        Else
                                            comment22 = comment22 & vbNewLine & mablagh_str2
                                        End If

                                        k = 3
                                    ElseIf k = 3 Then
                                        If row = 1 Then
                                            If kosorat3 = "" Then
                                                kosorat3 = Trim(DataGridView1.Columns(ii).HeaderText)
                                            Else
                                                kosorat3 = kosorat3 & vbNewLine & Trim(DataGridView1.Columns(ii).HeaderText)
                                            End If
                                        End If

                                        If comment33 = "" Then
                                            comment33 = mablagh_str2
                                        Else
                                            comment33 = comment33 & vbNewLine & mablagh_str2
                                        End If
                                        k = 1
                                    End If
                                End If

                            ' Columns whose names start with t alternate between two commitment
                            ' slots with j.
                            Case "t"
                                If j = 1 Then
                                    If row = 1 Then
                                        If taahodat1 = "" Then
                                            taahodat1 = Trim(DataGridView1.Columns(ii).HeaderText)
                                        Else
                                            taahodat1 = taahodat1 & vbNewLine & Trim(DataGridView1.Columns(ii).HeaderText)
                                        End If
                                    End If
                                    If Jam1 = "" Then
                                        Jam1 = mablagh_str2
                                    Else
                                        Jam1 = Jam1 & vbNewLine & mablagh_str2
                                    End If
                                    j = 2


                                ElseIf j = 2 Then
                                    If row = 1 Then
                                        If taahodat2 = "" Then
                                            taahodat2 = Trim(DataGridView1.Columns(ii).HeaderText)
                                        Else
                                            taahodat2 = taahodat2 & vbNewLine & Trim(DataGridView1.Columns(ii).HeaderText)
                                        End If
                                    End If
                                    If Jam2 = "" Then
                                        Jam2 = mablagh_str2
                                    Else
                                        Jam2 = Jam2 & vbNewLine & mablagh_str2
                                    End If
                                    j = 1
                                End If
                        End Select
                    End If


                    ' These four summary columns are collected whether visible or not, separated
                    ' by a blank line, e.g. values 100 and 40 give "100", an empty line, then
                    ' "40".
                    If Trim(DataGridView1.Columns(ii).Name) = "sum_mazaya" Or
                                Trim(DataGridView1.Columns(ii).Name) = "sum_kosorat" Or
                                Trim(DataGridView1.Columns(ii).Name) = "sum_tahodatt" Or
                                Trim(DataGridView1.Columns(ii).Name) = "sum_daryafti" Then

                        If jam_sum = "" Then
                            jam_sum = mablagh_str2
                        Else
                            jam_sum = jam_sum & vbNewLine & vbNewLine & mablagh_str2
                        End If

                    End If

                Next
                ' Every row except the last is added to hogog, with its grid row index as the last
                ' field. The last row's stacked values become the totals parameters instead.
                If row <> DataGridView1.Rows.Count - 1 Then
                    ds.Tables("hogog").Rows.Add(code_p, name_p, nobate_kar, comment1, comment2, comment3, comment11, comment22, comment33, Jam1, Jam2, jam_sum, row)
                Else
                    bime = comment1
                    bazneshast = comment2
                    malyat = comment3
                    sanavat = comment11
                    rozharfe = comment22
                    etelaat_pardakhty = comment33
                    kosorat = Jam1
                    mogarrymahaval = Jam2
                    jam_whole = jam_sum
                End If

            Next
        End If

        ' Bound after the loop, so both p_etlate_persnel and hogog already hold every row.
        rep.SetDataSource(ds)

        Dim semat1 As String = ""
        Dim semat2 As String = ""
        Dim semat3 As String = ""
        Dim name1 As String = ""
        Dim name2 As String = ""
        Dim name3 As String = ""
        Dim dt1 As New DataTable
        Dim tarikh As String
        tarikh = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & set_mah(CStr(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1)).ToString & "/01"
        tarikh = set_data.date_roze
        ' Signatories are looked up for the date last assigned to tarikh, by rank first, second
        ' and third. A missing rank leaves its title and name empty.
        dt1 = select_amzakonade(tarikh, "اول")

        If dt1.Rows.Count > 0 Then
            ' Only the first returned row is used: column 0 is semat and column 1 is name, as
            ' selected in select_amzakonade.
            semat1 = Trim(dt1.Rows(0).Item(0).ToString)
            name1 = Trim(dt1.Rows(0).Item(1).ToString)
        End If
        dt1 = select_amzakonade(tarikh, "دوم")
        If dt1.Rows.Count > 0 Then
            semat2 = Trim(dt1.Rows(0).Item(0).ToString)
            name2 = Trim(dt1.Rows(0).Item(1).ToString)
        End If
        dt1 = select_amzakonade(tarikh, "سوم")
        If dt1.Rows.Count > 0 Then
            semat3 = Trim(dt1.Rows(0).Item(0).ToString)
            name3 = Trim(dt1.Rows(0).Item(1).ToString)
        End If


        rep.SetParameterValue("samat1", semat1)
        rep.SetParameterValue("name1", name1)
        rep.SetParameterValue("samat2", semat2)
        rep.SetParameterValue("name2", name2)
        rep.SetParameterValue("samat3", semat3)
        rep.SetParameterValue("name3", name3)

        rep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        ' The month name comes from set_name_mah with the index plus one. The estakhdam parameter
        ' shows the text of te2, while the filtering above used te1.
        rep.SetParameterValue("mah", Trim(set_name_mah(CStr(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))))
        rep.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
        rep.SetParameterValue("shercat", Trim(set_data.name_shercat))
        ' When CheckBx2 is checked the print date is left blank. Otherwise the year, month and day
        ' of dRemoteDate are passed through MiladiToShamsi.tabdil.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            rep.SetParameterValue("tarikh", "")
        Else
            rep.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year(), dRemoteDate.Month(), dRemoteDate.Day()))
        End If


        ' Caption parameters pair with the stacked values in hogog: karkard with nobate_kar,
        ' mazaya1..3 with comment1..3, kosorat1..3 with comment11..33, and taahodat1..2 with Jam1
        ' and Jam2.
        rep.SetParameterValue("karkard", karkard)
        rep.SetParameterValue("mazaya1", mazaya1)
        rep.SetParameterValue("bimebazneshategi", False)
        rep.SetParameterValue("mazaya2", mazaya2)
        rep.SetParameterValue("mazaya3", mazaya3)
        rep.SetParameterValue("kosorat1", kosorat1)
        rep.SetParameterValue("kosorat2", kosorat2)
        rep.SetParameterValue("kosorat3", kosorat3)
        rep.SetParameterValue("taahodat1", taahodat1)
        rep.SetParameterValue("taahodat2", taahodat2)


        ' Totals-row values go to the jam_ parameters in slot order. They stay empty when the grid
        ' had too few rows to reach the loop.
        rep.SetParameterValue("jam_mazaya1", bime)
        rep.SetParameterValue("jam_mazaya2", bazneshast)
        rep.SetParameterValue("jam_mazaya3", malyat)
        rep.SetParameterValue("jam_kosorat1", sanavat)
        rep.SetParameterValue("jam_kosorat2", rozharfe)
        rep.SetParameterValue("jam_kosorat3", etelaat_pardakhty)
        rep.SetParameterValue("jam_taahodat1", kosorat)
        rep.SetParameterValue("jam_taahodat2", mogarrymahaval)
        rep.SetParameterValue("jam_kol", jam_whole)

        rep.SetParameterValue("Noe", "لیست جمع حقوق و مزایا ماه")
        ' ShowDialog blocks until the viewer form closes. The report source is cleared before
        ' Close and Dispose, so the shared Form_gozaresh viewer no longer refers to the disposed
        ' report.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rep.Close()
        rep.Dispose()

    End Sub

    ''' <summary>
    ''' Returns the title and name of signatories of the given rank whose range date_as to date_ta
    ''' includes tarikh, within the current organisation codes. It may return zero or several rows;
    ''' the caller reads only the first.
    ''' </summary>
    Private Function select_amzakonade(ByVal tarikh As String, ByVal amzakonade As String) As DataTable
        Dim ad As New SqlDataAdapter("select semat,name from amzakonadegan where date_as<=@tarikh and date_ta>=@tarikh and amzakonade=@amzakonade  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", set_data.con)
        ad.SelectCommand.Parameters.AddWithValue("@tarikh", tarikh)
        ad.SelectCommand.Parameters.AddWithValue("@amzakonade", amzakonade)
        ad.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
        ad.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        ad.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
        ad.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
        ad.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim dt As New DataTable
        ' Fill opens set_data.con if it is closed and closes it again afterwards, so no explicit
        ' open is needed here.
        ad.Fill(dt)
        Return dt
    End Function


End Class
