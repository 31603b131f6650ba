' Builds a rep_fish_hogog1Tashim6 Crystal report for one row of DataGridView1 and either shows it
' or sends it to the printer, for the period picked on G_Frm_M_gozaresh_Hogog3. It first loads the
' matching dehyari rows and the monthly work-record names, then scans the grid row's columns to
' collect the sum_daryafti amount, the insurance and tax bases, and two lists of deduction lines.
' Those lines and the amount are split across the dehyari rows by their Jamiyat weight and written
' into the fish_hogog table of a DataSet1. Report parameters, including an optional sanad2
' balance, are set next, and the report is always closed and disposed at the end.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Partial Public Class G_Frm_M_gozaresh_Hogog_M3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' row_count is the index of the grid row to report on, and cells 0 and 1 of that row are read
    ''' as code_p and name_p. noe equal to "taki" opens the viewer, and any other value prints
    ''' directly.
    ''' </summary>
    Private Sub print_fishTashim2A(ByVal row_count As Integer, ByVal noe As String)
        Dim dt_musesat_ray_daryafty As New DataTable
        ' Each returned row carries a constant Jamiyat of 1, so in the split below every dehyari
        ' row gets an equal share.
        dt_musesat_ray_daryafty = objDbfunctions.FunQry("select name_dy ,1 as  Jamiyat  from   dehyari where    sabt=1 and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' With no matching dehyari row there is nothing to split the amounts across, so no report
        ' is built or shown.
        If dt_musesat_ray_daryafty.Rows.Count < 1 Then Exit Sub
        Dim sum_daryafti As Decimal = 0
        Dim ds As New DataSet1
        Dim dt_ev_daryafti_mande As New DataTable
        ' These three columns are untyped, so magdar holds strings. It starts at 0 and is later
        ' overwritten with formatted text.
        dt_ev_daryafti_mande.Columns.Add("name")
        dt_ev_daryafti_mande.Columns.Add("noe")
        dt_ev_daryafti_mande.Columns.Add("magdar")

        If DataGridView1.Rows.Count > 0 Then
            Dim dt_soton_kolli_no_mandeVpardakhty As New DataTable
            ' The period filter keeps rows from year t1 and month c1+1 up to year t2 and month
            ' c2+1. For example, a start in year Y with c1 index 6 and an end in year Y+1 with c2
            ' index 2 keep months 7 to 12 of Y and months 1 to 3 of Y+1.
            dt_soton_kolli_no_mandeVpardakhty = objDbfunctions.FunQry(" SELECT distinct name_amalkar,noe from p_karkad_in_etalaat_mahane  where  code_estakhdam='" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) _
                                                     & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy _
                                                     & "'    and ( ( sal_jari>" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " or ( sal_jari=" _
                                                     & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & "  and mah_jari>=" & Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1) & ")) and  ( sal_jari<" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " or ( sal_jari=" _
                                                     & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & "  and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1) & ")))  ", ClsFunction.DataType.DataTable)
            If dt_soton_kolli_no_mandeVpardakhty.DefaultView.Count > 0 Then
                For i = 0 To dt_soton_kolli_no_mandeVpardakhty.DefaultView.Count - 1
                    dt_ev_daryafti_mande.Rows.Add(Trim(dt_soton_kolli_no_mandeVpardakhty.DefaultView(i).Item(0).ToString), Trim(dt_soton_kolli_no_mandeVpardakhty.DefaultView(i).Item(1).ToString), 0)
                Next
                ' This extra row is added after the queried names, and the "M" column scan fills
                ' its magdar from the grid.
                dt_ev_daryafti_mande.Rows.Add("کارکرد موثر", "", 0)
            End If

        End If

        ' rep_set.seting is applied before any data source or parameter is set on the report.
        Dim rep_Fish_Hogog As New rep_fish_hogog1Tashim6

        rep_set.seting(rep_Fish_Hogog)
        Dim dt_ev_daryafti_nagdy As DataTable 'E
        Dim dt_ev_daryafti_gheyr_nagdy As DataTable 'V
        Dim dt_ev_kosoroty_nagdy As DataTable ' G 
        Dim dt_ev_kosoroty_gheyr_nagdy As DataTable

        ' Only the two deduction tables get a typed Decimal magdar column, because their amounts
        ' are multiplied during the split.
        dt_ev_kosoroty_nagdy = New DataTable
        dt_ev_kosoroty_gheyr_nagdy = New DataTable
        dt_ev_kosoroty_nagdy.Columns.Add("name")
        dt_ev_kosoroty_nagdy.Columns.Add("magdar", GetType(Decimal))
        dt_ev_kosoroty_gheyr_nagdy.Columns.Add("name")
        dt_ev_kosoroty_gheyr_nagdy.Columns.Add("magdar", GetType(Decimal))

        If dt_ev_daryafti_mande.Rows.Count > 0 Then
            Dim dt_ev_daryafti As New DataTable
            For i = 0 To dt_ev_daryafti_mande.Rows.Count - 1
                Dim kara As Integer = 0
                Dim a_kara As Integer = 0
                Dim m_kara As Integer = 0
                Dim str As String = ""
                ' This sums magdar per name for this person's code_p, over the same period, where
                ' the name contains the work-record name and noe contains "k". Doubling single
                ' quotes keeps a quote in the value inside the N'...' literal.
                dt_ev_daryafti = objDbfunctions.FunQry(" select name,sum(magdar) from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) _
                                                    & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy _
                                                    & "'   and ((sal_jari>" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " and mah_jari>=" _
                                                    & Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex) + 1 & ")) and (sal_jari<" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " or (sal_jari=" _
                                                    & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex) + 1 & "))) and   code_p=N'" _
                                                    & Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString).Replace("'", "''") & "' and name like N'%" & Trim(dt_ev_daryafti_mande.Rows(i).Item(0).ToString).Replace("'", "''") & "%' and noe like N'%k%' group by name ", ClsFunction.DataType.DataTable)

                If dt_ev_daryafti.Rows.Count > 0 Then
                    For i2 = 0 To dt_ev_daryafti.Rows.Count - 1
                        ' When several result names match, the last matching row wins, because
                        ' each match overwrites kara, a_kara or m_kara. Val returns a Double,
                        ' which is rounded into the Integer.
                        If InStr(dt_ev_daryafti.Rows(i2).Item(0).ToString, "روز") Then kara = Val(dt_ev_daryafti.Rows(i2).Item(1).ToString)
                        If InStr(dt_ev_daryafti.Rows(i2).Item(0).ToString, "مورد") Then kara = Val(dt_ev_daryafti.Rows(i2).Item(1).ToString)
                        If InStr(dt_ev_daryafti.Rows(i2).Item(0).ToString, "ساعت") Then a_kara = Val(dt_ev_daryafti.Rows(i2).Item(1).ToString)
                        If InStr(dt_ev_daryafti.Rows(i2).Item(0).ToString, "دقیقه") Then m_kara = Val(dt_ev_daryafti.Rows(i2).Item(1).ToString)
                    Next
                End If
                ' For example, kara=3, a_kara=2 and m_kara=15 give "3 _ 2 : 15". With kara=0 the
                ' result is "2 : 15", with only kara=3 it is "3", and when all three are zero it
                ' stays empty.
                If kara > 0 And (a_kara > 0 Or m_kara > 0) Then str = kara.ToString & " _ " & a_kara.ToString & " : " & m_kara.ToString
                If kara = 0 And (a_kara > 0 Or m_kara > 0) Then str = a_kara.ToString & " : " & m_kara.ToString
                If kara > 0 And (a_kara = 0 And m_kara = 0) Then str = kara.ToString

                dt_ev_daryafti_mande.Rows(i).Item(2) = str

            Next
        End If
        ' mablag_maliyat_lazem_salane and mashamol_bime_kol_haghighi are never changed in this
        ' method, so the subtraction at sum_daryafti leaves the cell value as it is.
        Dim mashamol_bime_kol_haghighi As Double = 0
        Dim mablag_maliyat_lazem_salane As Double = 0
        Dim mashmol_bime As Double = 0
        Dim Col_Indexc_mashmol_bime As Integer = 0
        Dim mashmol_maliat As Double = 0
        ' Any exception ends the column scan; the error is shown and no report is built.
        Try
            ' bime_kargar is set only by a "t" column headed "بیمه بیکاری". Columns to its right
            ' therefore add it, and columns to its left add 0.
            Dim bime_kargar As Double = 0
            ' Columns 0 and 1 hold code_p and name_p, so the scan starts at column 2.
            For i = 2 To DataGridView1.Columns.Count - 1
                ' Empty cells are written back into the grid as 0, so the Val calls below never
                ' see a null.
                If IsDBNull(DataGridView1.Rows(row_count).Cells(i).Value) OrElse DataGridView1.Rows(row_count).Cells(i).Value = Nothing Then DataGridView1.Rows(row_count).Cells(i).Value = 0
                Col_Indexc_mashmol_bime = i
                ' Hidden columns add no deduction lines and set no bases. sum_daryafti, below, is
                ' read whether or not its column is visible.
                If DataGridView1.Columns(i).Visible = True Then
                    If Trim(DataGridView1.Columns(i).Name) = "bime_mashmol" Then mashmol_bime = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                    If Trim(DataGridView1.Columns(i).Name) = "maliat_mashmol" Then mashmol_maliat = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)

                    ' A non-zero sum_moavage is listed as a cash deduction, using the column's
                    ' header text as its label.
                    If Trim(DataGridView1.Columns(i).Name) = "sum_moavage" Then
                        If Not Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) = 0 Then
                            dt_ev_kosoroty_nagdy.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))

                        End If

                    End If

                    ' The first character of the column name decides the bucket. Names starting
                    ' with "M" go to cash deductions, and names starting with "o", "v" or "t" go
                    ' to the insurance lines.
                    Select Case Mid(Trim(DataGridView1.Columns(i).Name), 1, 1)
                        Case "M"
                            If Not Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) = 0 Then
                                If Not Trim(DataGridView1.Columns(i).HeaderText) = "کارکرد موثر" Then
                                    dt_ev_kosoroty_nagdy.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                                Else
                                    If dt_ev_daryafti_mande.Rows.Count > 0 Then
                                        For i3 = 0 To dt_ev_daryafti_mande.Rows.Count - 1
                                            If Trim(dt_ev_daryafti_mande.Rows(i3).Item(0).ToString) = "کارکرد موثر" Then dt_ev_daryafti_mande.Rows(i3).Item(2) = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                                        Next
                                    End If

                                End If
                            End If
                        Case "o", "v"
                            ' Unlike the "M" and "t" cases, this adds a line even when the cell
                            ' value is 0.
                            If Trim(DataGridView1.Columns(i).HeaderText) = "بیمه تامین اجتماعی سهم کارگر" Then dt_ev_kosoroty_gheyr_nagdy.Rows.Add("بیمه7% سهم کارگر", bime_kargar + Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                        Case "t"
                            If Not Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) = 0 Then
                                If Trim(DataGridView1.Columns(i).HeaderText) = "بیمه بیکاری" Then bime_kargar = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                                ' The employer-share line also adds bime_kargar, if it has been
                                ' set by an earlier column.
                                If Trim(DataGridView1.Columns(i).HeaderText) = "بیمه تامین اجتماعی سهم کارفرما" Then dt_ev_kosoroty_gheyr_nagdy.Rows.Add("بیمه23% سهم دهیاری", bime_kargar + Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                            End If

                    End Select


                End If

                If Trim(DataGridView1.Columns(i).Name) = "sum_daryafti" Then

                    ' The last matching column wins if the name occurs more than once.
                    sum_daryafti = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) - mablag_maliyat_lazem_salane - mashamol_bime_kol_haghighi

                End If
            Next

        Catch ex As Exception
            ' After this message the method leaves without building the report.
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try


        ' max_col is the longer of the two deduction lists. Each dehyari row gets that many
        ' fish_hogog rows, so both lists fit side by side.
        Dim max_col As Integer = 0
        If dt_ev_kosoroty_nagdy.Rows.Count > max_col Then max_col = dt_ev_kosoroty_nagdy.Rows.Count
        If dt_ev_kosoroty_gheyr_nagdy.Rows.Count > max_col Then max_col = dt_ev_kosoroty_gheyr_nagdy.Rows.Count
        If max_col > 0 Then
            Dim jami_dehyariha As Double = 0
            For i = 0 To dt_musesat_ray_daryafty.Rows.Count - 1
                jami_dehyariha += Val(dt_musesat_ray_daryafty.Rows(i).Item("Jamiyat").ToString.Trim)
            Next
            ' This guard keeps the division by jami_dehyariha below from dividing by zero.
            If jami_dehyariha = 0 Then Exit Sub
            For i = 0 To dt_musesat_ray_daryafty.Rows.Count - 1
                Dim max As Integer = 0
                ' max is the index where this dehyari row's block of rows begins.
                If ds.Tables("fish_hogog").Rows.Count > 0 Then max = ds.Tables("fish_hogog").Rows.Count
                For k = 0 To max_col - 1

                    ' The 13 values follow the column order of fish_hogog. Column 8 holds this
                    ' row's share of sum_daryafti on every row of the block, and column 12 holds
                    ' the dehyari label. For example, with two dehyari rows and sum_daryafti
                    ' 10,000,000, each block shows 5,000,000.
                    ds.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0, "", "", Val(dt_musesat_ray_daryafty.Rows(i).Item("Jamiyat").ToString.Trim) * sum_daryafti / jami_dehyariha, "", 0, 0, "دهیاری " & dt_musesat_ray_daryafty.Rows(i).Item("name_dy").ToString.Trim)
                Next
                If dt_ev_kosoroty_nagdy.Rows.Count > 0 Then
                    For max_t1 = 0 To dt_ev_kosoroty_nagdy.Rows.Count - 1
                        ' Cash deductions fill columns 2 and 3 from the top of the block. Their
                        ' amount is split by weight, so a 500,000 deduction over two equal rows
                        ' shows 250,000 in each.
                        ds.Tables("fish_hogog").Rows(max_t1 + max)(2) = dt_ev_kosoroty_nagdy.Rows(max_t1)(0)
                        ds.Tables("fish_hogog").Rows(max_t1 + max)(3) = Val(dt_musesat_ray_daryafty.Rows(i).Item("Jamiyat").ToString.Trim) * Val(dt_ev_kosoroty_nagdy.Rows(max_t1)(1)) / jami_dehyariha
                    Next
                End If
                If dt_ev_kosoroty_gheyr_nagdy.Rows.Count > 0 Then
                    For max_t1 = 0 To dt_ev_kosoroty_gheyr_nagdy.Rows.Count - 1
                        ' Non-cash lines fill columns 4 and 5 of the same rows. Where one list is
                        ' shorter, the unused cells keep the blank and 0 values they were added
                        ' with.
                        ds.Tables("fish_hogog").Rows(max_t1 + max)(4) = dt_ev_kosoroty_gheyr_nagdy.Rows(max_t1)(0)
                        ds.Tables("fish_hogog").Rows(max_t1 + max)(5) = Val(dt_musesat_ray_daryafty.Rows(i).Item("Jamiyat").ToString.Trim) * Val(dt_ev_kosoroty_gheyr_nagdy.Rows(max_t1)(1)) / jami_dehyariha
                    Next
                End If
            Next
        End If

        rep_Fish_Hogog.SetDataSource(ds)

        rep_Fish_Hogog.SetParameterValue("MashmolBime", mashmol_bime)
        rep_Fish_Hogog.SetParameterValue("MashmolMaliyat", mashmol_maliat)
        Dim dt As New DataTable
        Dim mandehmablagdarphish As Double = 0
        Try
            ' The balance is looked up only when the shercat setting NomayeshMandeDarphish is '1'.
            ' Any failure in the three queries is ignored, and mabmande stays 0.
            dt = objDbfunctions.FunQry_sys("select NomayeshMandeDarphish from  shercat where NomayeshMandeDarphish='1' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' This gets the seven account codes stored for this person in p_ep_hasab, and only
                ' the first returned row is used.
                dt = objDbfunctions.FunQry("select code_ghp,code_khp,code_mhp,code_thp,code_t2hp,code_V1hp,code_V2hp from  p_ep_hasab where code_p='" & Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString).Replace("'", "''") & "'    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    ' The balance is sum(mab_bas-mab_bad) over the sanad2 rows with those codes. A
                    ' null sum becomes "" and Val turns it into 0.
                    dt = objDbfunctions.FunQry("select sum(mab_bas-mab_bad) from sanad2  where code_g='" & Trim(dt.Rows(0).Item(0).ToString) & "'    and code_k='" & Trim(dt.Rows(0).Item(1).ToString) & "'    and code_m='" & Trim(dt.Rows(0).Item(2).ToString) & "'    and code_t='" & Trim(dt.Rows(0).Item(3).ToString) & "'    and code_t2='" & Trim(dt.Rows(0).Item(4).ToString) & "'    and code_goroh='" & Trim(dt.Rows(0).Item(5).ToString) & "'    and code_zirgoroh='" & Trim(dt.Rows(0).Item(6).ToString) & "'    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then mandehmablagdarphish = Val(dt.Rows(0).Item(0).ToString)
                End If
            End If
        Catch ex_mandeh_mahanedariphi As Exception

        End Try

        rep_Fish_Hogog.SetParameterValue("mabmande", mandehmablagdarphish)
        rep_Fish_Hogog.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog3.t1.Text))
        rep_Fish_Hogog.SetParameterValue("mah", G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1)
        rep_Fish_Hogog.SetParameterValue("salta", Trim(G_Frm_M_gozaresh_Hogog3.t2.Text))
        rep_Fish_Hogog.SetParameterValue("mahta", G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1)
        rep_Fish_Hogog.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog3.te2.Text))
        ' When NoeMali is 3, the company name parameter is left blank.
        If NoeMali = 3 Then
            rep_Fish_Hogog.SetParameterValue("shercat", "")
        Else
            rep_Fish_Hogog.SetParameterValue("shercat", Trim(set_data.name_shercat))
        End If

        ' When CheckBx2 on G_Frm_M_gozaresh_Hogog01a is checked, the date is left blank. Otherwise
        ' dRemoteDate goes through MiladiToShamsi.tabdil.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            rep_Fish_Hogog.SetParameterValue("tarikh", "")
        Else
            rep_Fish_Hogog.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If
        rep_Fish_Hogog.SetParameterValue("mablag_pardakhty", sum_daryafti)
        Dim mablagh_ba_horof As String = ""
        Dim vege As String = ""
        Try
            ' If tabdel_harf fails, the parameter is set to an empty string.
            mablagh_ba_horof = tabdel_harf(sum_daryafti.ToString)
        Catch ex As Exception

        End Try
        rep_Fish_Hogog.SetParameterValue("mablag_pardakhty_ba_horof", mablagh_ba_horof)
        rep_Fish_Hogog.SetParameterValue("sharh", "")
        rep_Fish_Hogog.SetParameterValue("code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        rep_Fish_Hogog.SetParameterValue("name_p", Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString))
        rep_Fish_Hogog.SetParameterValue("NoeNarafzar", "3")
        rep_Fish_Hogog.SetParameterValue("Noe", "فیش حقوق سالانه")
        Try
            ' ShowDialog blocks until the viewer closes, so the report is disposed only after the
            ' user is done with it.
            If noe = "taki" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep_Fish_Hogog
                Form_gozaresh.ShowDialog()
            Else
                ' This prints one copy, uncollated, for pages 1 to 1000. Errors in showing or
                ' printing are shown to the user.
                rep_Fish_Hogog.PrintToPrinter(1, False, 1, 1000)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Close and Dispose run on every path through this block, so the report is released
            ' whether showing or printing succeeds or fails.
            rep_Fish_Hogog.Close()
            rep_Fish_Hogog.Dispose()
        End Try
    End Sub

End Class
