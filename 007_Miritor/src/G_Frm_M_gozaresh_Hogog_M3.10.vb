' Builds one employee's payroll slip as a Crystal report. It spreads each earning, deduction and
' the net payment across the registered dehyari records in proportion to their Jamiyat value. The
' employee is a DataGridView1 row. The year/month range, employment code and header texts come
' from controls on G_Frm_M_gozaresh_Hogog3, and the organisation filter comes from code_a,
' code_sh, code_b, code_da and code_dy. Work-time figures are summed from the database, and grid
' columns are sorted into an earnings list (dt1) and a deductions list (dt2). Those lists are
' expanded into DataSet1's fish_hogog table, and report parameters are set before the slip is
' previewed or printed.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports Bravara

Partial Public Class G_Frm_M_gozaresh_Hogog_M3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' row_count is the index of the employee's row in DataGridView1, not a count. noe equal to
    ''' "taki" previews the slip, and any other value prints it.
    ''' </summary>
    Private Sub print_fishTashim5(ByVal row_count As Integer, ByVal noe As String)
        Dim Ds As DataSet1
        Dim dt, dt_keli, dt_kosurat As Data.DataTable
        Dim dt_dargah As New Data.DataTable
        ' Only dehyari rows with a positive Jamiyat and sabt=1 receive a share. If there are none,
        ' the check below leaves before any report is created.
        dt_dargah = objDbfunctions.FunQry("select name_dy , Jamiyat  from   dehyari where  Jamiyat>0  and  sabt=1 ", ClsFunction.DataType.DataTable)
        Dim dt1, dt2 As Data.DataTable
        Dim j As Double
        Dim k As Decimal
        Dim h, m, n, o As Double
        Dim p, i, r, y As Integer
        Dim q As Double
        Dim fish As rep_fish_hogog1Tashim5
        Dim col, row As Integer
        Dim a, b, bime_bikari As String
        Dim c As Integer
        Dim dt_select As Data.DataTable
        Dim f, g, I_col, max_count, start_count, satr_count As Integer
        Dim dt_select2 As Data.DataTable
        Dim f2, g2 As Integer
        Dim rowf, row_name As String
        Dim roz, sa, de, one_hour_kar As Integer
        Dim sum_saat_kar, sum_saat_kar_ch As Double
        Dim y_col, mosavage_col As Integer
        Dim dt_mabmande As Data.DataTable
        Dim Mabmandeh As Double

        If dt_dargah.Rows.Count < 1 Then Exit Sub
        k = 0
        ' Ds supplies the fish_hogog table that the report is bound to at the end.
        Ds = New DataSet1
        dt = New DataTable
        ' dt holds one row per work item: its name, its type and its formatted amount in magdar.
        dt.Columns.Add("name")
        dt.Columns.Add("noe")
        dt.Columns.Add("magdar")
        Dim bime_bikari3 As Double
        If DataGridView1.Rows.Count > 0 Then

            dt_select = New DataTable

            ' The range test keeps months from t1/c1 through t2/c2 inclusive. SelectedIndex is
            ' zero-based, so +1 gives the month number. For example, t1=1401 with index 6 starts
            ' at 1401/7, and t2=1402 with index 2 ends at 1402/3.
            dt_select = objDbfunctions.FunQry(" SELECT distinct name_amalkar,noe from p_karkad_in_etalaat_mahane  where  code_estakhdam='" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and ( ( sal_jari>" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " or ( sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & "  and mah_jari>=" & Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1) & ")) and  ( sal_jari<" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " or ( sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & "  and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1) & ")))  ", ClsFunction.DataType.DataTable)


            If dt_select.DefaultView.Count > 0 Then
                For f = 0 To dt_select.DefaultView.Count - 1
                    dt.Rows.Add(Trim(dt_select.DefaultView(f)(0).ToString), Trim(dt_select.DefaultView(f)(1).ToString), 0)
                Next
                ' This effective-work row starts at 0 and is filled from the matching grid column
                ' during the column scan.
                dt.Rows.Add("کارکرد موثر", "", 0)

            End If

        End If

        fish = New rep_fish_hogog1Tashim5
        rep_set.seting(fish)
        Dim otaghak_arz, otaghak_tool, sutun_tool As Integer
        dt1 = New Data.DataTable
        dt2 = New Data.DataTable
        dt1.Columns.Add("name")
        ' dt1 collects earning lines and dt2 collects deduction and employer-side lines, each as a
        ' label and a Decimal amount.
        dt1.Columns.Add("magdar", GetType(Decimal))

        dt2.Columns.Add("name")
        dt2.Columns.Add("magdar", GetType(Decimal))
        If dt.Rows.Count > 0 Then
            dt_select2 = New Data.DataTable
            For f2 = 0 To dt.Rows.Count - 1
                ' The counters are reset for each work item so the previous item's values do not
                ' carry over. The query sums magdar per name for this employee (code_p from grid
                ' cell 0), keeps names containing the item name and types containing k, and uses
                ' the same month range as above.
                roz = 0
                sa = 0
                de = 0
                rowf = ""
                '================================== ckeck saa==========================
                dt_select2 = objDbfunctions.FunQry(" select name,sum(magdar) from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and ((sal_jari>" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " and mah_jari>=" & Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex) + 1 & ")) and (sal_jari<" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex) + 1 & "))) and   code_p=N'" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "' and name like N'%" & Replace(Trim(dt.Rows(f2)(0).ToString), "'", "''") & "%' and noe like N'%k%' group by name ", ClsFunction.DataType.DataTable)
                If dt_select2.Rows.Count > 0 Then
                    For g2 = 0 To dt_select2.Rows.Count - 1
                        ' The unit is classified from the summed name: day (روز) or case (مورد)
                        ' goes into roz, hour (ساعت) into sa, and minute (دقیقه) into de. When
                        ' several names match the same unit, the last one wins. Val's Double is
                        ' rounded into the Integer counters.
                        If InStr(dt_select2.Rows(g2)(0).ToString, "روز") <> 0 Then
                            roz = Val(dt_select2.Rows(g2)(1).ToString)
                        End If

                        If InStr(dt_select2.Rows(g2)(0).ToString, "مورد") <> 0 Then
                            roz = Val(dt_select2.Rows(g2)(1).ToString)
                        End If

                        If InStr(dt_select2.Rows(g2)(0).ToString, "ساعت") <> 0 Then
                            sa = Val(dt_select2.Rows(g2)(1).ToString)
                        End If

                        If InStr(dt_select2.Rows(g2)(0).ToString, "دقیقه") <> 0 Then
                            de = Val(dt_select2.Rows(g2)(1).ToString)
                        End If
                    Next
                End If


                ' Examples of the format: roz 3, sa 5, de 0 gives "3 _ 5 : 0". roz 0, sa 2, de 30
                ' gives "2 : 30". roz 4 alone gives "4". All zero leaves the empty string.
                If roz > 0 And (sa > 0 Or de > 0) Then
                    rowf = roz.ToString & " _ " & sa.ToString & " : " & de.ToString
                End If
                If roz = 0 And (sa > 0 Or de > 0) Then
                    rowf = sa.ToString & " : " & de.ToString
                End If


                If roz > 0 And sa = 0 And de = 0 Then
                    rowf = roz.ToString
                End If



                dt.Rows(f2)(2) = rowf

            Next
        End If
        ' These accumulators start at zero for each slip.
        q = 0
        j = 0
        n = 0
        col = 0
        o = 0

        ' Any error ends the column scan, reports the error message and produces no slip.
        Try
            bime_bikari3 = 0
            ' Cells 0 and 1 hold the employee code and name, which are read separately for the
            ' code_p and name_p parameters, so the scan starts at column 2.
            For I_col = 2 To DataGridView1.Columns.Count - 1
                ' Empty cells are written back into the grid as 0, so every Val call below sees a
                ' number. This changes the grid's data, not just this slip.
                If IsDBNull(DataGridView1.Rows(row_count).Cells(I_col).Value) OrElse DataGridView1.Rows(row_count).Cells(I_col).Value = Nothing Then DataGridView1.Rows(row_count).Cells(I_col).Value = 0
                col = I_col
                If col = 34 Then
                End If
                ' Only visible columns produce slip lines. The sum_daryafti check further down
                ' runs whether or not its column is visible.
                If DataGridView1.Columns(I_col).Visible = True Then
                    ' n and o are the insurance-liable and tax-liable bases. They are sent to the
                    ' report as MashmolBime and MashmolMaliyat.
                    If Trim(DataGridView1.Columns(I_col).Name) = "bime_mashmol" Then
                        n = Val(DataGridView1.Rows(row_count).Cells(I_col).Value.ToString)
                    End If

                    If Trim(DataGridView1.Columns(I_col).Name) = "maliat_mashmol" Then
                        o = Val(DataGridView1.Rows(row_count).Cells(I_col).Value.ToString)
                    End If

                    If Trim(DataGridView1.Columns(I_col).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(I_col).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(I_col).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(I_col).Name) = "sum_moavage_k" Then

                        If Val(DataGridView1.Rows(row_count).Cells(I_col).Value.ToString) <> 0 Then
                        End If
                    End If


                    If Trim(DataGridView1.Columns(I_col).Name) = "sum_moavage" Then

                        If Val(DataGridView1.Rows(row_count).Cells(I_col).Value.ToString) <> 0 Then
                            ' The column header text becomes the slip label for this line.
                            dt1.Rows.Add(Trim(DataGridView1.Columns(I_col).HeaderText), Val(DataGridView1.Rows(row_count).Cells(I_col).Value.ToString))

                        End If

                    End If

                    ' Columns whose name starts with M are earnings. Non-zero values go to dt1,
                    ' except the effective-work column, which updates dt's placeholder row
                    ' instead.
                    If Mid(Trim(DataGridView1.Columns(I_col).Name), 1, 1) = "M" Then
                        If Val(DataGridView1.Rows(row_count).Cells(I_col).Value.ToString) <> 0 Then
                            If Trim(DataGridView1.Columns(I_col).HeaderText) <> "کارکرد موثر" Then

                                If Trim(DataGridView1.Columns(I_col).HeaderText) = "پایان کار" Then

                                End If
                                If Trim(DataGridView1.Columns(I_col).HeaderText) = "فوق العاده کارایی" Then

                                End If
                                dt1.Rows.Add(Trim(DataGridView1.Columns(I_col).HeaderText), Val(DataGridView1.Rows(row_count).Cells(I_col).Value.ToString))
                            Else
                                If dt.Rows.Count > 0 Then
                                    For f = 0 To dt.Rows.Count - 1
                                        If Trim(dt.Rows(f)(0).ToString) = "کارکرد موثر" Then
                                            dt.Rows(f)(2) = Val(DataGridView1.Rows(row_count).Cells(I_col).Value.ToString)
                                        End If
                                    Next

                                End If


                            End If
                        End If
                    ElseIf Mid(Trim(DataGridView1.Columns(I_col).Name), 1, 1) = "o" Then
                        ' Among o-prefixed columns, only the advance-payment column is used. It is
                        ' stored negated in dt2.
                        If Trim(DataGridView1.Columns(I_col).HeaderText) = "علی الحساب" Then
                            dt2.Rows.Add(Trim(DataGridView1.Columns(I_col).HeaderText), -Val(DataGridView1.Rows(row_count).Cells(I_col).Value.ToString))
                        End If

                    ElseIf Mid(Trim(DataGridView1.Columns(I_col).Name), 1, 1) = "t" Then

                        If Val(DataGridView1.Rows(row_count).Cells(I_col).Value.ToString) <> 0 Then

                            ' The unemployment-insurance amount is held so that it can be added
                            ' into the employer social-security line. This only works when that
                            ' column comes before the employer-share column. For example, 300
                            ' followed by 2000 gives a 2300 line. If the order is reversed, 0 is
                            ' added.
                            If Trim(DataGridView1.Columns(I_col).HeaderText) = "بیمه بیکاری" Then
                                bime_bikari3 = Val(DataGridView1.Rows(row_count).Cells(I_col).Value.ToString)
                            End If


                            If Trim(DataGridView1.Columns(I_col).HeaderText) = "بیمه تامین اجتماعی سهم کارفرما" Then

                                ' The combined employer contribution is shown under its own fixed
                                ' label rather than the column header.
                                dt2.Rows.Add("بیمه23% سهم دهیاری", bime_bikari3 + Val(DataGridView1.Rows(row_count).Cells(I_col).Value.ToString))

                            End If
                        End If
                    End If

                End If

                ' k is the net payment. j and q are zero here, so k equals the sum_daryafti cell.
                ' If several columns share that name, the last one wins.
                If Trim(DataGridView1.Columns(I_col).Name) = "sum_daryafti" Then
                    k = Val(DataGridView1.Rows(row_count).Cells(I_col).Value.ToString) - j - q
                End If
            Next I_col
        Catch ex As Exception
            ' The message is shown and the method leaves, so no report is produced.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' r is the larger of the two list lengths. Each dehyari block then has enough rows to show
        ' earnings and deductions side by side.
        r = 0
        If dt1.Rows.Count > r Then
            r = dt1.Rows.Count
        End If
        If dt2.Rows.Count > r Then
            r = dt2.Rows.Count
        End If

        If r > 0 Then
            Dim jam_pol As Double = 0
            For index_ As Integer = 0 To dt_dargah.Rows.Count - 1

                ' jam_pol is the total Jamiyat, used as the denominator for every share.
                jam_pol = jam_pol + Val(dt_dargah.Rows(index_)("Jamiyat").ToString.Trim)
            Next
            ' With a zero total, the method leaves before the report is bound or shown.
            If jam_pol = 0 Then Exit Sub
            For c = 0 To dt_dargah.Rows.Count - 1

                otaghak_arz = 0
                ' otaghak_arz is the first row of this dehyari's block. It equals the number of
                ' rows already added by earlier iterations.
                If Ds.Tables("fish_hogog").Rows.Count > 0 Then otaghak_arz = Ds.Tables("fish_hogog").Rows.Count
                For f = 0 To r - 1
                    ' Each placeholder row carries this dehyari's share of the net payment in
                    ' column 8 and its label in the last column. Columns 2 to 5 are filled below.
                    ' Example: Jamiyat 300 and 700 with k=10,000,000 give 3,000,000 and 7,000,000.
                    Ds.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0, "", "", Val(dt_dargah.Rows(c)("Jamiyat").ToString.Trim) * k / jam_pol, "", 0, 0, "دهیاری " & dt_dargah.Rows(c)("name_dy").ToString.Trim)
                Next f
                If dt1.Rows.Count > 0 Then
                    For satr_count = 0 To dt1.Rows.Count - 1
                        Ds.Tables("fish_hogog").Rows(satr_count + otaghak_arz)(2) = dt1.Rows(satr_count)(0)
                        ' Each earning is scaled by the same ratio. With the example above,
                        ' 500,000 becomes 150,000 and 350,000.
                        Ds.Tables("fish_hogog").Rows(satr_count + otaghak_arz)(3) = Val(dt_dargah.Rows(c)("Jamiyat").ToString.Trim) * Val(dt1.Rows(satr_count)(1)) / jam_pol

                    Next
                End If
                If dt2.Rows.Count > 0 Then
                    For satr_count = 0 To dt2.Rows.Count - 1

                        ' Deduction labels and scaled amounts fill columns 4 and 5 of the same
                        ' block rows. A shorter list leaves its remaining rows blank.
                        Ds.Tables("fish_hogog").Rows(satr_count + otaghak_arz)(4) = dt2.Rows(satr_count)(0)
                        Ds.Tables("fish_hogog").Rows(satr_count + otaghak_arz)(5) = Val(dt_dargah.Rows(c)("Jamiyat").ToString.Trim) * Val(dt2.Rows(satr_count)(1)) / jam_pol


                    Next
                End If
            Next
        End If

        ' Binding happens only after all rows are built. When r is 0, the report receives an empty
        ' fish_hogog table but is still shown or printed.
        fish.SetDataSource(Ds)
        fish.SetParameterValue("MashmolBime", n)
        fish.SetParameterValue("MashmolMaliyat", o)
        'begin mande
        Dim dt_sanad As New Data.DataTable

        Mabmandeh = 0
        Try
            ' The balance is shown only when the company setting NomayeshMandeDarphish is '1'. Any
            ' error in this block is ignored, and the balance stays 0.
            dt_sanad = objDbfunctions.FunQry_sys("select NomayeshMandeDarphish from  shercat where NomayeshMandeDarphish='1' ", ClsFunction.DataType.DataTable)
            If dt_sanad.Rows.Count > 0 Then

                ' This looks up the employee's ledger codes, across seven levels, for the current
                ' organisation.
                dt_mabmande = objDbfunctions.FunQry("select code_ghp,code_khp,code_mhp,code_thp,code_t2hp,code_V1hp,code_V2hp from  p_ep_hasab where code_p='" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "'    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

                If dt_mabmande.Rows.Count > 0 Then
                    ' The balance is debits minus credits over those codes. When no document rows
                    ' match, SUM returns NULL, and Val of its empty text gives 0.
                    dt_sanad = objDbfunctions.FunQry("select sum(mab_bas-mab_bad) from sanad2  where code_g='" & Replace(Trim(dt_mabmande.Rows(0)(0).ToString), "'", "''") & "'    and code_k='" & Replace(Trim(dt_mabmande.Rows(0)(1).ToString), "'", "''") & "'    and code_m='" & Replace(Trim(dt_mabmande.Rows(0)(2).ToString), "'", "''") & "'    and code_t='" & Replace(Trim(dt_mabmande.Rows(0)(3).ToString), "'", "''") & "'    and code_t2='" & Replace(Trim(dt_mabmande.Rows(0)(4).ToString), "'", "''") & "'    and code_goroh='" & Replace(Trim(dt_mabmande.Rows(0)(5).ToString), "'", "''") & "'    and code_zirgoroh='" & Replace(Trim(dt_mabmande.Rows(0)(6).ToString), "'", "''") & "'    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                    If dt_sanad.Rows.Count > 0 Then
                        Mabmandeh = Val(dt_sanad.Rows(0)(0).ToString)
                    End If
                End If

            End If
        Catch ex As Exception
        End Try
        fish.SetParameterValue("mabmande", Mabmandeh)
        fish.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog3.t1.Text))
        fish.SetParameterValue("mah", "")
        fish.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog3.te2.Text))
        ' When NoeMali is 3, the company name is left blank on the slip.
        If NoeMali = 3 Then
            fish.SetParameterValue("shercat", "")
        Else
            fish.SetParameterValue("shercat", Trim(name_shercat))
        End If
        ' When the checkbox on G_Frm_M_gozaresh_Hogog01a is ticked, the slip date is omitted.
        ' Otherwise, dRemoteDate is converted to a Shamsi date.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            fish.SetParameterValue("tarikh", "")
        Else
            fish.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If
        fish.SetParameterValue("mablag_pardakhty", k)
        Dim num2, shart As String
        num2 = ""
        shart = ""
        Try
            ' If converting the amount to words fails, the words parameter stays empty and the
            ' slip is still produced.
            shart = DateFunction.tabdel_harf(k.ToString)
        Catch ex As Exception

        End Try
        fish.SetParameterValue("mablag_pardakhty_ba_horof", shart)
        fish.SetParameterValue("sharh", "")
        fish.SetParameterValue("code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        fish.SetParameterValue("name_p", Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString))
        fish.SetParameterValue("NoeNarafzar", "3")

        fish.SetParameterValue("sal_as", Trim(G_Frm_M_gozaresh_Hogog3.t1.Text))
        ' The month parameters apply the same zero-based-index +1 conversion used in the queries.
        fish.SetParameterValue("mah_as", Trim(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1))
        fish.SetParameterValue("sal_ta", Trim(G_Frm_M_gozaresh_Hogog3.t2.Text))
        fish.SetParameterValue("mah_ta", Trim(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1))

        ' The fixed title marks this as an annual salary slip.
        fish.SetParameterValue("Noe", "فیش حقوق سالانه")

        Try
            ' "taki" previews the slip in a modal viewer. Any other value prints one uncollated
            ' copy of pages 1 to 1000. Errors in either path are shown to the user.
            If noe = "taki" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = fish
                Form_gozaresh.ShowDialog()
            Else
                fish.PrintToPrinter(1, False, 1, 1000)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The report is closed and disposed in both the preview and print paths, including
            ' after an error.
            fish.Close()
            fish.Dispose()
        End Try

    End Sub


End Class
