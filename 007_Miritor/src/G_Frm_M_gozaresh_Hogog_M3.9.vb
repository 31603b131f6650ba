' Builds and shows or prints an annual pay slip for one employee row of DataGridView1, splitting
' the employee's amounts across every `dehyari` record in proportion to its `Jamiyat`. Work-unit
' rows come from database queries bounded by the year and month range and employment code on
' G_Frm_M_gozaresh_Hogog3. The amounts and the employer insurance come from the visible grid
' columns. The split rows go into the `fish_hogog` table of a DataSet1 that feeds the
' rep_fish_hogog1Tashim2 report, and database balances, dates and form fields become report
' parameters. The report is then previewed in Form_gozaresh or sent to the printer, and it is
' closed and disposed afterwards.
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class G_Frm_M_gozaresh_Hogog_M3
    Inherits Form

    ''' <summary>
    ''' row_count is the index of the employee row in DataGridView1, and its cell 0 supplies
    ''' `code_p`. noe set to "taki" opens a preview, and any other value prints directly.
    ''' </summary>
    Private Sub print_fishTashim2(ByVal row_count As Integer, ByVal noe As String)
        Dim dt_dehyari As New DataTable
        ' Only records with `sabt=1` and a positive `Jamiyat` take part in the split. With none,
        ' the method returns before any report is created, so nothing is shown or printed.
        dt_dehyari = objDbfunctions.FunQry("select name_dy , Jamiyat  from   dehyari where  Jamiyat>0  and  sabt=1 ", ClsFunction.DataType.DataTable)
        If dt_dehyari.Rows.Count < 1 Then
            Exit Sub
        End If
        Dim dec_sum_pardakhty As Decimal = 0
        Dim data As New DataSet1


        Dim table As New DataTable
        table.Columns.Add("name")
        table.Columns.Add("noe")
        table.Columns.Add("magdar")
        ' `table` collects one row per distinct `name_amalkar`/`noe` pair in the period, plus a
        ' closing row with the effective-work label. Its third column is filled in later by the
        ' time-unit loop and the grid loop.
        If DataGridView1.Rows.Count > 0 Then
            Dim dt_etl As New DataTable
            ' The period filter keeps rows after the start month and before the end month, with
            ' both ends included. Months are SelectedIndex + 1. For example, from year 1400 index
            ' 2 to year 1401 index 0 keeps 1400/03 through 1401/01.
            dt_etl = objDbfunctions.FunQry(" SELECT distinct name_amalkar,noe from p_karkad_in_etalaat_mahane  where  code_estakhdam='" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "'  and code_a='" & Replace(Miritor.set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(Miritor.set_data.code_sh, "'", "''") & "' and code_b='" & Replace(Miritor.set_data.code_b, "'", "''") & "' and code_da='" & Replace(Miritor.set_data.code_da, "'", "''") & "' and code_dy='" & Replace(Miritor.set_data.code_dy, "'", "''") & "'    and ( ( sal_jari>" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " or ( sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & "  and mah_jari>=" & Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1) & ")) and  ( sal_jari<" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " or ( sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & "  and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1) & ")))  ", ClsFunction.DataType.DataTable)
            If dt_etl.DefaultView.Count > 0 Then
                Dim i As Integer
                For i = 0 To dt_etl.DefaultView.Count - 1
                    table.Rows.Add(Trim(dt_etl.DefaultView.Item(i).Item(0).ToString), Trim(dt_etl.DefaultView.Item(i).Item(1).ToString), 0)
                Next
                table.Rows.Add("کارکرد موثر", "", 0)
            End If

        End If

        Dim rep As New rep_fish_hogog1Tashim2
        rep_set.seting(rep)
        Dim table2 As New DataTable
        Dim table3 As New DataTable
        table2.Columns.Add("name")
        table2.Columns.Add("magdar", GetType(Decimal))
        table3.Columns.Add("name")
        table3.Columns.Add("magdar", GetType(Decimal))
        If table.Rows.Count > 0 Then
            Dim dt As New DataTable
            Dim i As Integer
            For i = 0 To table.Rows.Count - 1
                Dim moz As Integer = 0
                Dim sa As Integer = 0
                Dim daghigh As Integer = 0
                Dim sh As String = ""

                ' For each `table` row, this sums `magdar` per `name` for this employee, where
                ' `name` contains the row's name and `noe` contains "k". A single work item can
                ' return several unit-named sums.
                dt = objDbfunctions.FunQry(" select name,sum(magdar) from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "  and code_a='" & Replace(Miritor.set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(Miritor.set_data.code_sh, "'", "''") & "' and code_b='" & Replace(Miritor.set_data.code_b, "'", "''") & "' and code_da='" & Replace(Miritor.set_data.code_da, "'", "''") & "' and code_dy='" & Replace(Miritor.set_data.code_dy, "'", "''") & "'   and ((sal_jari>" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " and mah_jari>=" & Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex) + 1 & ")) and (sal_jari<" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex) + 1 & "))) and   code_p=N'" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "' and name like N'%" & Replace(Trim(table.Rows(i).Item(0).ToString), "'", "''") & "%' and noe like N'%k%' group by name ", ClsFunction.DataType.DataTable)

                If dt.Rows.Count > 0 Then
                    Dim j As Integer
                    For j = 0 To dt.Rows.Count - 1
                        ' Each result name is matched on unit keywords. The first two keywords
                        ' both fill moz, so a later match overwrites an earlier one. The hour and
                        ' minute keywords fill sa and daghigh.
                        If InStr(dt.Rows(j).Item(0).ToString, "روز") Then
                            moz = Val(dt.Rows(j).Item(1).ToString)
                        End If
                        If InStr(dt.Rows(j).Item(0).ToString, "مورد") Then
                            moz = Val(dt.Rows(j).Item(1).ToString)
                        End If
                        If InStr(dt.Rows(j).Item(0).ToString, "ساعت") Then
                            sa = Val(dt.Rows(j).Item(1).ToString)
                        End If
                        If InStr(dt.Rows(j).Item(0).ToString, "دقیقه") Then
                            daghigh = Val(dt.Rows(j).Item(1).ToString)
                        End If

                    Next
                End If

                ' The text format depends on which parts are non-zero. For example, moz=3, sa=2
                ' and daghigh=15 give "3 _ 2 : 15". With moz=0 the same values give "2 : 15", and
                ' moz=3 alone gives "3". When all three are zero, sh stays empty.
                If moz > 0 And (sa > 0 Or daghigh > 0) Then sh = moz.ToString & " _ " & sa.ToString & " : " & daghigh.ToString
                If moz = 0 And (sa > 0 Or daghigh > 0) Then sh = sa.ToString & " : " & daghigh.ToString
                If moz > 0 And (sa = 0 And daghigh = 0) Then sh = moz.ToString

                table.Rows(i).Item(2) = sh

            Next
        End If
        Dim bim_sal As Double = 0
        Dim mazaya As Double = 0
        Dim sum_pardakhty As Double = 0
        Dim p As Integer = 0
        Dim maliat As Double = 0
        Try
            Dim bime_bikari As Double = 0
            ' Columns 0 and 1 hold the code and the name, so the scan starts at 2. An empty or
            ' DBNull cell is written back to the grid as 0 before it is read, and this changes the
            ' grid the user sees.
            For i As Integer = 2 To DataGridView1.Columns.Count - 1
                If IsDBNull(DataGridView1.Rows(row_count).Cells(i).Value) OrElse DataGridView1.Rows(row_count).Cells(i).Value = Nothing Then DataGridView1.Rows(row_count).Cells(i).Value = 0
                If DataGridView1.Columns(i).Visible = True Then
                    If Trim(DataGridView1.Columns(i).Name) = "bime_mashmol" Then
                        bim_sal = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                    End If
                    If Trim(DataGridView1.Columns(i).Name) = "maliat_mashmol" Then
                        maliat = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                    End If
                    If Trim(DataGridView1.Columns(i).Name) = "sum_moavage" Then
                        If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                            table2.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                        End If
                    End If
                    ' The first character of the column name picks the group. "M" columns become
                    ' earnings rows in table2, except the effective-work column, whose value
                    ' replaces the matching row in `table`. "t" columns feed the
                    ' employer-insurance row.
                    Dim i_sh As String = Mid(Trim(DataGridView1.Columns(i).Name), 1, 1)
                    If i_sh = "M" Then
                        If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                            If Trim(DataGridView1.Columns(i).HeaderText) <> "کارکرد موثر" Then
                                table2.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                            Else
                                If table.Rows.Count > 0 Then
                                    Dim j As Integer
                                    For j = 0 To table.Rows.Count - 1
                                        If Trim(table.Rows(j).Item(0).ToString) = "کارکرد موثر" Then
                                            table.Rows(j).Item(2) = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                                        End If
                                    Next
                                End If
                            End If

                        End If
                    ElseIf i_sh = "t" Then
                        If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                            ' bime_bikari is added to the employer-share value only if its column
                            ' comes earlier in the grid. If it comes after, 0 is added, because
                            ' the table3 row is created when the employer-share column is reached.
                            If Trim(DataGridView1.Columns(i).HeaderText) = "بیمه بیکاری" Then bime_bikari = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                            If Trim(DataGridView1.Columns(i).HeaderText) = "بیمه تامین اجتماعی سهم کارفرما" Then table3.Rows.Add("بیمه23% سهم دهیاری", bime_bikari + Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                        End If
                    End If
                End If
                ' This check ignores column visibility. mazaya and sum_pardakhty are still 0 at
                ' this point, so the payable amount equals the `sum_daryafti` cell.
                If Trim(DataGridView1.Columns(i).Name) = "sum_daryafti" Then dec_sum_pardakhty = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) - mazaya - sum_pardakhty
            Next
        Catch ex As Exception

        End Try
        ' p is the larger of table2 and table3, so each unit's block is tall enough for both
        ' side-by-side lists.
        If table2.Rows.Count > p Then p = table2.Rows.Count
        If table3.Rows.Count > p Then p = table3.Rows.Count
        If p > 0 Then
            Dim jami_dhy As Double = 0
            Dim i As Integer
            For i = 0 To dt_dehyari.Rows.Count - 1
                jami_dhy = jami_dhy + Val(dt_dehyari.Rows(i)("Jamiyat").ToString.Trim())
            Next
            ' A zero total can only come from values that Val reads as 0. It would cause division
            ' by zero, so the report is released and nothing is shown.
            If jami_dhy = 0 Then
                CType(rep, ReportDocument).Close()
                CType(rep, ReportDocument).Dispose()
                Exit Sub
            End If
            For i = 0 To dt_dehyari.Rows.Count - 1
                Dim count_table As Integer = 0
                ' count_table is the row index where this unit's block starts, so the table2 and
                ' table3 writes below land in the block just added.
                If data.Tables("fish_hogog").Rows.Count > 0 Then count_table = data.Tables("fish_hogog").Rows.Count
                Dim j As Integer
                For j = 0 To p - 1
                    ' Column 8 gets this unit's share of the payable amount, and the last column
                    ' gets the unit label. For example, with Jamiyat 300 and 700 (total 1000) and
                    ' a payable of 5,000,000, the shares are 1,500,000 and 3,500,000. The values
                    ' depend on the positional column order of `fish_hogog`.
                    data.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0, "", "", Val(dt_dehyari.Rows(i)("Jamiyat").ToString.Trim()) * dec_sum_pardakhty / jami_dhy, "", 0, 0, "دهیاری " & dt_dehyari.Rows(i)("name_dy").ToString.Trim())
                Next
                If table2.Rows.Count > 0 Then
                    For j = 0 To table2.Rows.Count - 1
                        ' Columns 2 and 3 take the earning title and its share, scaled by Jamiyat
                        ' / total in the same way as the payable amount.
                        data.Tables("fish_hogog").Rows(j + count_table).Item(2) = table2.Rows(j)(0)
                        data.Tables("fish_hogog").Rows(j + count_table).Item(3) = Val(dt_dehyari.Rows(i)("Jamiyat").ToString.Trim()) * Val(table2.Rows(j)(1)) / jami_dhy
                    Next
                End If
                If table3.Rows.Count > 0 Then
                    For j = 0 To table3.Rows.Count - 1
                        ' Columns 4 and 5 take the employer-insurance title and its share, again
                        ' scaled by this unit's Jamiyat.
                        data.Tables("fish_hogog").Rows(j + count_table).Item(4) = table3.Rows(j)(0)
                        data.Tables("fish_hogog").Rows(j + count_table).Item(5) = Val(dt_dehyari.Rows(i)("Jamiyat").ToString.Trim()) * Val(table3.Rows(j)(1)) / jami_dhy
                    Next
                End If
            Next


        End If
        ' SetDataSource is called even when p is 0, so the report then gets an empty `fish_hogog`
        ' table while the parameters below are still set.
        CType(rep, ReportDocument).SetDataSource(data)

        CType(rep, ReportDocument).SetParameterValue("MashmolBime", bim_sal)
        CType(rep, ReportDocument).SetParameterValue("MashmolMaliyat", maliat)
        Dim dt_tot2 As New DataTable
        Dim totmabade As Double = 0
        Try
            ' The balance is looked up only when the settings table read by FunQry_sys has
            ' `NomayeshMandeDarphish='1'`. Any failure leaves totmabade at 0.
            dt_tot2 = objDbfunctions.FunQry_sys("select NomayeshMandeDarphish from  shercat where NomayeshMandeDarphish='1' ", ClsFunction.DataType.DataTable)
            If dt_tot2.Rows.Count > 0 Then
                ' This gets the employee's account code set, and only the first row is used.
                dt_tot2 = objDbfunctions.FunQry("select code_ghp,code_khp,code_mhp,code_thp,code_t2hp,code_V1hp,code_V2hp from  p_ep_hasab where code_p='" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "'    and  code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   ", ClsFunction.DataType.DataTable)
                If dt_tot2.Rows.Count > 0 Then
                    ' The balance is the sum of `mab_bas - mab_bad` over `sanad2` rows that match
                    ' all seven account codes and the current code_a…code_dy scope.
                    dt_tot2 = objDbfunctions.FunQry("select sum(mab_bas-mab_bad) from sanad2  where code_g='" & Replace(Trim(dt_tot2.Rows(0).Item(0).ToString), "'", "''") & "'    and code_k='" & Replace(Trim(dt_tot2.Rows(0).Item(1).ToString), "'", "''") & "'    and code_m='" & Replace(Trim(dt_tot2.Rows(0).Item(2).ToString), "'", "''") & "'    and code_t='" & Replace(Trim(dt_tot2.Rows(0).Item(3).ToString), "'", "''") & "'    and code_t2='" & Replace(Trim(dt_tot2.Rows(0).Item(4).ToString), "'", "''") & "'    and code_goroh='" & Replace(Trim(dt_tot2.Rows(0).Item(5).ToString), "'", "''") & "'    and code_zirgoroh='" & Replace(Trim(dt_tot2.Rows(0).Item(6).ToString), "'", "''") & "'    and  code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   ", ClsFunction.DataType.DataTable)
                    If dt_tot2.Rows.Count > 0 Then
                        totmabade = Val(dt_tot2.Rows(0).Item(0).ToString)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
        CType(rep, ReportDocument).SetParameterValue("mabmande", totmabade)
        ' "sal" shows only the start year, and "mah" is left empty because the range parameters
        ' below carry the months.
        CType(rep, ReportDocument).SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog3.t1.Text))
        CType(rep, ReportDocument).SetParameterValue("mah", "")
        CType(rep, ReportDocument).SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog3.te2.Text))
        ' When NoeMali is 3, the company name is blanked.
        If set_narmafzar.NoeMali = 3 Then
            CType(rep, ReportDocument).SetParameterValue("shercat", "")
        Else
            CType(rep, ReportDocument).SetParameterValue("shercat", Trim(set_data.name_shercat))
        End If


        ' The date switch is read from a checkbox on G_Frm_M_gozaresh_Hogog01a. When it is
        ' unchecked, today's date from dRemoteDate is converted with MiladiToShamsi.tabdil.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            CType(rep, ReportDocument).SetParameterValue("tarikh", "")
        Else
            CType(rep, ReportDocument).SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If

        CType(rep, ReportDocument).SetParameterValue("mablag_pardakhty", dec_sum_pardakhty)
        Dim horof_mablagh_pardakhty As String = ""
        Try
            ' The payable amount is converted to its in-words text. If the conversion fails, the
            ' words parameter is left empty instead of stopping the report.
            horof_mablagh_pardakhty = DateFunction.tabdel_harf(dec_sum_pardakhty.ToString)
        Catch ex As Exception

        End Try

        CType(rep, ReportDocument).SetParameterValue("mablag_pardakhty_ba_horof", horof_mablagh_pardakhty)
        CType(rep, ReportDocument).SetParameterValue("sharh", "")
        CType(rep, ReportDocument).SetParameterValue("code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        CType(rep, ReportDocument).SetParameterValue("name_p", Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString))
        CType(rep, ReportDocument).SetParameterValue("NoeNarafzar", "3")
        CType(rep, ReportDocument).SetParameterValue("sal_as", Trim(G_Frm_M_gozaresh_Hogog3.t1.Text))
        CType(rep, ReportDocument).SetParameterValue("mah_as", Trim(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1))

        CType(rep, ReportDocument).SetParameterValue("sal_ta", Trim(G_Frm_M_gozaresh_Hogog3.t2.Text))
        CType(rep, ReportDocument).SetParameterValue("mah_ta", Trim(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1))

        CType(rep, ReportDocument).SetParameterValue("Noe", "فیش حقوق سالانه")


        ' ShowDialog blocks until the preview closes, so the Finally block releases the report
        ' only after viewing or printing, whichever path was taken.
        Try
            If noe = "taki" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                Form_gozaresh.ShowDialog()
            Else
                ' Prints one uncollated copy of pages 1 to 1000. As with the preview, errors are
                ' shown to the user.
                CType(rep, ReportDocument).PrintToPrinter(1, False, 1, 1000)
            End If
        Catch ex As Exception
            ' Preview or print errors are shown in a message box and are not rethrown.
            MessageBox.Show(ex.Message)
        Finally
            CType(rep, ReportDocument).Close()
            CType(rep, ReportDocument).Dispose()
        End Try
    End Sub

End Class
