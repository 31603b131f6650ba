' Builds the pay-slip rows for one employee, taken from a row of DataGridView1, and appends them
' to the fish_hogog table of dshame. A stored procedure supplies the work-time items, and a second
' query for each item gives its day, hour and minute amounts. Earnings and deductions are picked
' from the grid's visible columns by column name and header text. The three lists are then laid
' side by side on a block of at least twelve rows that starts after the rows already in
' fish_hogog, so calls with different row_count values stack one slip after another.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Appends twelve rows, or as many as the work-time or deduction list needs, to the fish_hogog
    ''' table for the grid row at row_count, filling work time into columns 0-1, earnings into 2-3
    ''' (with overflow in 9-10) and deductions into 4-5.
    ''' </summary>
    Private Sub print_fishHame2(ByVal row_count As Integer, ByVal noe As String)
        ' sum_daryafti ends as the grid's sum_daryafti value less any amounts held back in
        ' sum_moavage_k and sum_moavage_h.
        Dim sum_daryafti As Decimal
        Dim dt_karkard_h, dt_detail, dt33 As Data.DataTable
        Dim sum_moavage_h, sum_moavage_k As Double
        sum_daryafti = 0
        ' dt_karkard_h holds one row per work-time item: its name, its noe, and in magdar the
        ' formatted amount set by the loop below.
        dt_karkard_h = New Data.DataTable
        dt_karkard_h.Columns.Add("name")
        dt_karkard_h.Columns.Add("noe")
        dt_karkard_h.Columns.Add("magdar")
        If DataGridView1.Rows.Count > 0 Then
            Dim dt_Ev_Etelaate_Mahane As New DataTable
            ' The procedure runs only when the grid has rows; with an empty grid dt_karkard_h
            ' stays empty and the slip's work-time columns stay blank.
            Dim da_Ev_Etelaate_Mahane As New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            da_Ev_Etelaate_Mahane.SelectCommand.CommandType = CommandType.StoredProcedure
            da_Ev_Etelaate_Mahane.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            ' The month sent is the zero-based SelectedIndex plus one, so index 0 is sent as 1.
            da_Ev_Etelaate_Mahane.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))
            da_Ev_Etelaate_Mahane.Fill(dt_Ev_Etelaate_Mahane)
            ' The filter drops the normal work-time entry and rows whose olaviat is 10, and keeps
            ' only rows for the te1 value that also match code_a, code_sh, code_b, code_da and
            ' code_dy.
            dt_Ev_Etelaate_Mahane.DefaultView.RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            If dt_Ev_Etelaate_Mahane.DefaultView.Count > 0 Then
                For i As Integer = 0 To dt_Ev_Etelaate_Mahane.DefaultView.Count - 1
                    ' Columns 9 and 13 of the procedure result become name and noe; magdar starts
                    ' at 0 and is replaced below.
                    dt_karkard_h.Rows.Add(Trim(dt_Ev_Etelaate_Mahane.DefaultView.Item(i).Item(9).ToString), Trim(dt_Ev_Etelaate_Mahane.DefaultView.Item(i).Item(13).ToString), 0)
                Next
                ' The summary row for کارکرد موثر is added only when at least one item matched,
                ' and its value is later taken from the grid column with that header.
                dt_karkard_h.Rows.Add("کارکرد موثر", "", 0)
            End If

        End If
        ' dt_detail collects earnings for columns 2-3 and dt33 collects deductions for columns
        ' 4-5; both keep a name and a Decimal amount.
        dt_detail = New Data.DataTable
        dt33 = New Data.DataTable
        dt_detail.Columns.Add("name")
        dt_detail.Columns.Add("magdar", GetType(Decimal))
        dt33.Columns.Add("name")
        dt33.Columns.Add("magdar", GetType(Decimal))
        If dt_karkard_h.Rows.Count > 0 Then
            Dim dt_detail2 As Data.DataTable
            dt_detail2 = New Data.DataTable
            For i As Integer = 0 To dt_karkard_h.Rows.Count - 1
                Dim rooz, saat, daghighe As Integer
                rooz = 0
                saat = 0
                daghighe = 0
                Dim str_karkard As String = ""
                ' The کارکرد عیدی item is matched by exact name; every other item, the summary row
                ' included, is matched with LIKE, so a name contained in a longer item name also
                ' picks up that item's amounts.
                If Trim(dt_karkard_h.Rows(i).Item(0).ToString) = "کارکرد عیدی" Then
                    dt_detail2 = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "' and name = '" & Replace(Trim(dt_karkard_h.Rows(i).Item(0).ToString), "'", "''") & "' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                Else
                    dt_detail2 = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "' and name like N'%" & Replace(Trim(dt_karkard_h.Rows(i).Item(0).ToString), "'", "''") & "%' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                End If
                If dt_detail2.Rows.Count > 0 Then
                    For j As Integer = 0 To dt_detail2.Rows.Count - 1
                        ' Each detail name is checked for the day, count, hour and minute words;
                        ' day and count both set rooz, and a later match overwrites an earlier
                        ' one. InStr returns a position, so any nonzero position counts as True.
                        If InStr(dt_detail2.Rows(j).Item(0).ToString, "روز") Then
                            rooz = Val(dt_detail2.Rows(j).Item(1).ToString)
                        End If
                        If InStr(dt_detail2.Rows(j).Item(0).ToString, "مورد") Then
                            rooz = Val(dt_detail2.Rows(j).Item(1).ToString)
                        End If
                        If InStr(dt_detail2.Rows(j).Item(0).ToString, "ساعت") Then
                            saat = Val(dt_detail2.Rows(j).Item(1).ToString)
                        End If
                        If InStr(dt_detail2.Rows(j).Item(0).ToString, "دقیقه") Then
                            daghighe = Val(dt_detail2.Rows(j).Item(1).ToString)
                        End If
                    Next
                End If
                ' rooz 3, saat 4 and daghighe 30 give "3 _ 4 : 30"; rooz 0 with saat 4 gives "4 :
                ' 0"; rooz 3 alone gives "3"; all zero leaves an empty string.
                If rooz > 0 And (saat > 0 Or daghighe > 0) Then str_karkard = rooz.ToString & " _ " & saat.ToString & " : " & daghighe.ToString
                If rooz = 0 And (saat > 0 Or daghighe > 0) Then str_karkard = saat.ToString & " : " & daghighe.ToString
                If rooz > 0 And (saat = 0 And daghighe = 0) Then str_karkard = rooz.ToString
                dt_karkard_h.Rows(i).Item(2) = str_karkard
            Next
        End If
        sum_moavage_k = 0
        sum_moavage_h = 0
        ' Columns start at index 2 because cells 0 and 1 hold the code and name that are written
        ' to every slip row at the end.
        For l As Integer = 2 To DataGridView1.Columns.Count - 1
            ' An exception in one column, such as a cell whose Value is Nothing, skips the rest of
            ' that column, and the loop goes on with the next one.
            Try


                ' Hidden columns add nothing to the lists, but the sum_daryafti check below still
                ' runs for them.
                If DataGridView1.Columns.Item(l).Visible = True Then
                    ' These four named columns are deductions and go to dt33 when their value is
                    ' nonzero.
                    If Trim(DataGridView1.Columns.Item(l).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns.Item(l).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns.Item(l).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns.Item(l).Name) = "sum_moavage_k" Then
                        If Val(DataGridView1.Rows(row_count).Cells(l).Value.ToString) <> 0 Then dt33.Rows.Add(Trim(DataGridView1.Columns.Item(l).HeaderText), Val(DataGridView1.Rows(row_count).Cells(l).Value.ToString))
                    End If
                    If Trim(DataGridView1.Columns.Item(l).Name) = "sum_moavage" Then
                        If Val(DataGridView1.Rows(row_count).Cells(l).Value.ToString) <> 0 Then dt_detail.Rows.Add(Trim(DataGridView1.Columns.Item(l).HeaderText), Val(DataGridView1.Rows(row_count).Cells(l).Value.ToString))
                    End If
                    Dim hf_header_col As String
                    ' The first character of the column name picks the list: M for earnings, o or
                    ' v for deductions.
                    hf_header_col = Mid(Trim(DataGridView1.Columns.Item(l).Name), 1, 1)
                    If hf_header_col = "M" Then
                        If Val(DataGridView1.Rows(row_count).Cells(l).Value.ToString) <> 0 Then
                            ' The کارکرد موثر column is not listed as an earning; its value goes
                            ' into the summary work-time row, and it is dropped if that row does
                            ' not exist.
                            If Not Trim(DataGridView1.Columns.Item(l).HeaderText) = "کارکرد موثر" Then
                                ' With chappayankarvakarayijodaa set, the پایان کار and فوق العاده
                                ' کارایی amounts are left out of the earnings list and subtracted
                                ' from the net total instead.
                                If Trim(DataGridView1.Columns.Item(l).HeaderText) = "پایان کار" And chappayankarvakarayijodaa Then
                                    sum_moavage_k = Val(DataGridView1.Rows(row_count).Cells(l).Value.ToString)
                                Else
                                    If Trim(DataGridView1.Columns.Item(l).HeaderText) = "فوق العاده کارایی" And chappayankarvakarayijodaa Then
                                        sum_moavage_h = Val(DataGridView1.Rows(row_count).Cells(l).Value.ToString)
                                    Else
                                        dt_detail.Rows.Add(Trim(DataGridView1.Columns.Item(l).HeaderText), Val(DataGridView1.Rows(row_count).Cells(l).Value.ToString))
                                    End If
                                End If
                            Else
                                If dt_karkard_h.Rows.Count > 0 Then
                                    For i As Integer = 0 To dt_karkard_h.Rows.Count - 1
                                        If Trim(dt_karkard_h.Rows(i).Item(0).ToString) = "کارکرد موثر" Then dt_karkard_h.Rows(i).Item(2) = Val(DataGridView1.Rows(row_count).Cells(l).Value.ToString)
                                    Next
                                End If
                            End If
                        End If
                    Else
                        If hf_header_col = "o" Or hf_header_col = "v" Then
                            If Val(DataGridView1.Rows(row_count).Cells(l).Value.ToString) <> 0 Then dt33.Rows.Add(Trim(DataGridView1.Columns.Item(l).HeaderText), Val(DataGridView1.Rows(row_count).Cells(l).Value.ToString))
                        End If
                    End If
                End If

                ' Columns are read in order, so the held-back amounts are subtracted only if their
                ' columns come before sum_daryafti. For example, 5,000,000 with 800,000 held back
                ' gives 4,200,000.
                If Trim(DataGridView1.Columns.Item(l).Name) = ("sum_daryafti") Then sum_daryafti = Val(DataGridView1.Rows(row_count).Cells(l).Value.ToString) - sum_moavage_k - sum_moavage_h
            Catch ex As Exception

            End Try
        Next

        Dim detail_hame As Integer
        detail_hame = 0
        ' detail_hame becomes the length of the longest of the three lists.
        If dt_karkard_h.Rows.Count > 0 Then detail_hame = dt_karkard_h.Rows.Count
        If dt_detail.Rows.Count > detail_hame Then detail_hame = dt_detail.Rows.Count
        If dt33.Rows.Count > detail_hame Then detail_hame = dt33.Rows.Count
        ' The slip has at least twelve rows, and more when the work-time or deduction list is
        ' longer; earnings past twelve wrap into the second pair of columns.
        If detail_hame < 12 Then detail_hame = 12
        ' Past twelve rows, dt_detail is not counted because its extra entries wrap into columns
        ' 9-10. Example: 5 work items, 15 earnings and 8 deductions first give 15, then 12, and
        ' earnings 13 to 15 land in columns 9-10 of the block's first three rows.
        If detail_hame > 12 Then detail_hame = Math.Max(12, Math.Max(dt_karkard_h.Rows.Count, dt33.Rows.Count))
        Dim hesabBank As String
        hesabBank = ""
        ' The account is the personal-account number with the latest tarikh_ejra on or before the
        ' first day of the selected month, built as year/MM/01 and compared as text. With t1 at
        ' 1402 and month index 2, the bound is '1402/03/01'.
        Dim dv_hesab As DataTable = objDbfunctions.FunQry(" select shomare_hesab from p_ep_bank_show where   NoeHesab=N'حساب شخص'  and   tarikh_ejra<='" & Replace(Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text), "'", "''") & "/" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString("00") & "/01'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and tarikh_ejra in ( select max(tarikh_ejra) from p_ep_bank_show where  NoeHesab=N'حساب شخص'  and   tarikh_ejra<='" & Replace(Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text), "'", "''") & "/" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString("00") & "/01' and code_p=N'" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )and code_p=N'" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "'", ClsFunction.DataType.DataTable)
        ' Without a matching row the slip carries an empty account.
        If dv_hesab.Rows.Count > 0 Then hesabBank = Trim(dv_hesab.Rows(0).Item(0).ToString)
        Dim irow As Integer
        ' irow is where this slip's block starts, so the writes below index from it and leave
        ' earlier slips untouched.
        irow = dshame.Tables("fish_hogog").Rows.Count
        If detail_hame > 0 Then
            ' All block rows are created first so the three lists can then be written by position
            ' into the same rows.
            For i As Integer = 0 To detail_hame - 1
                ' The employee cells, the net total and the account are repeated on all the slip's
                ' rows. The other cells are placeholders filled below.
                dshame.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0, Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString), sum_daryafti, "", 0, hesabBank)
            Next
            ' Each work-time name and its formatted amount go to columns 0 and 1, one per row from
            ' the top of the block.
            If dt_karkard_h.Rows.Count > 0 Then
                For i As Integer = 0 To dt_karkard_h.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(i + irow)(0) = dt_karkard_h.Rows(i).Item(0)
                    dshame.Tables("fish_hogog").Rows(i + irow)(1) = dt_karkard_h.Rows(i).Item(2)
                Next
            End If
            If dt_detail.Rows.Count > 0 Then
                For i As Integer = 0 To dt_detail.Rows.Count - 1
                    If i < 12 Then
                        dshame.Tables("fish_hogog").Rows(i + irow)(2) = dt_detail.Rows(i).Item(0)
                        dshame.Tables("fish_hogog").Rows(i + irow)(3) = dt_detail.Rows(i).Item(1)
                    Else
                        ' An earning at index i of 12 or more goes to row i - 12 of the block, so
                        ' the thirteenth earning shares the first row.
                        dshame.Tables("fish_hogog").Rows(i + irow - 12)(9) = dt_detail.Rows(i).Item(0)
                        dshame.Tables("fish_hogog").Rows(i + irow - 12)(10) = dt_detail.Rows(i).Item(1)
                    End If

                Next
            End If
            ' Deductions fill columns 4 and 5 from the top of the block; detail_hame is at least
            ' dt33's row count, so each deduction has a row.
            If dt33.Rows.Count > 0 Then
                For i As Integer = 0 To dt33.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(i + irow)(4) = dt33.Rows(i).Item(0)
                    dshame.Tables("fish_hogog").Rows(i + irow)(5) = dt33.Rows(i).Item(1)
                Next
            End If


        End If

    End Sub
End Class
