' Builds the pay-slip lines for one employee row of DataGridView1 and appends them to the
' fish_hogog table of dshame. It gathers three lists. The first holds work items from the
' karkard_Ev_Etelaate_Mahane procedure, each with a day/hour/minute text read from
' p_Ev_Etelaate_Mahane. The other two, dt_daryafti and dt_vagozary, hold amounts from the grid's
' visible columns, sorted by column name. The year, month and employment code come from
' G_Frm_M_gozaresh_Hogog01a's controls, and the code_a to code_dy fields filter every query, so
' all of these must be set before the call. The ezafekari flag decides whether the "اضافه کاری"
' amount shows as its own line or is removed, net of its tax, from the total.
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    Private Sub print_fishHame(ByVal row_count As Integer, ByVal noe As String, ByVal ezafekari As Boolean)


        Dim sum_mazaya As Decimal = 0

        Dim dt_work As New DataTable
        dt_work.Columns.Add("name")
        dt_work.Columns.Add("noe")
        dt_work.Columns.Add("magdar")

        If DataGridView1.Rows.Count > 0 Then
            Dim drpac_kol_rooz As New DataTable
            ' The procedure returns the month's work items for all employees. The row filter below
            ' narrows them to this employment code and to the code_a to code_dy fields.
            Dim dtp_ac_kol_rooz As New SqlClient.SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            dtp_ac_kol_rooz.SelectCommand.CommandType = CommandType.StoredProcedure
            dtp_ac_kol_rooz.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            ' The combo's SelectedIndex is zero-based, so index 0 is sent as month 1.
            dtp_ac_kol_rooz.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim((G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
            dtp_ac_kol_rooz.Fill(drpac_kol_rooz)
            ' Rows named "کارکرد عادی" and rows with olaviat '10' are excluded. Columns 9 and 13
            ' of each remaining row become the item name and its noe.
            drpac_kol_rooz.DefaultView.RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            If drpac_kol_rooz.DefaultView.Count > 0 Then
                For h As Integer = 0 To drpac_kol_rooz.DefaultView.Count - 1
                    dt_work.Rows.Add(Trim(drpac_kol_rooz.DefaultView(h)(9).ToString), Trim(drpac_kol_rooz.DefaultView(h)(13).ToString), 0)
                Next
                ' This placeholder gets its amount later, from the grid column headed "کارکرد
                ' موثر". If the filter matched no rows, the placeholder is not added and that
                ' column's value is not shown.
                dt_work.Rows.Add("کارکرد موثر", "", 0)

            End If
        End If

        Dim dt_vagozary As New DataTable
        Dim dt_daryafti As New DataTable
        dt_vagozary.Columns.Add("name")
        dt_vagozary.Columns.Add("magdar", GetType(Decimal))
        dt_daryafti.Columns.Add("name")
        dt_daryafti.Columns.Add("magdar", GetType(Decimal))

        If dt_work.Rows.Count > 0 Then

            Dim dt_ezafe As New DataTable
            For a As Integer = 0 To dt_work.Rows.Count - 1
                Dim ezafe_ruz As Integer = 0
                Dim ezafe_saat As Integer = 0
                Dim ezafe_daghighe As Integer = 0
                Dim txt_ezafe As String = ""
                ' "کارکرد عیدی" is matched by exact name. Every other item uses a LIKE pattern,
                ' which also matches longer names that contain the item text.
                If Trim(dt_work.Rows(a)(0).ToString) = "کارکرد عیدی" Then
                    Dim dtp_ezafe As New SqlClient.SqlDataAdapter(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=@code_p and name = @name and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", Fensaro.set_data.con)
                    dtp_ezafe.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
                    dtp_ezafe.SelectCommand.Parameters.AddWithValue("@name", Trim(dt_work.Rows(a)(0).ToString))
                    dtp_ezafe.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
                    dtp_ezafe.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                    dtp_ezafe.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
                    dtp_ezafe.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
                    dtp_ezafe.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
                    dt_ezafe = New DataTable
                    dtp_ezafe.Fill(dt_ezafe)
                Else
                    Dim dtp_ezafe As New SqlClient.SqlDataAdapter(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=@code_p and name like @name and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", Fensaro.set_data.con)
                    dtp_ezafe.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
                    dtp_ezafe.SelectCommand.Parameters.AddWithValue("@name", "%" & Trim(dt_work.Rows(a)(0).ToString) & "%")
                    dtp_ezafe.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
                    dtp_ezafe.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                    dtp_ezafe.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
                    dtp_ezafe.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
                    dtp_ezafe.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
                    dt_ezafe = New DataTable
                    dtp_ezafe.Fill(dt_ezafe)
                End If
                ' Each returned row's name is checked for a unit word: "روز" or "مورد" set the day
                ' count, "ساعت" sets hours and "دقیقه" sets minutes. When several rows carry the
                ' same unit, the last one wins.
                If dt_ezafe.Rows.Count > 0 Then
                    For c As Integer = 0 To dt_ezafe.Rows.Count - 1
                        If InStr(dt_ezafe.Rows(c)(0).ToString, "روز") Then
                            ezafe_ruz = Val(dt_ezafe.Rows(c)(1).ToString)
                        End If
                        If InStr(dt_ezafe.Rows(c)(0).ToString, "مورد") Then
                            ezafe_ruz = Val(dt_ezafe.Rows(c)(1).ToString)
                        End If
                        If InStr(dt_ezafe.Rows(c)(0).ToString, "ساعت") Then
                            ezafe_saat = Val(dt_ezafe.Rows(c)(1).ToString)
                        End If
                        If InStr(dt_ezafe.Rows(c)(0).ToString, "دقیقه") Then
                            ezafe_daghighe = Val(dt_ezafe.Rows(c)(1).ToString)
                        End If
                    Next
                End If
                ' For example, 2 days, 3 hours and 15 minutes give "2 _ 3 : 15"; 0 days and 1 hour
                ' give "1 : 0"; 4 days alone give "4". When all three are zero the text stays
                ' empty.
                If ezafe_ruz > 0 And (ezafe_saat > 0 Or ezafe_daghighe > 0) Then
                    txt_ezafe = ezafe_ruz.ToString & " _ " & ezafe_saat.ToString & " : " & ezafe_daghighe.ToString
                End If
                If ezafe_ruz = 0 And (ezafe_saat > 0 Or ezafe_daghighe > 0) Then
                    txt_ezafe = ezafe_saat.ToString & " : " & ezafe_daghighe.ToString
                End If
                If ezafe_ruz > 0 And (ezafe_saat = 0 And ezafe_daghighe = 0) Then
                    txt_ezafe = ezafe_ruz.ToString
                End If
                ' The magdar column of dt_work has no type, so it holds this text, or the number
                ' set for "کارکرد موثر".
                dt_work.Rows(a)(2) = txt_ezafe
            Next
        End If

        ' These hold single values taken from specific columns, not running totals. Each is
        ' subtracted from sum_mazaya when the sum_daryafti column is reached.
        Dim sum_moavage, sum_moavage_k, sum_moavage_kol As Double
        sum_moavage = 0
        sum_moavage_k = 0
        sum_moavage_kol = 0
        ' Columns 0 and 1 hold the code and name, so the scan starts at 2. An exception in any
        ' column ends work on that column only, and the loop goes on to the next one.
        For g = 2 To DataGridView1.Columns.Count - 1
            Try
                If DataGridView1.Columns(g).Visible = True Then
                    ' These four named columns go to the dt_vagozary list when non-zero. The same
                    ' column can be added again by the first-letter check below if its name starts
                    ' with "o" or "v".
                    If Trim(DataGridView1.Columns(g).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(g).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(g).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(g).Name) = "sum_moavage_k" Then
                        If Val(DataGridView1.Rows(row_count).Cells(g).Value.ToString) <> 0 Then
                            ' Without overtime on the slip, the tax line drops the summed "مالیات
                            ' اضافه کاری" amount, rounded with Math.Round's default to-even rule.
                            ' For example, 1,200,000 minus 150,000.5 gives 1,200,000 − 150,000 =
                            ' 1,050,000.
                            If ezafekari = False And Trim(DataGridView1.Columns(g).Name) = "mablag_maliat" Then
                                Dim dtp_aghlam As New DataTable
                                Dim dtp_maliat As New SqlClient.SqlDataAdapter("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow where   code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=@code_p     and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and    name_amalkar=N'مالیات اضافه کاری'   ", Fensaro.set_data.con)
                                dtp_maliat.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
                                dtp_maliat.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
                                dtp_maliat.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                                dtp_maliat.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
                                dtp_maliat.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
                                dtp_maliat.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
                                dtp_maliat.Fill(dtp_aghlam)
                                Dim jam_ezafe As Double = 0
                                If dtp_aghlam.Rows.Count > 0 Then
                                    ' A SUM with no matching rows still returns one row with NULL;
                                    ' ToString then gives an empty string, which Val turns into 0.
                                    jam_ezafe = Val(dtp_aghlam.Rows(0)(0).ToString)
                                End If
                                dt_vagozary.Rows.Add(Trim(DataGridView1.Columns(g).HeaderText), Val(DataGridView1.Rows(row_count).Cells(g).Value.ToString) - Math.Round(jam_ezafe))
                            Else
                                dt_vagozary.Rows.Add(Trim(DataGridView1.Columns(g).HeaderText), Val(DataGridView1.Rows(row_count).Cells(g).Value.ToString))
                            End If
                        End If
                    End If
                    If Trim(DataGridView1.Columns(g).Name) = "sum_moavage" Then
                        If Val(DataGridView1.Rows(row_count).Cells(g).Value.ToString) <> 0 Then
                            dt_daryafti.Rows.Add(Trim(DataGridView1.Columns(g).HeaderText), Val(DataGridView1.Rows(row_count).Cells(g).Value.ToString))
                        End If
                    End If
                    ' The first letter of the column name picks the list. "M" columns feed
                    ' dt_daryafti or the special cases below, and "o" or "v" columns feed
                    ' dt_vagozary.
                    Dim asa As String = Mid(Trim(DataGridView1.Columns(g).Name), 1, 1)
                    If asa = "M" Then
                        If Trim(DataGridView1.Columns(g).HeaderText) = "اضافه کاری" Then
                            ' The overtime amount is captured here even when it is zero or not
                            ' listed. It is used only when ezafekari is False.
                            sum_moavage_k = Val(DataGridView1.Rows(row_count).Cells(g).Value.ToString)
                        End If
                        ' The overtime column is listed only when ezafekari is True; otherwise its
                        ' amount is held in sum_moavage_k for the total calculation.
                        If Val(DataGridView1.Rows(row_count).Cells(g).Value.ToString) <> 0 And (ezafekari = True Or Trim(DataGridView1.Columns(g).HeaderText) <> "اضافه کاری") Then
                            If Trim(DataGridView1.Columns(g).HeaderText) <> "کارکرد موثر" Then
                                ' When chappayankarvakarayijodaa is True, these two columns are
                                ' kept off the list and their amounts are subtracted from the
                                ' total instead.
                                If Trim(DataGridView1.Columns(g).HeaderText) = "پایان کار" And chappayankarvakarayijodaa = True Then
                                    sum_moavage_kol = Val(DataGridView1.Rows(row_count).Cells(g).Value.ToString)
                                ElseIf Trim(DataGridView1.Columns(g).HeaderText) = "فوق العاده کارایی" And chappayankarvakarayijodaa = True Then
                                    sum_moavage = Val(DataGridView1.Rows(row_count).Cells(g).Value.ToString)
                                Else
                                    dt_daryafti.Rows.Add(Trim(DataGridView1.Columns(g).HeaderText), Val(DataGridView1.Rows(row_count).Cells(g).Value.ToString))
                                End If
                            Else
                                ' The "کارکرد موثر" column fills the placeholder in the work list
                                ' rather than becoming an amount line.
                                If dt_work.Rows.Count > 0 Then
                                    For h As Integer = 0 To dt_work.Rows.Count - 1
                                        If Trim(dt_work.Rows(h)(0).ToString) = "کارکرد موثر" Then
                                            dt_work.Rows(h)(2) = Val(DataGridView1.Rows(row_count).Cells(g).Value.ToString)
                                        End If
                                    Next
                                End If
                            End If
                        End If
                    ElseIf asa = "o" Or asa = "v" Then
                        If Val(DataGridView1.Rows(row_count).Cells(g).Value.ToString) <> 0 Then
                            dt_vagozary.Rows.Add(Trim(DataGridView1.Columns(g).HeaderText), Val(DataGridView1.Rows(row_count).Cells(g).Value.ToString))
                        End If

                    End If
                End If
                ' This check sits outside the Visible test, so a hidden sum_daryafti column still
                ' sets the total. The values subtracted here are only those of columns scanned
                ' before it.
                If Trim(DataGridView1.Columns(g).Name) = "sum_daryafti" Then
                    ' For example, sum_daryafti 10,000,000 minus 2,000,000 and 500,000 gives
                    ' 7,500,000. With ezafekari False, an overtime of 800,000 with tax 80,000 then
                    ' takes off 720,000, leaving 6,780,000.
                    sum_mazaya = Val(DataGridView1.Rows(row_count).Cells(g).Value.ToString) - sum_moavage_kol - sum_moavage
                    If ezafekari = False Then
                        Dim dtp_aghlam As New DataTable
                        Dim dtp_maliat As New SqlClient.SqlDataAdapter("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and code_p=@code_p     and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & "  and name_amalkar=N'مالیات اضافه کاری'   ", Fensaro.set_data.con)
                        dtp_maliat.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString) & " ")
                        dtp_maliat.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
                        dtp_maliat.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                        dtp_maliat.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
                        dtp_maliat.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
                        dtp_maliat.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
                        dtp_maliat.Fill(dtp_aghlam)
                        If dtp_aghlam.Rows.Count > 0 Then
                            ' The overtime tax comes off the overtime amount first, so the total
                            ' loses only the overtime net of its tax.
                            sum_moavage_k = sum_moavage_k - Val(dtp_aghlam.Rows(0)(0).ToString)
                        End If
                        sum_mazaya = sum_mazaya - sum_moavage_k
                    End If
                End If


            Catch ex As Exception

            End Try
        Next
        ' tedad_satr is the longest of the three lists, so every item gets a row.
        Dim tedad_satr, satr_aval As Integer
        tedad_satr = 0
        If dt_work.Rows.Count > 0 Then
            tedad_satr = dt_work.Rows.Count
        End If
        If dt_daryafti.Rows.Count > tedad_satr Then
            tedad_satr = dt_daryafti.Rows.Count
        End If
        If dt_vagozary.Rows.Count > tedad_satr Then
            tedad_satr = dt_vagozary.Rows.Count
        End If

        ' satr_aval is the index of the first row added for this employee; earlier employees' rows stay
        ' in front of it.
        satr_aval = dshame.Tables("fish_hogog").Rows.Count

        If tedad_satr > 0 Then
            For h As Integer = 0 To tedad_satr - 1
                ' Each row starts blank, with zero amounts, the employee code and name, and the
                ' total. The three lists then fill their own column pairs from satr_aval, and a shorter
                ' list leaves its cells blank.
                dshame.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0, Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString), sum_mazaya)
            Next
            ' The work list fills column pair 0/1, dt_daryafti fills 2/3, and dt_vagozary fills
            ' 4/5. Each list starts at satr_aval, so each list begins on this employee's first
            ' row.
            If dt_work.Rows.Count > 0 Then
                For h As Integer = 0 To dt_work.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(h + satr_aval)(0) = dt_work.Rows(h)(0)
                    ' Column 1 receives dt_work's magdar value: the day/hour/minute text, or the
                    ' number for "کارکرد موثر".
                    dshame.Tables("fish_hogog").Rows(h + satr_aval)(1) = dt_work.Rows(h)(2)

                Next
            End If
            If dt_daryafti.Rows.Count > 0 Then
                For h As Integer = 0 To dt_daryafti.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(h + satr_aval)(2) = dt_daryafti.Rows(h)(0)

                    ' The Decimal amount replaces the 0 the row was created with. Rows beyond this
                    ' list's length keep that 0.
                    dshame.Tables("fish_hogog").Rows(h + satr_aval)(3) = dt_daryafti.Rows(h)(1)

                Next
            End If
            If dt_vagozary.Rows.Count > 0 Then
                For h As Integer = 0 To dt_vagozary.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(h + satr_aval)(4) = dt_vagozary.Rows(h)(0)

                    ' dt_vagozary amounts are written the same way. For mablag_maliat with
                    ' ezafekari False, this is the figure already reduced by the overtime tax.
                    dshame.Tables("fish_hogog").Rows(h + satr_aval)(5) = dt_vagozary.Rows(h)(1)

                Next
            End If
        End If
    End Sub
End Class
