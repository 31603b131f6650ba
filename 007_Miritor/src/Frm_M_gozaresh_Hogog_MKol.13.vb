' Builds one employee's payslip block in the shared dshame.Tables("fish_hogog") table from a
' selected DataGridView1 row, with the toolbar button starting printing through print1.
' print_fishHame gathers three independent lists: work items with formatted day/hour/minute
' amounts, m3 amounts, and m1_m2 amounts. Most of these come from visible grid columns, and the
' others come from database lookups done through FillFishQuery. Year, month and employment code
' are read from G_Frm_M_gozaresh_Hogog01a and organisation codes from set_data. The three lists
' are then laid side by side in rows appended after the rows already in fish_hogog.
Imports System.Data.SqlClient
Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exception raised while printing is shown as a message box instead of propagating out of
    ''' the click handler.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            print1()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub print_fishHame(ByVal row_count As Integer, ByVal noe As String, ByVal ezafekari As Boolean)
        Dim dt_moarefi As DataTable
        Dim sum_mohasebe_hogog_mogarrymahaval, sum_mohasebe_hogog_moafiat_mostamar As Double
        Dim mablagh_maliat_ezafe_kar As Double
        Dim sum_daryafti As Decimal

        ' Work items list: name, noe and magdar, where magdar ends up as a formatted string such
        ' as "5 _ 3 : 20", a number, or empty.
        dt_moarefi = New DataTable
        dt_moarefi.Columns.Add("name")
        dt_moarefi.Columns.Add("noe")

        dt_moarefi.Columns.Add("magdar")
        Dim karkard_rooz_dr_mah, karkard_saat_dr_mah, TM1 As Integer
        Dim CS As String

        If DataGridView1.Rows.Count > 0 Then
            Dim dt As New DataTable
            ' The stored procedure is called with the year text and the 1-based month. The row
            ' filter below then keeps only this employee and organisation, drops the ordinary-work
            ' entry and rows with olaviat '10'.
            Dim da = New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            da.SelectCommand.CommandType = CommandType.StoredProcedure
            da.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            da.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))
            da.Fill(dt)
            dt.DefaultView.RowFilter = "  name_karkard<>'" & "کارکرد عادی" &
                "' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10' " & " and code_a='" & set_data.code_a & "'  and code_sh='" &
    set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "

            If dt.DefaultView.Count > 0 Then
                For i = 0 To dt.DefaultView.Count - 1
                    ' Columns 9 and 13 of the procedure result are taken as the item name and its
                    ' noe.
                    dt_moarefi.Rows.Add(Trim(dt.DefaultView(i).Item(9).ToString), Trim(dt.DefaultView(i).Item(13).ToString), 0)
                Next
                ' Closing row whose magdar is filled later from the grid column whose header
                ' equals this label.
                dt_moarefi.Rows.Add("کارکرد موثر", "", 0)

            End If
        End If

        Dim dtt_pardakhtie_gardeshie_m3, dt_pardakhtie_gardeshie_m1_m2 As New DataTable
        dtt_pardakhtie_gardeshie_m3.Columns.Add("name")
        dtt_pardakhtie_gardeshie_m3.Columns.Add("magdar", GetType(Decimal))

        dt_pardakhtie_gardeshie_m1_m2.Columns.Add("name")
        dt_pardakhtie_gardeshie_m1_m2.Columns.Add("magdar", GetType(Decimal))
        If dt_moarefi.Rows.Count > 0 Then
            Dim dt_pardakhtie_gardeshie_tagely As New DataTable

            For i = 0 To dt_moarefi.Rows.Count - 1


                karkard_rooz_dr_mah = 0
                karkard_saat_dr_mah = 0
                TM1 = 0
                CS = ""
                ' The holiday-work item is matched by exact name, while every other item uses a
                ' LIKE substring match on its name. Both searches are limited to rows whose noe
                ' contains 'k'.
                If Trim(dt_moarefi.Rows(i).Item(0).ToString) = "کارکرد عیدی" Then
                    dt_pardakhtie_gardeshie_tagely = FillFishQuery(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=@code_estakhdam and sal_jari=@sal_jari" &
                                                                          " and mah_jari=@mah_jari and code_p=@code_p and name = @name" &
                            " and noe like N'%k%' " & " and code_a=@code_a  and code_sh=" &
    "@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", row_count, Trim(dt_moarefi.Rows(i).Item(0).ToString))

                Else

                    dt_pardakhtie_gardeshie_tagely = FillFishQuery(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=@code_estakhdam and sal_jari=@sal_jari" &
                                                                          " and mah_jari=@mah_jari and code_p=@code_p and name like N'%' + @name + N'%'" &
                    " and noe like N'%k%' " & " and code_a=@code_a  and code_sh=" &
    "@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", row_count, Trim(dt_moarefi.Rows(i).Item(0).ToString))


                End If
                ' Each returned row is classified by a word in its name: day or case count, hours,
                ' or minutes. When several rows carry the same word, the last one wins. Both the
                ' day word and the case word feed karkard_rooz_dr_mah.
                If dt_pardakhtie_gardeshie_tagely.Rows.Count > 0 Then
                    For s = 0 To dt_pardakhtie_gardeshie_tagely.Rows.Count - 1
                        If InStr(dt_pardakhtie_gardeshie_tagely.Rows(s).Item(0).ToString, "روز") <> 0 Then _
                          karkard_rooz_dr_mah = Val(dt_pardakhtie_gardeshie_tagely.Rows(s).Item(1).ToString)
                        If InStr(dt_pardakhtie_gardeshie_tagely.Rows(s).Item(0).ToString, "مورد") <> 0 Then _
                          karkard_rooz_dr_mah = Val(dt_pardakhtie_gardeshie_tagely.Rows(s).Item(1).ToString)
                        If InStr(dt_pardakhtie_gardeshie_tagely.Rows(s).Item(0).ToString, "ساعت") <> 0 Then _
                          karkard_saat_dr_mah = Val(dt_pardakhtie_gardeshie_tagely.Rows(s).Item(1).ToString)
                        If InStr(dt_pardakhtie_gardeshie_tagely.Rows(s).Item(0).ToString, "دقیقه") <> 0 Then _
                          TM1 = Val(dt_pardakhtie_gardeshie_tagely.Rows(s).Item(1).ToString)
                    Next

                End If
                ' Format by which parts are nonzero. With 5 days, 3 hours and 20 minutes the
                ' result is "5 _ 3 : 20". With 0 days it is "3 : 20", and with only 5 days it is
                ' "5". When all three are zero CS stays "".
                If karkard_rooz_dr_mah > 0 And (karkard_saat_dr_mah > 0 Or TM1 > 0) Then
                    CS = karkard_rooz_dr_mah.ToString + " _ " +
                        karkard_saat_dr_mah.ToString + " : " +
                         TM1.ToString

                End If
                If karkard_rooz_dr_mah = 0 And (karkard_saat_dr_mah > 0 Or TM1 > 0) Then
                    CS = karkard_saat_dr_mah.ToString + " : " +
                         TM1.ToString
                End If
                If karkard_rooz_dr_mah > 0 And (karkard_saat_dr_mah = 0 And TM1 = 0) Then
                    CS = karkard_rooz_dr_mah.ToString

                End If


                dt_moarefi.Rows(i).Item(2) = CS

            Next
        End If
        ' These totals are reset before the column scan because later columns depend on values
        ' captured from earlier ones.
        sum_mohasebe_hogog_mogarrymahaval = 0
        sum_mohasebe_hogog_moafiat_mostamar = 0
        mablagh_maliat_ezafe_kar = 0

        Dim dt_majmoo_kosouret As DataTable

        ' Columns 0 and 1 are skipped because they are the code and name cells. Columns are
        ' scanned left to right, so sum_daryafti only sees the held-back amounts from columns to
        ' its left.
        For s = 2 To DataGridView1.Columns.Count - 1

            ' An exception in one column, such as a null cell value, is swallowed and the scan
            ' moves on to the next column.
            Try
                If DataGridView1.Columns(s).Visible = True Then
                    If Trim(DataGridView1.Columns(s).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(s).Name) = "sum_mablag_maliat_gamli" Or
                        Trim(DataGridView1.Columns(s).Name) = "mogarrymahaval" Or
                           Trim(DataGridView1.Columns(s).Name) = "sum_moavage_k" Then
                        ' When ezafekari is False, the mablag_maliat amount is reduced by the
                        ' rounded overtime-tax sum. For example, 1,200,000 minus
                        ' Math.Round(150,000.4) gives 1,050,000 in the m1_m2 list.
                        If Val(DataGridView1.Rows(row_count).Cells(s).Value.ToString) <> 0 Then
                            If ezafekari = False And Trim(DataGridView1.Columns(s).Name) = "mablag_maliat" Then

                                Dim dt_ezafekari As New DataTable
                                dt_ezafekari = FillFishQuery("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow where   code_estakhdam=@code_estakhdam and sal_jari=@sal_jari" &
                                             " and mah_jari=@mah_jari and code_p=@code_p     and code_a=@code_a  and code_sh=" &
    "@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and    name_amalkar=N'" & "مالیات اضافه کاری" & "'   ", row_count, Nothing)
                                Dim sum_moafiat_ezafekari_Deploy As Double
                                sum_moafiat_ezafekari_Deploy = 0
                                ' A SUM without GROUP BY returns one row even when nothing
                                ' matches. Val of the resulting empty text is 0, so the deduction
                                ' then has no effect.
                                If dt_ezafekari.Rows.Count > 0 Then
                                    sum_moafiat_ezafekari_Deploy = Val(dt_ezafekari.Rows(0).Item(0).ToString)
                                End If




                                dt_pardakhtie_gardeshie_m1_m2.Rows.Add(Trim(DataGridView1.Columns(s).HeaderText), Val(DataGridView1.Rows(row_count).Cells(s).Value.ToString) - Math.Round(sum_moafiat_ezafekari_Deploy))

                            Else

                                dt_pardakhtie_gardeshie_m1_m2.Rows.Add(Trim(DataGridView1.Columns(s).HeaderText), Val(DataGridView1.Rows(row_count).Cells(s).Value.ToString))
                            End If

                        End If
                    End If
                    If Trim(DataGridView1.Columns(s).Name) = "sum_moavage" Then
                        If Val(DataGridView1.Rows(row_count).Cells(s).Value.ToString) <> 0 Then

                            dtt_pardakhtie_gardeshie_m3.Rows.Add(Trim(DataGridView1.Columns(s).HeaderText), Val(DataGridView1.Rows(row_count).Cells(s).Value.ToString))

                        End If
                    End If
                    ' The first character of the column name picks the list and is case-sensitive.
                    ' Names starting with "M" go to m3, and names starting with "o" or "v" go to
                    ' m1_m2. Lowercase "m" names such as mogarrymahaval match neither case.
                    Select Case Mid(Trim(DataGridView1.Columns(s).Name), 1, 1)
                        Case "M"
                            ' The overtime amount is captured even when the column is excluded
                            ' from the list, because sum_daryafti needs it later.
                            If Trim(DataGridView1.Columns(s).HeaderText) = "اضافه کاری" Then _
                                mablagh_maliat_ezafe_kar = Val(DataGridView1.Rows(row_count).Cells(s).Value.ToString)

                            If (Val(DataGridView1.Rows(row_count).Cells(s).Value.ToString) <> 0) And (ezafekari = True Or (ezafekari = False And Not Trim(DataGridView1.Columns(s).HeaderText) = "اضافه کاری")) Then
                                If Not Trim(DataGridView1.Columns(s).HeaderText) = "کارکرد موثر" Then
                                    ' When chappayankarvakarayijodaa is set, the end-of-work and
                                    ' efficiency amounts are held back from the m3 list and
                                    ' subtracted from sum_daryafti instead.
                                    If Trim(DataGridView1.Columns(s).HeaderText) = "پایان کار" And chappayankarvakarayijodaa Then
                                        sum_mohasebe_hogog_mogarrymahaval = Val(DataGridView1.Rows(row_count).Cells(s).Value.ToString)
                                    ElseIf Trim(DataGridView1.Columns(s).HeaderText) = "فوق العاده کارایی" And chappayankarvakarayijodaa Then
                                        sum_mohasebe_hogog_moafiat_mostamar = Val(DataGridView1.Rows(row_count).Cells(s).Value.ToString)
                                    Else
                                        dtt_pardakhtie_gardeshie_m3.Rows.Add(Trim(DataGridView1.Columns(s).HeaderText), Val(DataGridView1.Rows(row_count).Cells(s).Value.ToString))
                                    End If

                                Else
                                    ' The effective-work column is not listed as an amount. Its
                                    ' value replaces the magdar of the closing work-item row added
                                    ' earlier, but only when that row exists and the value is
                                    ' nonzero.
                                    If dt_moarefi.Rows.Count > 0 Then
                                        For ss = 0 To dt_moarefi.Rows.Count - 1
                                            If Trim(dt_moarefi.Rows(ss).Item(0).ToString) = "کارکرد موثر" Then _
                                                dt_moarefi.Rows(ss).Item(2) = Val(DataGridView1.Rows(row_count).Cells(s).Value.ToString)
                                        Next
                                    End If

                                End If
                            End If

                        Case "o", "v"
                            If Val(DataGridView1.Rows(row_count).Cells(s).Value.ToString) <> 0 Then

                                dt_pardakhtie_gardeshie_m1_m2.Rows.Add(Trim(DataGridView1.Columns(s).HeaderText), Val(DataGridView1.Rows(row_count).Cells(s).Value.ToString))

                            End If
                    End Select


                End If
                ' This check sits outside the Visible test, so the received total is computed even
                ' when its column is hidden.
                If Trim(DataGridView1.Columns(s).Name) = "sum_daryafti" Then

                    ' Example: 10,000,000 received minus 2,000,000 end-of-work minus 500,000
                    ' efficiency gives 7,500,000. If overtime is 1,000,000 with 100,000 overtime
                    ' tax and ezafekari is False, 900,000 more is subtracted, leaving 6,600,000.
                    sum_daryafti = Val(DataGridView1.Rows(row_count).Cells(s).Value.ToString) - sum_mohasebe_hogog_mogarrymahaval - sum_mohasebe_hogog_moafiat_mostamar
                    If ezafekari = False Then
                        dt_majmoo_kosouret = New DataTable
                        dt_majmoo_kosouret = FillFishQuery("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow where  code_estakhdam=@code_estakhdam and code_p=@code_p     and code_a=@code_a  and code_sh=" &
    "@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and sal_jari=@sal_jari" &
              " and mah_jari=@mah_jari  and name_amalkar=N'" & "مالیات اضافه کاری" & "'   ", row_count, Nothing)

                        If dt_majmoo_kosouret.Rows.Count > 0 Then _
                              mablagh_maliat_ezafe_kar = mablagh_maliat_ezafe_kar - Val(dt_majmoo_kosouret.Rows(0).Item(0).ToString)

                        sum_daryafti = sum_daryafti - mablagh_maliat_ezafe_kar
                    End If


                End If


            Catch ex As Exception

            End Try


        Next
        ' zarfiat is the longest of the three lists, so each list fits in the block. With 4, 7 and
        ' 2 rows the block has 7 rows, and the shorter lists leave blank cells below them.
        Dim zarfiat As Integer = 0
        If dt_moarefi.Rows.Count > 0 Then zarfiat = dt_moarefi.Rows.Count
        If dtt_pardakhtie_gardeshie_m3.Rows.Count > zarfiat Then zarfiat = dtt_pardakhtie_gardeshie_m3.Rows.Count
        If dt_pardakhtie_gardeshie_m1_m2.Rows.Count > zarfiat Then zarfiat = dt_pardakhtie_gardeshie_m1_m2.Rows.Count
        ' zarfiat_shorou is the number of rows already present, so this employee's block is
        ' appended after earlier employees' blocks rather than overwriting them.
        Dim zarfiat_shorou As Integer = dshame.Tables("fish_hogog").Rows.Count


        If zarfiat > 0 Then
            For x = 0 To zarfiat - 1
                ' Every row in the block carries the employee code, the name and the same
                ' sum_daryafti. The list columns start blank or 0 and are filled in below.
                dshame.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0, Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString), sum_daryafti)
            Next

            ' Work items fill columns 0 and 1, m3 fills columns 2 and 3, and m1_m2 fills columns 4
            ' and 5, all offset by zarfiat_shorou.
            If dt_moarefi.Rows.Count > 0 Then
                For x = 0 To dt_moarefi.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(x + zarfiat_shorou).Item(0) = dt_moarefi.Rows(x).Item(0)
                    dshame.Tables("fish_hogog").Rows(x + zarfiat_shorou).Item(1) = dt_moarefi.Rows(x).Item(2)
                Next

            End If
            If dtt_pardakhtie_gardeshie_m3.Rows.Count > 0 Then
                For x = 0 To dtt_pardakhtie_gardeshie_m3.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(x + zarfiat_shorou).Item(2) = dtt_pardakhtie_gardeshie_m3.Rows(x).Item(0)
                    dshame.Tables("fish_hogog").Rows(x + zarfiat_shorou).Item(3) = dtt_pardakhtie_gardeshie_m3.Rows(x).Item(1)
                Next

            End If
            If dt_pardakhtie_gardeshie_m1_m2.Rows.Count > 0 Then
                For x = 0 To dt_pardakhtie_gardeshie_m1_m2.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(x + zarfiat_shorou).Item(4) = dt_pardakhtie_gardeshie_m1_m2.Rows(x).Item(0)
                    dshame.Tables("fish_hogog").Rows(x + zarfiat_shorou).Item(5) = dt_pardakhtie_gardeshie_m1_m2.Rows(x).Item(1)
                Next

            End If
        End If


    End Sub

    Private Function FillFishQuery(ByVal sql As String, ByVal row_count As Integer, ByVal name As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(sql, Fensaro.set_data.con)
        With da.SelectCommand.Parameters
            .AddWithValue("@code_estakhdam", Val(G_Frm_M_gozaresh_Hogog01a.te1.Text))
            .AddWithValue("@sal_jari", Val(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            .AddWithValue("@mah_jari", Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1)
            .AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
            .AddWithValue("@code_a", Convert.ToString(set_data.code_a))
            .AddWithValue("@code_sh", Convert.ToString(set_data.code_sh))
            .AddWithValue("@code_b", Convert.ToString(set_data.code_b))
            .AddWithValue("@code_da", Convert.ToString(set_data.code_da))
            .AddWithValue("@code_dy", Convert.ToString(set_data.code_dy))
            If name IsNot Nothing Then .AddWithValue("@name", name)
        End With
        da.Fill(dt)
        Return dt
    End Function

End Class
