' Builds the rows of one pay slip for the employee in a chosen DataGridView1 row and appends them
' to the fish_hogog table of dshame. print_fishHame2 fills three lists that are laid out side by
' side. The first list holds item names with formatted quantities, taken from a stored procedure
' and per-item queries on p_Ev_Etelaate_Mahane. The other two lists hold amounts read from the
' visible grid columns. The lists are then written into a block of at least 12 rows. Year, month
' and employment code come from G_Frm_M_gozaresh_Hogog01a, and every query is narrowed by the
' code_a, code_sh, code_b, code_da and code_dy values.
Imports System.Data.SqlClient

Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' row_count indexes DataGridView1: cell 0 is the code_p key and cell 1 is copied into each
    ''' output row. Rows are appended after those already in fish_hogog, so calling this once per
    ''' grid row stacks the slips one after another.
    ''' </summary>
    Private Sub print_fishHame2(ByVal row_count As Integer, ByVal noe As String)
        Dim dtsum_moavage, dtsum_kosoorat, DT_FISH_khales, dt As DataTable
        Dim mablagh_sum_maliat As Double
        Dim dt_se_ghesmat As Decimal
        ' dtsum_moavage ends up in output columns 0 and 1; its magdar is filled with formatted
        ' text in the loop further down.
        dtsum_moavage = New DataTable
        dtsum_moavage.Columns.Add("name")
        dtsum_moavage.Columns.Add("noe")
        dtsum_moavage.Columns.Add("magdar")
        Dim kolhogoghHame, t_pa, t_em As Integer
        Dim mablaghhah As Double
        Dim matne_hamlnaghl As String
        If DataGridView1.Rows.Count > 0 Then
            Dim Dt_hogogh_prd As New DataTable, Da_hogogh_prd As SqlDataAdapter
            Da_hogogh_prd = New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            Da_hogogh_prd.SelectCommand.CommandType = CommandType.StoredProcedure
            Da_hogogh_prd.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            Da_hogogh_prd.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(CStr(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
            Da_hogogh_prd.Fill(Dt_hogogh_prd)
            ' Keeps rows for the chosen employment code and scope, except one fixed name_karkard
            ' value and olaviat 10. te1 goes through Val, so non-numeric text filters on 0.
            Dt_hogogh_prd.DefaultView.RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            If Dt_hogogh_prd.DefaultView.Count > 0 Then
                For g = 0 To Dt_hogogh_prd.DefaultView.Count - 1
                    ' Columns 9 and 13 of the procedure result supply the item name and noe;
                    ' magdar starts at 0 and is replaced below.
                    dtsum_moavage.Rows.Add(Trim(Dt_hogogh_prd.DefaultView.Item(g)(9).ToString), Trim(Dt_hogogh_prd.DefaultView.Item(g)(13).ToString), 0)
                Next
                ' Fixed trailing entry whose value is taken later from the grid column with the
                ' same header. It is added only when the filter matched at least one row.
                dtsum_moavage.Rows.Add("کارکرد موثر", "", 0)
            End If
        End If
        dtsum_kosoorat = New DataTable
        DT_FISH_khales = New DataTable
        dtsum_kosoorat.Columns.Add("name")
        dtsum_kosoorat.Columns.Add("magdar", GetType(Decimal))
        DT_FISH_khales.Columns.Add("name")
        DT_FISH_khales.Columns.Add("magdar", GetType(Decimal))
        If dtsum_moavage.Rows.Count > 0 Then
            dt = New DataTable
            For g = 0 To dtsum_moavage.Rows.Count - 1
                Dim sal As Integer = 0
                Dim mah As Integer = 0
                Dim roz As Integer = 0
                Dim matnh As String = ""
                ' This one item name is matched exactly. Every other name uses a contains match,
                ' so a short name also picks up rows whose names include it.
                If Trim(dtsum_moavage.Rows(g)(0).ToString) = "کارکرد عیدی" Then
                    dt = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "' and name = '" & Replace(Trim(dtsum_moavage.Rows(g)(0).ToString), "'", "''") & "' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                Else
                    dt = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "' and name like N'%" & Replace(Trim(dtsum_moavage.Rows(g)(0).ToString), "'", "''") & "%' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                End If
                If dt.Rows.Count > 0 Then
                    ' Each result row whose name contains one of four literal words sets one of
                    ' three counters. Two of the words share the first counter, and when several
                    ' rows hit the same counter the last one wins.
                    For t = 0 To dt.Rows.Count - 1
                        If InStr(dt.Rows(t)(0).ToString, "روز") Then
                            sal = Val(dt.Rows(t)(1).ToString)
                        End If
                        If InStr(dt.Rows(t)(0).ToString, "مورد") Then
                            sal = Val(dt.Rows(t)(1).ToString)
                        End If
                        If InStr(dt.Rows(t)(0).ToString, "ساعت") Then
                            mah = Val(dt.Rows(t)(1).ToString)
                        End If
                        If InStr(dt.Rows(t)(0).ToString, "دقیقه") Then
                            roz = Val(dt.Rows(t)(1).ToString)
                        End If
                    Next
                End If
                ' E.g. first=3, second=2, third=30 gives "3 _ 2 : 30". First=0 with second=2,
                ' third=30 gives "2 : 30". First=3 alone gives "3", and all zero leaves an empty
                ' string.
                If sal > 0 And (mah > 0 Or roz > 0) Then
                    matnh = sal.ToString & " _ " & mah.ToString & " : " & roz.ToString
                End If
                If sal = 0 And (mah > 0 Or roz > 0) Then
                    matnh = mah.ToString & " : " & roz.ToString
                End If
                If sal > 0 And (mah = 0 And roz = 0) Then
                    matnh = sal.ToString
                End If
                dtsum_moavage.Rows(g)(2) = matnh
            Next
        End If
        mablaghhah = 0
        mablagh_sum_maliat = 0
        ' Starts at column 2 because columns 0 and 1 are the key and the name. Only visible
        ' columns feed the lists, while sum_daryafti below is read whether visible or not.
        For i = 2 To DataGridView1.Columns.Count - 1
            Try
                If DataGridView1.Columns(i).Visible Then
                    ' These four named columns go to DT_FISH_khales when nonzero.
                    If Trim(DataGridView1.Columns(i).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(i).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(i).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(i).Name) = "sum_moavage_k" Then
                        If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                            DT_FISH_khales.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                        End If
                    End If
                    If Trim(DataGridView1.Columns(i).Name) = "sum_moavage" Then
                        If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                            dtsum_kosoorat.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                        End If
                    End If
                    ' The first character of the column name picks the route: M columns go to
                    ' dtsum_kosoorat or the side totals, and o or v columns go to DT_FISH_khales.
                    matne_hamlnaghl = Mid(Trim(DataGridView1.Columns(i).Name), 1, 1)
                    If matne_hamlnaghl = "M" Then
                        If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                            If Not Trim(DataGridView1.Columns(i).HeaderText) = "کارکرد موثر" Then
                                ' When chappayankarvakarayijodaa is True, these two headers are
                                ' kept in mablaghhah and mablagh_sum_maliat instead of being
                                ' listed. Both are later subtracted from sum_daryafti.
                                If Trim(DataGridView1.Columns(i).HeaderText) = "پایان کار" And chappayankarvakarayijodaa = True Then
                                    mablaghhah = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                                ElseIf Trim(DataGridView1.Columns(i).HeaderText) = "فوق العاده کارایی" And chappayankarvakarayijodaa = True Then
                                    mablagh_sum_maliat = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                                Else
                                    dtsum_kosoorat.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                                End If
                            Else
                                ' The header equal to the fixed trailing entry writes its value
                                ' into that entry of dtsum_moavage rather than into a list.
                                If dtsum_moavage.Rows.Count > 0 Then
                                    For j = 0 To dtsum_moavage.Rows.Count - 1
                                        If Trim(dtsum_moavage.Rows(j)(0).ToString) = "کارکرد موثر" Then
                                            dtsum_moavage.Rows(j)(2) = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                                        End If
                                    Next
                                End If
                            End If
                        End If
                    ElseIf matne_hamlnaghl = "o" OrElse matne_hamlnaghl = "v" Then
                        If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                            DT_FISH_khales.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                        End If
                    End If

                End If
                If Trim(DataGridView1.Columns(i).Name) = "sum_daryafti" Then
                    ' Only amounts captured in columns left of sum_daryafti are subtracted, so
                    ' column order matters: 1000 with earlier captures of 200 and 100 gives 700.
                    ' Without that column the value stays 0.
                    dt_se_ghesmat = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) - mablaghhah - mablagh_sum_maliat
                End If
            Catch ex As Exception
            End Try
        Next
        ' Block height is the longest of the three lists, raised to at least 12.
        kolhogoghHame = 0
        If dtsum_moavage.Rows.Count > 0 Then
            kolhogoghHame = dtsum_moavage.Rows.Count
        End If
        If dtsum_kosoorat.Rows.Count > kolhogoghHame Then
            kolhogoghHame = dtsum_kosoorat.Rows.Count
        End If
        If DT_FISH_khales.Rows.Count > kolhogoghHame Then
            kolhogoghHame = DT_FISH_khales.Rows.Count
        End If
        If kolhogoghHame < 12 Then
            kolhogoghHame = 12
        End If
        ' Above 12 the height is recomputed without dtsum_kosoorat, because its entries past the
        ' twelfth wrap into columns 9 and 10 of earlier rows. E.g. counts 5, 20 and 8 give 20
        ' first, then 12.
        If kolhogoghHame > 12 Then
            kolhogoghHame = Math.Max(12, Math.Max(dtsum_moavage.Rows.Count, DT_FISH_khales.Rows.Count))
        End If
        Dim dt1 As New DataTable
        ' First day of the selected month, e.g. year 1402 with month index 6 gives "1402/07/01".
        Dim tarikh_hesab As String = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString("00") & "/01"
        ' Picks this code_p's account of the given NoeHesab with the latest tarikh_ejra on or
        ' before that date. With no match, shbank stays empty.
        Dim Da_bank As New SqlDataAdapter(" select shomare_hesab from p_ep_bank_show where   NoeHesab=N'حساب شخص'  and   tarikh_ejra<=@tarikh_ejra  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and tarikh_ejra in ( select max(tarikh_ejra) from p_ep_bank_show where  NoeHesab=N'حساب شخص'  and   tarikh_ejra<=@tarikh_ejra and code_p=N'" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )and code_p=N'" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "'", Fensaro.set_data.con)
        Da_bank.SelectCommand.Parameters.Add("@tarikh_ejra", SqlDbType.VarChar).Value = tarikh_hesab
        Da_bank.Fill(dt1)
        Dim shbank As String = ""
        If dt1.Rows.Count > 0 Then
            shbank = Trim(dt1.Rows(0)(0).ToString)
        End If
        ' t_pa is where this slip's rows start, so all writes below address rows from t_pa onward.
        t_pa = dshame.Tables("fish_hogog").Rows.Count
        If kolhogoghHame > 0 Then
            For g = 0 To kolhogoghHame - 1
                ' Each placeholder row carries the key, name, dt_se_ghesmat and account number.
                ' List values are written over columns 0 to 5, 9 and 10 afterwards.
                dshame.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0, Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString), dt_se_ghesmat, "", 0, shbank)
            Next
            If dtsum_moavage.Rows.Count > 0 Then
                For t_em = 0 To dtsum_moavage.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(t_em + t_pa)(0) = dtsum_moavage.Rows(t_em)(0)
                    dshame.Tables("fish_hogog").Rows(t_em + t_pa)(1) = dtsum_moavage.Rows(t_em)(2)
                Next
            End If
            If dtsum_kosoorat.Rows.Count > 0 Then
                For t_em = 0 To dtsum_kosoorat.Rows.Count - 1
                    ' Entries 0 to 11 go to columns 2 and 3. From entry 12 on they wrap to columns
                    ' 9 and 10, starting again at the block's first row.
                    If t_em < 12 Then
                        dshame.Tables("fish_hogog").Rows(t_em + t_pa)(2) = dtsum_kosoorat.Rows(t_em)(0)
                        dshame.Tables("fish_hogog").Rows(t_em + t_pa)(3) = dtsum_kosoorat.Rows(t_em)(1)
                    Else
                        dshame.Tables("fish_hogog").Rows(t_em + t_pa - 12)(9) = dtsum_kosoorat.Rows(t_em)(0)
                        dshame.Tables("fish_hogog").Rows(t_em + t_pa - 12)(10) = dtsum_kosoorat.Rows(t_em)(1)
                    End If
                Next
            End If
            If DT_FISH_khales.Rows.Count > 0 Then
                For t_em = 0 To DT_FISH_khales.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(t_em + t_pa)(4) = DT_FISH_khales.Rows(t_em)(0)
                    dshame.Tables("fish_hogog").Rows(t_em + t_pa)(5) = DT_FISH_khales.Rows(t_em)(1)
                Next
            End If
        End If
    End Sub
End Class
