' Builds one payslip for the employee in row row_count of DataGridView1, then shows it in a viewer
' or sends it to the printer. It first collects work-time items for the year and month chosen on
' G_Frm_M_gozaresh_Hogog01a and formats each item's day, hour and minute values. It then scans the
' visible grid columns and sorts each amount into an earnings list or a deductions list by the
' column's name. The three lists are placed side by side in the fish_hogog table of a DataSet1.
' Photo, ledger balance, bank account and header texts are added as report parameters. The code
' reads controls on G_Frm_M_gozaresh_Hogog01a and scope codes from set_data, so both must be
' filled before the call.
Imports System.Data.SqlClient
Imports Fensaro
Imports Fensaro.FunctionDate
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' row_count is a grid row index. noe equal to "taki" opens the viewer and any other value
    ''' prints. Daemi picks a fixed employment label instead of the te2 text.
    ''' </summary>
    Private Sub print_fish(ByVal row_count As Integer, ByVal noe As String, ByVal Daemi As Boolean)

        Dim MabMande As Double
        Dim mablag_pardakhty As Decimal = 0
        Dim dt3 As DataTable
        Dim adp_3 As SqlDataAdapter
        Dim x As Integer
        ' The typed dataset supplies the fish_hogog and p_etlate_persnel tables that the report
        ' binds to.
        Dim ds_1 As New DataSet1
        ' Each row here holds a label, a kind and a value. The untyped magdar column accepts both
        ' the formatted time string and the plain number written later.
        Dim dt_fish As New DataTable
        dt_fish.Columns.Add("name")
        dt_fish.Columns.Add("noe")
        dt_fish.Columns.Add("magdar")
        Dim mashmol_bime As Double
        Dim coder As Integer
        Dim maliat_mashmol As Double
        Dim ktedad As Integer
        Dim KarkardEghtesadi As Double
        Dim mab As String
        Dim dt_1 As DataTable
        Dim adp_1 As SqlDataAdapter
        Dim k_r_a As Integer
        Dim k_r_s As Integer
        Dim k_r_d As Integer
        Dim str_kar As String
        Dim f As Integer

        ' The stored procedure returns the whole month. The RowFilter then narrows it in memory:
        ' it drops one fixed work name and priority 10, and keeps only the selected employment
        ' code and the current set_data scope.
        If DataGridView1.Rows.Count > 0 Then
            dt_1 = New DataTable
            adp_1 = New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", set_data.con)
            adp_1.SelectCommand.CommandType = CommandType.StoredProcedure
            adp_1.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            adp_1.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(CStr(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
            adp_1.Fill(dt_1)
            dt_1.DefaultView.RowFilter = "  name_karkard<>'کارکرد عادی' and  code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            If dt_1.DefaultView.Count > 0 Then
                For x = 0 To dt_1.DefaultView.Count - 1
                    ' Columns 9 and 13 of the procedure result are read by position, so a change
                    ' in its column order changes these labels. The value starts at 0 and is
                    ' replaced in the next loop.
                    dt_fish.Rows.Add(Trim(dt_1.DefaultView(x)(9).ToString), Trim(dt_1.DefaultView(x)(13).ToString), 0)
                Next
                ' A closing row is appended whose value is taken later from the grid column with
                ' the same header text.
                dt_fish.Rows.Add("کارکرد موثر", "", 0)
            End If
        End If

        Dim rep As New rep_fish_hogog1
        Dim i As Integer

        Call seting(rep)

        Dim dt_1_e As New DataTable
        Dim dt_2_e As New DataTable

        ' These two Decimal tables become the earnings and the deductions columns of the slip,
        ' each a header text with its amount.
        dt_1_e.Columns.Add("name")
        dt_1_e.Columns.Add("magdar", GetType(Decimal))

        dt_2_e.Columns.Add("name")
        dt_2_e.Columns.Add("magdar", GetType(Decimal))


        If dt_fish.Rows.Count > 0 Then
            Dim dt As New DataTable

            For i = 0 To dt_fish.Rows.Count - 1

                k_r_a = 0
                k_r_s = 0
                k_r_d = 0
                str_kar = ""
                ' One label is matched exactly against two names. Every other label uses a LIKE
                ' substring match, so a short label can also pick up rows whose names merely
                ' contain it.
                If Trim(dt_fish.Rows(i)(0).ToString) = "کارکرد عیدی" Then
                    dt = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString) & "' and (name = N'" & Trim(dt_fish.Rows(i)(0).ToString) & "' or name = N'کارکرد عیدی _ روز' )  and noe like N'%k%'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                Else
                    dt = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString) & "' and name like N'%" & Trim(dt_fish.Rows(i)(0).ToString) & "%' and noe like N'%k%'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                End If
                If dt.Rows.Count > 0 Then

                    ' Each returned row is sorted by a keyword in its name into a day, hour or
                    ' minute count. Two different keywords both write k_r_d, and a later row of
                    ' the same unit overwrites an earlier one.
                    For ktedad = 0 To dt.Rows.Count - 1
                        If InStr(dt.Rows(ktedad)(0).ToString, "روز") Then k_r_d = Val(dt.Rows(ktedad)(1).ToString)
                        If InStr(dt.Rows(ktedad)(0).ToString, "مورد") Then k_r_d = Val(dt.Rows(ktedad)(1).ToString)
                        If InStr(dt.Rows(ktedad)(0).ToString, "ساعت") Then k_r_s = Val(dt.Rows(ktedad)(1).ToString)
                        If InStr(dt.Rows(ktedad)(0).ToString, "دقیقه") Then k_r_a = Val(dt.Rows(ktedad)(1).ToString)
                    Next
                End If
                ' Examples: d=2, s=3, a=0 gives "2 _ 3 : 0". d=0, s=1, a=30 gives "1 : 30". d=5
                ' alone gives "5". If all three are zero, str_kar stays empty.
                If k_r_d > 0 And (k_r_s > 0 Or k_r_a > 0) Then str_kar = k_r_d.ToString & " _ " & k_r_s.ToString & " : " & k_r_a.ToString
                If k_r_d = 0 And (k_r_s > 0 Or k_r_a > 0) Then str_kar = k_r_s.ToString & " : " & k_r_a.ToString
                If k_r_d > 0 And (k_r_s = 0 And k_r_a = 0) Then str_kar = k_r_d.ToString
                dt_fish.Rows(i)(2) = str_kar
            Next

        End If


        KarkardEghtesadi = 0
        MabMande = 0
        mashmol_bime = 0
        coder = 0
        maliat_mashmol = 0

        Try
            ' Scanning starts at column 2 because columns 0 and 1 hold the personnel code and name
            ' used further down. Empty cells are written back as 0 into the grid itself, so the
            ' grid changes too.
            For ktedad = 2 To DataGridView1.Columns.Count - 1

                If DataGridView1.Rows(row_count).Cells(ktedad).Value = Nothing Then
                    DataGridView1.Rows(row_count).Cells(ktedad).Value = 0
                End If

                coder = ktedad
                ' Only visible columns feed the slip lists. The sum_daryafti check below runs
                ' whatever the column's visibility.
                If DataGridView1.Columns(ktedad).Visible = True Then
                    'حقوق بمیه و مالیات تکمیلی 
                    If Trim(DataGridView1.Columns(ktedad).Name) = "bime_mashmol" Then
                        mashmol_bime = Val(DataGridView1.Rows(row_count).Cells(ktedad).Value.ToString)
                    End If
                    If Trim(DataGridView1.Columns(ktedad).Name) = "maliat_mashmol" Then
                        maliat_mashmol = Val(DataGridView1.Rows(row_count).Cells(ktedad).Value.ToString)
                    End If
                    ' These four named columns go to the deductions list, but only when nonzero.
                    If Trim(DataGridView1.Columns(ktedad).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(ktedad).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(ktedad).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(ktedad).Name) = "sum_moavage_k" Then
                        If Val(DataGridView1.Rows(row_count).Cells(ktedad).Value.ToString) <> 0 Then
                            dt_2_e.Rows.Add(Trim(DataGridView1.Columns(ktedad).HeaderText), Val(DataGridView1.Rows(row_count).Cells(ktedad).Value.ToString))
                        End If
                    End If

                    If Trim(DataGridView1.Columns(ktedad).Name) = "sum_moavage" Then
                        If Val(DataGridView1.Rows(row_count).Cells(ktedad).Value.ToString) <> 0 Then
                            dt_1_e.Rows.Add(Trim(DataGridView1.Columns(ktedad).HeaderText), Val(DataGridView1.Rows(row_count).Cells(ktedad).Value.ToString))
                        End If
                    End If

                    ' The first character of the column name decides the list. "M" columns go to
                    ' earnings, "o" and "v" columns go to deductions, and anything else is
                    ' skipped.
                    mab = Mid(Trim(DataGridView1.Columns(ktedad).Name), 1, 1)
                    'میزان مابه تفاوت کارکر عملکرد
                    Select Case mab
                        Case "M"
                            If Val(DataGridView1.Rows(row_count).Cells(ktedad).Value.ToString) <> 0 Then
                                If Trim(DataGridView1.Columns(ktedad).HeaderText) <> "کارکرد موثر" Then
                                    ' When chappayankarvakarayijodaa is True, two headers are kept
                                    ' off the earnings list. Their amounts are held in
                                    ' KarkardEghtesadi and MabMande so they can be subtracted from
                                    ' the paid amount.
                                    If Trim(DataGridView1.Columns(ktedad).HeaderText) = "پایان کار" And chappayankarvakarayijodaa = True Then
                                        KarkardEghtesadi = Val(DataGridView1.Rows(row_count).Cells(ktedad).Value.ToString)
                                    ElseIf Trim(DataGridView1.Columns(ktedad).HeaderText) = "فوق العاده کارایی" And chappayankarvakarayijodaa = True Then
                                        MabMande = Val(DataGridView1.Rows(row_count).Cells(ktedad).Value.ToString)
                                    Else
                                        dt_1_e.Rows.Add(Trim(DataGridView1.Columns(ktedad).HeaderText), Val(DataGridView1.Rows(row_count).Cells(ktedad).Value.ToString))
                                    End If
                                Else
                                    ' The grid value for the closing header goes into the matching
                                    ' row appended earlier to dt_fish. It is not listed as an
                                    ' earning.
                                    If dt_fish.Rows.Count > 0 Then
                                        For f = 0 To dt_fish.Rows.Count - 1
                                            If Trim(dt_fish.Rows(f)(0).ToString) = "کارکرد موثر" Then
                                                dt_fish.Rows(f)(2) = Val(DataGridView1.Rows(row_count).Cells(ktedad).Value.ToString)
                                            End If
                                        Next
                                    End If

                                End If
                            End If
                        Case "o", "v"
                            If Val(DataGridView1.Rows(row_count).Cells(ktedad).Value.ToString) <> 0 Then
                                dt_2_e.Rows.Add(Trim(DataGridView1.Columns(ktedad).HeaderText), Val(DataGridView1.Rows(row_count).Cells(ktedad).Value.ToString))
                            End If
                    End Select
                End If
                If Trim(DataGridView1.Columns(ktedad).Name) = "sum_daryafti" Then
                    ' Example: sum_daryafti 50,000,000 minus MabMande 3,000,000 minus
                    ' KarkardEghtesadi 2,000,000 gives 45,000,000. Only amounts from columns
                    ' already scanned are subtracted, so the subtraction depends on column order.
                    mablag_pardakhty = Val(DataGridView1.Rows(row_count).Cells(ktedad).Value.ToString) - MabMande - KarkardEghtesadi
                End If
            Next
        Catch ex As Exception
            ' On any error in the scan the message is shown, the report is released and nothing is
            ' printed.
            MsgBox(ex.Message)
            rep.Close()
            rep.Dispose()
            Exit Sub
        End Try

        ' t is the length of the longest of the three lists, so each list can be written into the
        ' same rows.
        Dim t As Integer = 0
        If dt_fish.Rows.Count > 0 Then t = dt_fish.Rows.Count
        If dt_1_e.Rows.Count > t Then t = dt_1_e.Rows.Count
        If dt_2_e.Rows.Count > t Then t = dt_2_e.Rows.Count

        If t > 0 Then

            For i = 0 To t - 1
                ' Blank rows are created first. Columns 0-1 take the work items, 2-3 the earnings
                ' and 4-5 the deductions. For example, lists of 4, 7 and 3 items give 7 rows, and
                ' the shorter lists leave the extra rows blank or 0.
                ds_1.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0)
            Next

            ' ...............................................................................       

            If dt_fish.Rows.Count > 0 Then
                For i = 0 To dt_fish.Rows.Count - 1
                    ds_1.Tables("fish_hogog").Rows(i)(0) = dt_fish.Rows(i)(0)
                    ds_1.Tables("fish_hogog").Rows(i)(1) = dt_fish.Rows(i)(2)
                Next
            End If

            ' ...............................................................................           
            If dt_1_e.Rows.Count > 0 Then
                For i = 0 To dt_1_e.Rows.Count - 1
                    ds_1.Tables("fish_hogog").Rows(i)(2) = dt_1_e.Rows(i)(0)
                    ds_1.Tables("fish_hogog").Rows(i)(3) = dt_1_e.Rows(i)(1)
                Next
            End If

            ' ...............................................................................       

            If dt_2_e.Rows.Count > 0 Then
                For g As Integer = 0 To dt_2_e.Rows.Count - 1
                    ds_1.Tables("fish_hogog").Rows(g)(4) = dt_2_e.Rows(g)(0)
                    ds_1.Tables("fish_hogog").Rows(g)(5) = dt_2_e.Rows(g)(1)
                Next
            End If
        End If

        ' Loads the employee photo into the dataset for the report. A failure is ignored, so the
        ' slip is still produced without it.
        adp_3 = New SqlDataAdapter("select pic,code_p from    p_etlate_persnel where code_p=@code_p    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", set_data.con)
        adp_3.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        adp_3.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
        adp_3.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        adp_3.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
        adp_3.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
        adp_3.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        dt3 = New DataTable

        Try
            adp_3.Fill(ds_1.Tables("p_etlate_persnel"))
        Catch ex As Exception

        End Try

        If ds_1.Tables("fish_hogog").Rows.Count > 0 Then
            For f = 0 To ds_1.Tables("fish_hogog").Rows.Count - 1

                ' Every slip row gets the personnel code in column 6.
                ds_1.Tables("fish_hogog").Rows(f)(6) = Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)

            Next
        End If


        ' The data source is bound before the parameter values are set.
        rep.SetDataSource(ds_1)
        rep.SetParameterValue("MashmolBime", mashmol_bime)
        rep.SetParameterValue("MashmolMaliyat", maliat_mashmol)
        'sanad2
        Dim dt_6 As New DataTable

        Dim mab_manadeh As Double = 0
        Try
            ' The balance appears only when the system-level shercat table has the flag set. The
            ' employee's account codes then come from p_ep_hasab and are summed over sanad2. A SUM
            ' with no matching rows returns NULL, which Val turns into 0. Any failure also leaves
            ' 0.
            dt_6 = objDbfunctions.FunQry_sys("select NomayeshMandeDarphish from  shercat where NomayeshMandeDarphish='1' ", ClsFunction.DataType.DataTable)
            If dt_6.Rows.Count > 0 Then
                dt_6 = objDbfunctions.FunQry("select code_ghp,code_khp,code_mhp,code_thp,code_t2hp,code_V1hp,code_V2hp from  p_ep_hasab where code_p='" & Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString) & "'    and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                If dt_6.Rows.Count > 0 Then
                    dt_6 = objDbfunctions.FunQry("select sum(mab_bas-mab_bad) from sanad2  where code_g='" & Trim(dt_6.Rows(0)(0).ToString) & "'    and code_k='" & Trim(dt_6.Rows(0)(1).ToString) & "'    and code_m='" & Trim(dt_6.Rows(0)(2).ToString) & "'    and code_t='" & Trim(dt_6.Rows(0)(3).ToString) & "'    and code_t2='" & Trim(dt_6.Rows(0)(4).ToString) & "'    and code_goroh='" & Trim(dt_6.Rows(0)(5).ToString) & "'    and code_zirgoroh='" & Trim(dt_6.Rows(0)(6).ToString) & "'    and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                    If dt_6.Rows.Count > 0 Then mab_manadeh = Val(dt_6.Rows(0)(0).ToString)
                End If

            End If
        Catch WW As Exception

        End Try
        rep.SetParameterValue("mabmande", mab_manadeh)

        rep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        ' SelectedIndex is zero-based, so adding 1 gives the month number that set_name_mah
        ' expects.
        rep.SetParameterValue("mah", Trim(set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))

        If Daemi = True Then
            rep.SetParameterValue("estakhdam", "کارکنان دائمی")
        Else
            rep.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
        End If
        ' When NoeMali is 3, the heading is a fixed prefix plus the TDeh text. Otherwise it is the
        ' company name from set_data.
        If set_narmafzar.NoeMali = 3 Then
            rep.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            rep.SetParameterValue("shercat", Trim(set_data.name_shercat))
        End If

        ' Checking CheckBx2 leaves the date blank. Otherwise the date is built by tabdil from the
        ' year, month and day of dRemoteDate.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            rep.SetParameterValue("tarikh", "")
        Else
            rep.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))

        End If
        rep.SetParameterValue("mablag_pardakhty", mablag_pardakhty)

        Dim dt_3 As DataTable
        ' The first day of the chosen month, with the month padded to two digits. For example,
        ' SelectedIndex 2 yields a string ending in "/03/01".
        Dim tarikh_mah As String = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString("00") & "/01"
        ' Picks the account number whose latest tarikh_ejra falls on or before the first of the
        ' month. If there is none, shomare_hesab stays empty.
        Dim adp_bank As New SqlDataAdapter(" select shomare_hesab from p_ep_bank_show where tarikh_ejra<=@tarikh  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and tarikh_ejra in ( select max(tarikh_ejra) from p_ep_bank_show where tarikh_ejra<=@tarikh and code_p=@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  )and code_p=@code_p", set_data.con)
        adp_bank.SelectCommand.Parameters.AddWithValue("@tarikh", tarikh_mah)
        adp_bank.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        adp_bank.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
        adp_bank.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        adp_bank.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
        adp_bank.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
        adp_bank.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        dt_3 = New DataTable
        Try
            adp_bank.Fill(dt_3)
        Catch ex As Exception
            MsgBox(ex.Message)
            rep.Close()
            rep.Dispose()
            Exit Sub
        End Try
        Dim shomare_hesab As String = ""
        If dt_3.Rows.Count > 0 Then
            shomare_hesab = Trim(dt_3.Rows(0)(0).ToString)
        End If
        Dim mab_str As String = ""
        Try
            ' The paid amount is turned into words by tabdel_harf. If that fails, the text is left
            ' empty and the slip is still produced.
            mab_str = tabdel_harf(mablag_pardakhty.ToString)
        Catch ww As Exception

        End Try

        rep.SetParameterValue("mablag_pardakhty_ba_horof", mab_str)
        ' One specific company name gets only the account number. All others get a full sentence
        ' with the amount in words, the month, the year and the account.
        If set_data.name_shercat = "شرکت نمونه" Then
            rep.SetParameterValue("sharh", "شماره حساب " & shomare_hesab & " ")
        Else
            rep.SetParameterValue("sharh", "مبلغ " & mab_str & " حقوق مزایای ماه " & set_name_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1) & " سال" & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "به شماره حساب" & shomare_hesab & " واریز شد")
        End If

        rep.SetParameterValue("code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        rep.SetParameterValue("name_p", Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString))
        ' CheckBx1 switches the NoeNarafzar parameter between "3" and "1".
        If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked = True Then
            rep.SetParameterValue("NoeNarafzar", "3")
        Else
            rep.SetParameterValue("NoeNarafzar", "1")

        End If

        ' Index 2 of C2 selects the alternative slip title.
        If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
            rep.SetParameterValue("Noe", "فیش معوقه حقوق ماه")
        Else
            rep.SetParameterValue("Noe", "فیش حقوق ماه")
        End If

        Try
            ' "taki" shows the report modally in Form_gozaresh. Any other value prints one
            ' uncollated copy of pages 1 to 1000. In both cases Finally closes and disposes the
            ' report, after the dialog returns or the print call ends.
            If noe = "taki" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                Form_gozaresh.ShowDialog()
            Else
                rep.PrintToPrinter(1, False, 1, 1000)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            rep.Close()
            rep.Dispose()
        End Try

    End Sub
End Class
