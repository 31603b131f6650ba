' Builds a Crystal Reports listing from the rows and visible columns of DataGridView1 and shows it
' in Form_gozaresh, unless NoeMali is 3, in which case the work goes to printDeh instead. print
' first reads the monthly entries into karkard labels and a helper table dt. It then walks each
' grid row from index 1, querying per-person values for every dt entry and sorting each amount
' column into the mazaya, kosorat, taahodat or s_kol strings by the first letter of the column
' name. Every row but the last becomes a record in the hogog table of a DataSet1, and the last row
' fills the jam_ report parameters. select_amzakonade supplies up to three signers, and every
' query is scoped by the same code_a, code_sh, code_b, code_da and code_dy values over con.
Imports Fensaro.set_data
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each report cell is built as a newline-joined string, so line N of a header parameter must
    ''' line up with line N of the matching per-row value string; most of the branching below exists
    ''' to keep that alignment.
    ''' </summary>
    Private Sub print()
        ' When NoeMali is 3, everything is handed to printDeh and none of the code below runs.
        If NoeMali = 3 Then

            printDeh()
        Else


            ' Header text collectors, filled only from the first data row; each holds one column
            ' header per line for its slot.
            Dim mazaya1 As String = ""
            Dim mazaya2 As String = ""
            Dim mazaya3 As String = ""
            Dim kosorat1 As String = ""
            Dim kosorat2 As String = ""
            Dim kosorat3 As String = ""
            Dim taahodat1 As String = ""
            Dim taahodat2 As String = ""
            Dim p_pay As Boolean = False
            Dim p_sandogh As Boolean = False
            Dim p_maliat As Boolean = False
            ' Round-robin slot indexes that cycle 1→2→3→1 (taahodat cycles 1→2→1). With visible M
            ' columns A, B, C, D, the slots are 1, 2, 3, 1, so mazaya1 gets A and D on two lines.
            ' They are reset for every grid row at 107.
            Dim mazayaS As Integer = 1
            Dim kosoratS As Integer = 1
            Dim taahodatS As Integer = 1
            ' Collects the report's karkard header labels, one per line; the fixed label added at
            ' 60 always closes the list.
            Dim karkard As String = ""

            Dim ds As New DataSet1

            ' Holds the name and noe of each extra karkard item. Its row order fixes the order of
            ' the lines that each person's s_karkard gets at 163, so those lines match the karkard
            ' labels above.
            Dim dt As New DataTable
            dt.Columns.Add("name")
            dt.Columns.Add("noe")
            If DataGridView1.Rows.Count > 0 Then
                Dim dt_karkard_etelaat As New DataTable

                Dim da_karkard_etelaat As New SqlClient.SqlDataAdapter("karkard_Ev_Etelaate_Mahane", con)
                da_karkard_etelaat.SelectCommand.CommandType = CommandType.StoredProcedure
                ' The stored procedure takes the year as the trimmed text of t1 and the month as
                ' c1's SelectedIndex plus 1, so index 0 means month 1.
                da_karkard_etelaat.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
                da_karkard_etelaat.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))

                da_karkard_etelaat.Fill(dt_karkard_etelaat)
                ' The view keeps only entries for the employment code typed in te1 and the current
                ' code_a…code_dy values. It drops the fixed label row and any row whose olaviat is
                ' 10, because the fixed label is appended separately at 60.
                dt_karkard_etelaat.DefaultView.RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                If dt_karkard_etelaat.DefaultView.Count > 0 Then
                    For i As Integer = 0 To dt_karkard_etelaat.DefaultView.Count - 1
                        If karkard = "" Then
                            ' Column 9 of the procedure result is read as the label and column 13
                            ' as the noe value. These are positional reads, so a change in the
                            ' procedure's column order changes what is shown.
                            karkard = Trim(dt_karkard_etelaat.DefaultView(i)(9).ToString())

                        Else
                            karkard += vbNewLine & Trim(dt_karkard_etelaat.DefaultView(i)(9).ToString())

                        End If
                        dt.Rows.Add({Trim(dt_karkard_etelaat.DefaultView(i)(9).ToString()), Trim(dt_karkard_etelaat.DefaultView(i)(13).ToString())})
                    Next

                End If
            End If


            ' The fixed label is always appended last, so karkard is never empty. Its line is
            ' filled per row by the column whose header equals the same label (see 244).
            If karkard = "" Then
                karkard = "کارکرد موثر"
            Else
                karkard &= vbNewLine & "کارکرد موثر"
            End If


            Dim rep_mohasebe_hogog As New rep_mohasebe_hogog
            seting(rep_mohasebe_hogog)
            Dim jam_mazaya1 As String = ""
            Dim jam_mazaya2 As String = ""
            Dim jam_mazaya3 As String = ""
            Dim jam_kosorat1 As String = ""
            Dim jam_kosorat2 As String = ""
            Dim jam_kosorat3 As String = ""
            Dim jam_taahodat1 As String = ""
            Dim jam_taahodat2 As String = ""
            Dim jam_kol As String = ""
            ' Row 0 is skipped and amounts start at column 2, so at least two rows and three
            ' columns are needed. Column 0 holds code_p and column 1 is copied as s_dt_d.
            If DataGridView1.Rows.Count > 1 And DataGridView1.Columns.Count > 2 Then
                ' j starts at 1; the last row is not written as a record but read as totals (see
                ' 379).
                For j As Integer = 1 To DataGridView1.Rows.Count - 1
                    Dim sql1 As String = ""
                    Dim s_dt_d As String = ""
                    Dim s_karkard As String = ""
                    Dim s_mazaya1 As String = ""
                    Dim s_mazaya2 As String = ""
                    Dim s_mazaya3 As String = ""
                    Dim s_kosorat1 As String = ""
                    Dim s_kosorat2 As String = ""
                    Dim s_kosorat3 As String = ""
                    Dim s_taahodat1 As String = ""
                    Dim s_taahodat2 As String = ""
                    Dim s_kol As String = ""
                    ' sql1 is the code_p of the current row; it is also the first field of the
                    ' hogog record.
                    sql1 = Trim(DataGridView1.Rows(j).Cells(0).Value.ToString)
                    ' Loads pic and code_p for this person into ds's p_etlate_persnel table, so
                    ' the table gathers one lookup per grid row. Any exception from Fill is caught
                    ' and ignored, so a person with no record still gets a row.
                    Dim da_amval_etelaat As New SqlClient.SqlDataAdapter("select pic,code_p from    p_etlate_persnel where code_p=@code_p    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", con)
                    da_amval_etelaat.SelectCommand.Parameters.AddWithValue("@code_p", sql1)
                    da_amval_etelaat.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                    da_amval_etelaat.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                    da_amval_etelaat.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                    da_amval_etelaat.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                    da_amval_etelaat.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                    Dim dt_adress_aks As New DataTable
                    Try
                        da_amval_etelaat.Fill(ds.Tables("p_etlate_persnel"))

                    Catch ex As Exception
                    End Try
                    s_dt_d = Trim(DataGridView1.Rows(j).Cells(1).Value.ToString)
                    ' Slots restart at 1 for each row, so a row's k-th visible M column lands in
                    ' the same slot as the k-th header taken from row 1.
                    mazayaS = 1
                    kosoratS = 1
                    taahodatS = 1
                    If dt.Rows.Count > 0 Then
                        Dim dt_mahane As New DataTable
                        For rw As Integer = 0 To dt.Rows.Count - 1
                            Dim Sharrouz As Integer = 0
                            Dim Ssa3at As Integer = 0
                            Dim Sdaghighe As Integer = 0
                            Dim SdaghigheTot As String = "0"
                            Dim shart_name As String
                            ' The one label compared here is matched exactly; every other label is
                            ' matched as a substring through LIKE, so a longer entry name that
                            ' contains it is returned as well.
                            If Trim(dt.Rows(rw)(0).ToString) = "کارکرد عیدی" Then
                                shart_name = "name = @name"
                            Else
                                shart_name = "name like N'%' + @name + N'%'"

                            End If
                            ' Only entries whose noe contains k are read, and the year, month and
                            ' employment code come from the same controls as at 39.
                            Dim da_mahane As New SqlClient.SqlDataAdapter(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=@code_estakhdam and sal_jari=@sal_jari and mah_jari=@mah_jari and code_p=@code_p and " & shart_name & " and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", con)
                            da_mahane.SelectCommand.Parameters.AddWithValue("@code_estakhdam", Val(G_Frm_M_gozaresh_Hogog01a.te1.Text))
                            da_mahane.SelectCommand.Parameters.AddWithValue("@sal_jari", Val(G_Frm_M_gozaresh_Hogog01a.t1.Text))
                            da_mahane.SelectCommand.Parameters.AddWithValue("@mah_jari", Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1)
                            da_mahane.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(j).Cells(0).Value.ToString))
                            da_mahane.SelectCommand.Parameters.AddWithValue("@name", Trim(dt.Rows(rw)(0).ToString))
                            da_mahane.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                            da_mahane.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                            da_mahane.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                            da_mahane.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                            da_mahane.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                            dt_mahane = New DataTable
                            da_mahane.Fill(dt_mahane)
                            ' Each returned entry name is tested against four unit words. The
                            ' first two both set Sharrouz, the third sets Ssa3at and the fourth
                            ' sets Sdaghighe. A later match overwrites an earlier one, and Val
                            ' turns a non-numeric magdar into 0.
                            If dt_mahane.Rows.Count > 0 Then
                                For rw2 As Integer = 0 To dt_mahane.Rows.Count - 1
                                    If InStr(dt_mahane.Rows(rw2)(0).ToString, "روز") Then
                                        Sharrouz = Val(dt_mahane.Rows(rw2)(1).ToString)
                                    End If
                                    If InStr(dt_mahane.Rows(rw2)(0).ToString, "مورد") Then
                                        Sharrouz = Val(dt_mahane.Rows(rw2)(1).ToString)
                                    End If
                                    If InStr(dt_mahane.Rows(rw2)(0).ToString, "ساعت") Then
                                        Ssa3at = Val(dt_mahane.Rows(rw2)(1).ToString)
                                    End If
                                    If InStr(dt_mahane.Rows(rw2)(0).ToString, "دقیقه") Then
                                        Sdaghighe = Val(dt_mahane.Rows(rw2)(1).ToString)
                                    End If

                                Next
                            End If
                            ' Worked examples: 2, 3, 15 gives "2 _ 3 : 15"; 0, 3, 0 gives "3 : 0";
                            ' 5, 0, 0 gives "5". When all three are 0, SdaghigheTot keeps its
                            ' initial "0".
                            If Sharrouz > 0 And (Ssa3at > 0 Or Sdaghighe > 0) Then
                                SdaghigheTot = Sharrouz.ToString() & " _ " & Ssa3at.ToString() & " : " & Sdaghighe.ToString()
                            End If
                            If Sharrouz = 0 And (Ssa3at > 0 Or Sdaghighe > 0) Then
                                SdaghigheTot = Ssa3at.ToString() & " : " & Sdaghighe.ToString()
                            End If
                            If Sharrouz > 0 And (Ssa3at = 0 And Sdaghighe = 0) Then
                                SdaghigheTot = Sharrouz.ToString()
                            End If
                            ' Exactly one line is appended per dt row, so the per-person lines
                            ' stay in the same positions as the karkard labels.
                            If s_karkard = "" Then
                                s_karkard = SdaghigheTot
                            Else
                                s_karkard &= vbNewLine & SdaghigheTot

                            End If

                        Next
                    Else
                        ' With no extra items, the assignment adds nothing (s_karkard stays
                        ' empty). The row's only karkard line then comes from the column handled
                        ' at 244.
                        Dim SdaghigheTot As String = ""
                        If s_karkard = "" Then
                            s_karkard = SdaghigheTot
                        Else
                            s_karkard &= vbNewLine & SdaghigheTot

                        End If
                    End If

                    ' First pass over the amount columns: it fills the bucket strings and the
                    ' first part of s_kol.
                    For i As Integer = 2 To DataGridView1.Columns.Count - 1
                        Dim mablag As String = ""
                        Try
                            ' Commas are stripped, the text goes through CDec and Val, and the
                            ' result is regrouped; for example "1250000" becomes "1,250,000". A
                            ' Nothing or non-numeric cell throws and becomes "0". A zero value
                            ' formats to an empty string under the # pattern, and the next line
                            ' turns it into "0".
                            mablag = Format(Val(CDec(Replace(Trim(DataGridView1.Rows(j).Cells(i).Value.ToString), ",", ""))), "###,###,###,###,###,###,###,###")
                        Catch ex As Exception
                            mablag = "0"
                        End Try
                        ' Val stops at the first comma, so "1,250,000" reads as 1 and is kept;
                        ' only blank or zero-valued text is replaced with "0".
                        If Val(mablag) = 0 Then mablag = "0"
                        ' Hidden columns are left out of every bucket, which keeps the slot order
                        ' equal to the visible column order. The s_kol check at 332 ignores
                        ' visibility.
                        If DataGridView1.Columns(i).Visible = True Then
                            Dim vrow As String
                            ' The first character of the column Name picks the bucket. The
                            ' comparison is case-sensitive, so M and m take different paths.
                            vrow = Mid(Trim(DataGridView1.Columns(i).Name), 1, 1)
                            If vrow = "M" Or vrow = "s" Or vrow = "o" Or vrow = "v" Or vrow = "m" Then
                                ' Names starting with M, or exactly sum_moavage, go to mazaya.
                                ' Names starting with s or m that are not listed in the kosorat
                                ' branch (for example sum_mazaya) fall into neither branch and
                                ' reach only the s_kol check.
                                If vrow = "M" Or Trim(DataGridView1.Columns(i).Name) = "sum_moavage" Then
                                    ' The column whose header is the fixed karkard label skips the
                                    ' slots and adds its amount to s_karkard. It is appended after
                                    ' the dt lines, so it matches the last karkard label.
                                    If Trim(DataGridView1.Columns(i).HeaderText) <> "کارکرد موثر" Then
                                        If mazayaS = 1 Then
                                            ' Header text is taken only on the first data row.
                                            ' Later rows add only amounts and depend on the same
                                            ' visible columns being in the same order.
                                            If j = 1 Then
                                                If mazaya1 = "" Then
                                                    mazaya1 = Trim(DataGridView1.Columns(i).HeaderText)
                                                Else
                                                    mazaya1 &= vbNewLine & Trim(DataGridView1.Columns(i).HeaderText)

                                                End If
                                            End If
                                            If s_mazaya1 = "" Then
                                                s_mazaya1 = mablag
                                            Else
                                                s_mazaya1 &= vbNewLine & mablag
                                            End If
                                            mazayaS = 2
                                        ElseIf mazayaS = 2 Then
                                            If j = 1 Then
                                                If mazaya2 = "" Then
                                                    mazaya2 = Trim(DataGridView1.Columns(i).HeaderText)
                                                Else
                                                    mazaya2 &= vbNewLine & Trim(DataGridView1.Columns(i).HeaderText)
                                                End If
                                            End If
                                            If s_mazaya2 = "" Then
                                                s_mazaya2 = mablag
                                            Else
                                                s_mazaya2 &= vbNewLine & mablag
                                            End If
                                            mazayaS = 3
                                        ElseIf mazayaS = 3 Then

                                            If j = 1 Then
                                                If mazaya3 = "" Then
                                                    mazaya3 = Trim(DataGridView1.Columns(i).HeaderText)
                                                Else
                                                    mazaya3 &= vbNewLine & Trim(DataGridView1.Columns(i).HeaderText)
                                                End If
                                            End If

                                            If s_mazaya3 = "" Then
                                                s_mazaya3 = mablag
                                            Else
                                                s_mazaya3 &= vbNewLine & mablag
                                            End If

                                            mazayaS = 1
                                        End If
                                    Else

                                        If s_karkard = "" Then
                                            s_karkard = mablag
                                        Else
                                            s_karkard &= vbNewLine & mablag

                                        End If

                                    End If
                                ElseIf vrow = "o" Or vrow = "v" Or Trim(DataGridView1.Columns(i).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(i).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(i).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(i).Name) = "sum_moavage_k" Then
                                    ' kosorat uses the same three-slot rotation as mazaya but has
                                    ' its own counter, so the two buckets do not affect each
                                    ' other's slot positions.
                                    If kosoratS = 1 Then
                                        If j = 1 Then
                                            If kosorat1 = "" Then
                                                kosorat1 = Trim(DataGridView1.Columns(i).HeaderText)
                                            Else
                                                kosorat1 &= vbNewLine & Trim(DataGridView1.Columns(i).HeaderText)
                                            End If
                                        End If
                                        If s_kosorat1 = "" Then
                                            s_kosorat1 = mablag
                                        Else
                                            s_kosorat1 &= vbNewLine & mablag
                                        End If
                                        kosoratS = 2
                                    ElseIf kosoratS = 2 Then
                                        If j = 1 Then
                                            If kosorat2 = "" Then
                                                kosorat2 = Trim(DataGridView1.Columns(i).HeaderText)
                                            Else
                                                kosorat2 &= vbNewLine & Trim(DataGridView1.Columns(i).HeaderText)
                                            End If
                                        End If
                                        If s_kosorat2 = "" Then
                                            s_kosorat2 = mablag
                                        Else
                                            s_kosorat2 &= vbNewLine & mablag
                                        End If
                                        kosoratS = 3
                                    ElseIf kosoratS = 3 Then
                                        If j = 1 Then
                                            If kosorat3 = "" Then
                                                kosorat3 = Trim(DataGridView1.Columns(i).HeaderText)
                                            Else
                                                kosorat3 &= vbNewLine & Trim(DataGridView1.Columns(i).HeaderText)
                                            End If
                                        End If
                                        If s_kosorat3 = "" Then
                                            s_kosorat3 = mablag
                                        Else
                                            s_kosorat3 &= vbNewLine & mablag
                                        End If
                                        kosoratS = 1
                                    End If
                                End If
                            ElseIf vrow = "t" Then
                                If taahodatS = 1 Then
                                    If j = 1 Then
                                        If taahodat1 = "" Then
                                            taahodat1 = Trim(DataGridView1.Columns(i).HeaderText)
                                        Else
                                            taahodat1 &= vbNewLine & Trim(DataGridView1.Columns(i).HeaderText)
                                        End If
                                    End If

                                    If s_taahodat1 = "" Then
                                        s_taahodat1 = mablag
                                    Else
                                        s_taahodat1 &= vbNewLine & mablag
                                    End If
                                    taahodatS = 2
                                ElseIf taahodatS = 2 Then
                                    If j = 1 Then
                                        If taahodat2 = "" Then
                                            taahodat2 = Trim(DataGridView1.Columns(i).HeaderText)
                                        Else
                                            taahodat2 &= vbNewLine & Trim(DataGridView1.Columns(i).HeaderText)
                                        End If
                                    End If


                                    If s_taahodat2 = "" Then
                                        s_taahodat2 = mablag
                                    Else
                                        s_taahodat2 &= vbNewLine & mablag
                                    End If
                                    taahodatS = 1
                                End If
                            End If
                        End If
                        ' The four total columns are appended to s_kol in grid column order,
                        ' whether or not they are visible.
                        If (Trim(DataGridView1.Columns(i).Name) = "sum_mazaya") Or (Trim(DataGridView1.Columns(i).Name) = "sum_kosorat") Or (Trim(DataGridView1.Columns(i).Name) = "sum_tahodatt") Or (Trim(DataGridView1.Columns(i).Name) = "sum_daryafti") Then
                            If s_kol = "" Then
                                s_kol = mablag
                            Else
                                s_kol &= vbNewLine & mablag
                            End If
                        End If

                    Next


                    ' A second pass appends the three mashmol columns, so they always follow the
                    ' totals inside s_kol whatever their grid position. Only visible ones are
                    ' added, and each one that is added sets its flag.
                    For i As Integer = 2 To DataGridView1.Columns.Count - 1
                        Dim mablag As String = ""
                        Try
                            mablag = Format(Val(CDec(Replace(Trim(DataGridView1.Rows(j).Cells(i).Value.ToString), ",", ""))), "###,###,###,###,###,###,###,###")
                        Catch ex As Exception
                            mablag = "0"
                        End Try
                        If Val(mablag) = 0 Then mablag = "0"
                        If DataGridView1.Columns(i).Visible = True Then
                            If Trim(DataGridView1.Columns(i).Name) = "bime_mashmol" Then
                                If s_kol = "" Then
                                    s_kol = mablag
                                Else
                                    s_kol &= vbNewLine & mablag
                                End If

                                ' Of the three flags, only p_sandogh is passed to the report (see
                                ' 430).
                                p_pay = True
                            End If
                            If Trim(DataGridView1.Columns(i).Name) = "maliat_mashmol" Then
                                If s_kol = "" Then
                                    s_kol = mablag
                                Else
                                    s_kol &= vbNewLine & mablag
                                End If
                                p_maliat = True
                            End If
                            If Trim(DataGridView1.Columns(i).Name) = "bime_mashmol_baznashastagi" Then
                                If s_kol = "" Then
                                    s_kol = mablag
                                Else
                                    s_kol &= vbNewLine & mablag
                                End If
                                p_sandogh = True
                            End If
                        End If
                    Next
                    ' For example, with five grid rows, rows 1 to 3 become hogog records numbered
                    ' by j, and row 4 supplies the jam_ values instead of a record.
                    If j <> DataGridView1.Rows.Count - 1 Then
                        ' The field order must match the columns of the hogog table in DataSet1,
                        ' with j last as the row number.
                        ds.Tables("hogog").Rows.Add(sql1, s_dt_d, s_karkard, s_mazaya1, s_mazaya2, s_mazaya3, s_kosorat1, s_kosorat2, s_kosorat3, s_taahodat1, s_taahodat2, s_kol, j)
                    Else
                        jam_mazaya1 = s_mazaya1
                        jam_mazaya2 = s_mazaya2
                        jam_mazaya3 = s_mazaya3
                        jam_kosorat1 = s_kosorat1
                        jam_kosorat2 = s_kosorat2
                        jam_kosorat3 = s_kosorat3
                        jam_taahodat1 = s_taahodat1
                        jam_taahodat2 = s_taahodat2
                        jam_kol = s_kol
                    End If

                Next

            End If


            ' The data source is attached only after all hogog and p_etlate_persnel rows have been
            ' added.
            rep_mohasebe_hogog.SetDataSource(ds)
            Dim s_name1 As String = ""
            Dim s_semat1 As String = ""
            Dim s_name2 As String = ""
            Dim s_semat2 As String = ""
            Dim s_name3 As String = ""
            Dim s_semat3 As String = ""
            Dim dt_sign As New DataTable

            Dim sign_s_dt_d As String = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString & "/01"
            sign_s_dt_d = set_data.date_roze
            ' The three signer positions are queried with fixed position literals. Each takes
            ' semat and name from the first returned row and stays blank if there is none.
            dt_sign = select_amzakonade(sign_s_dt_d, "اول")
            If dt_sign.Rows.Count > 0 Then
                s_semat1 = Trim(dt_sign.Rows(0)(0).ToString)
                s_name1 = Trim(dt_sign.Rows(0)(1).ToString())
            End If
            dt_sign = select_amzakonade(sign_s_dt_d, "دوم")
            If dt_sign.Rows.Count > 0 Then
                s_semat2 = Trim(dt_sign.Rows(0)(0).ToString)
                s_name2 = Trim(dt_sign.Rows(0)(1).ToString())
            End If
            dt_sign = select_amzakonade(sign_s_dt_d, "سوم")
            If dt_sign.Rows.Count > 0 Then
                s_semat3 = Trim(dt_sign.Rows(0)(0).ToString)
                s_name3 = Trim(dt_sign.Rows(0)(1).ToString())
            End If
            rep_mohasebe_hogog.SetParameterValue("samat1", s_semat1)
            rep_mohasebe_hogog.SetParameterValue("name1", s_name1)
            rep_mohasebe_hogog.SetParameterValue("samat2", s_semat2)
            rep_mohasebe_hogog.SetParameterValue("name2", s_name2)
            rep_mohasebe_hogog.SetParameterValue("samat3", s_semat3)
            rep_mohasebe_hogog.SetParameterValue("name3", s_name3)
            ' Tells the report whether the bime_mashmol_baznashastagi column was visible and
            ' printed.
            rep_mohasebe_hogog.SetParameterValue("bimebazneshategi", p_sandogh)
            rep_mohasebe_hogog.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            ' set_name_mah receives the same one-based month number used in the queries above.
            rep_mohasebe_hogog.SetParameterValue("mah", Trim(set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
            rep_mohasebe_hogog.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
            If NoeMali = 3 Then
                rep_mohasebe_hogog.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
            Else
                rep_mohasebe_hogog.SetParameterValue("shercat", Trim(set_data.name_shercat))
            End If
            ' When CheckBx2 is checked the date is left blank; otherwise the parts of dRemoteDate
            ' are passed through tabdil.
            If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
                rep_mohasebe_hogog.SetParameterValue("tarikh", "")
            Else
                rep_mohasebe_hogog.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
            End If
            rep_mohasebe_hogog.SetParameterValue("karkard", karkard)
            rep_mohasebe_hogog.SetParameterValue("mazaya1", mazaya1)
            rep_mohasebe_hogog.SetParameterValue("mazaya2", mazaya2)
            rep_mohasebe_hogog.SetParameterValue("mazaya3", mazaya3)
            rep_mohasebe_hogog.SetParameterValue("kosorat1", kosorat1)
            rep_mohasebe_hogog.SetParameterValue("kosorat2", kosorat2)
            rep_mohasebe_hogog.SetParameterValue("kosorat3", kosorat3)
            rep_mohasebe_hogog.SetParameterValue("taahodat1", taahodat1)
            rep_mohasebe_hogog.SetParameterValue("taahodat2", taahodat2)
            rep_mohasebe_hogog.SetParameterValue("jam_mazaya1", jam_mazaya1)
            rep_mohasebe_hogog.SetParameterValue("jam_mazaya2", jam_mazaya2)
            rep_mohasebe_hogog.SetParameterValue("jam_mazaya3", jam_mazaya3)
            rep_mohasebe_hogog.SetParameterValue("jam_kosorat1", jam_kosorat1)
            rep_mohasebe_hogog.SetParameterValue("jam_kosorat2", jam_kosorat2)
            rep_mohasebe_hogog.SetParameterValue("jam_kosorat3", jam_kosorat3)
            rep_mohasebe_hogog.SetParameterValue("jam_taahodat1", jam_taahodat1)
            rep_mohasebe_hogog.SetParameterValue("jam_taahodat2", jam_taahodat2)
            rep_mohasebe_hogog.SetParameterValue("jam_kol", jam_kol)
            ' Index 2 of C2 selects the alternate title literal; every other index uses the
            ' default title.
            If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
                rep_mohasebe_hogog.SetParameterValue("Noe", "لیست معوقه حقوق و مزایا ماه")
            Else
                rep_mohasebe_hogog.SetParameterValue("Noe", "لیست حقوق و مزایا ماه")
            End If
            ' ShowDialog opens the viewer modally, so print returns only after the viewer is
            ' closed.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep_mohasebe_hogog
            Form_gozaresh.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Returns the semat and name of signers for position amzakonade whose date_as to date_ta range
    ''' includes tarikh, with both ends inclusive and filtered by the current codes. Callers read
    ''' only the first row, so if several ranges match, which row is used depends on the order the
    ''' database returns them in.
    ''' </summary>
    Private Function select_amzakonade(ByVal tarikh As String, ByVal amzakonade As String) As DataTable
        Dim dt_a As New DataTable
        Dim da_a As New SqlClient.SqlDataAdapter("select semat,name from amzakonadegan where date_as<=@tarikh and date_ta>=@tarikh and amzakonade=@amzakonade  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", con)
        da_a.SelectCommand.Parameters.AddWithValue("@tarikh", tarikh)
        da_a.SelectCommand.Parameters.AddWithValue("@amzakonade", amzakonade)
        da_a.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        da_a.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        da_a.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        da_a.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        da_a.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        da_a.Fill(dt_a)
        Return dt_a
    End Function
End Class
