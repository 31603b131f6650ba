' Builds an annual pay slip for one person in DataGridView1 and either previews it or prints it.
' Each nonzero pay item in that grid row is split across the dehyari rows in proportion to their
' Jamiyat values, so the report gets one block of lines per dehyari. The period runs from the
' start year and month to the end year and month taken from G_Frm_M_gozaresh_Hogog3, and every
' query is narrowed by the shared code_a, code_sh, code_b, code_da and code_dy values. An optional
' remaining balance is read from the accounting tables and passed to the report as a parameter.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop


Partial Public Class G_Frm_M_gozaresh_Hogog_M3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' row_count is the index of the grid row to report on. When noe is "taki" the report opens in
    ''' the viewer dialog, and for any other value it goes straight to the printer.
    ''' </summary>
    Private Sub print_fishTashim3(ByVal row_count As Integer, ByVal noe As String)


        Dim dahyari As New DataTable
        ' Only dehyari rows with a positive Jamiyat and sabt=1 take part in the split, and their
        ' Jamiyat values become the weights.
        dahyari = objDbfunctions.FunQry("select name_dy , Jamiyat  from   dehyari where  Jamiyat>0  and  sabt=1 ", ClsFunction.DataType.DataTable)


        ' With no dehyari to split across there is nothing to build, so the method returns before
        ' the report object is created.
        If dahyari.Rows.Count < 1 Then Exit Sub

        Dim ds_fish As New DataSet1


        Dim mablag_net_hogog As Decimal = 0
        Dim dt_daryaft As New DataTable
        Dim daryaftha_nagavzi As Double
        ' Each row holds a work item name, its noe and a formatted quantity that is filled in by
        ' the loop further down.
        dt_daryaft.Columns.Add("name")
        dt_daryaft.Columns.Add("noe")
        dt_daryaft.Columns.Add("magdar")
        If DataGridView1.Rows.Count > 0 Then
            Dim dta As DataTable = New DataTable
            ' The period test keeps a month only if it falls on or after the start and on or
            ' before the end. For example, 1400/7 to 1401/3 keeps months 7 to 12 of 1400 and
            ' months 1 to 3 of 1401. SelectedIndex + 1 turns the combo index into a month number.
            dta = objDbfunctions.FunQry(" SELECT distinct name_amalkar,noe from p_karkad_in_etalaat_mahane  where  code_estakhdam='" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and ( ( sal_jari>" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " or ( sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & "  and mah_jari>=" & Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1) & ")) and  ( sal_jari<" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " or ( sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & "  and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1) & ")))  ", ClsFunction.DataType.DataTable)
            If dta.DefaultView.Count > 0 Then
                For i As Integer = 0 To dta.DefaultView.Count - 1

                    dt_daryaft.Rows.Add(Trim(dta.DefaultView.Item(i).Item(0).ToString), Trim(dta.DefaultView.Item(i).Item(1).ToString), 0)

                Next
                ' The extra row gives the M-column loop a place to store the effective-work value
                ' it finds in the grid.
                dt_daryaft.Rows.Add("کارکرد موثر", "", 0)
            End If

        End If

        Dim oRep As New rep_fish_hogog1Tashim2
        rep_set.seting(oRep)
        Dim dNagdy As New DataTable
        Dim dNagdy_n As New DataTable
        ' dNagdy collects the name and amount pairs for the payments column of the slip, and
        ' dNagdy_n collects the insurance pairs shown beside them.
        dNagdy.Columns.Add("name")
        dNagdy.Columns.Add("magdar", GetType(Decimal))
        dNagdy_n.Columns.Add("name")
        dNagdy_n.Columns.Add("magdar", GetType(Decimal))

        If dt_daryaft.Rows.Count > 0 Then
            Dim dsed As DataTable = New DataTable
            For i As Integer = 0 To dt_daryaft.Rows.Count - 1
                Dim roz As Integer = 0
                Dim sa As Integer = 0
                Dim de As Integer = 0
                Dim str As String = ""
                ' For each work item, the quantities recorded for this person are summed and
                ' grouped by name. The person's code comes from cell 0 of the grid row, the name
                ' must contain the item's name, and noe must contain k. Single quotes in the code
                ' and name are doubled before they go into the SQL.
                dsed = objDbfunctions.FunQry(" select name,sum(magdar) from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and ((sal_jari>" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " and mah_jari>=" & Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex) + 1 & ")) and (sal_jari<" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex) + 1 & "))) and   code_p=N'" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "' and name like N'%" & Replace(Trim(dt_daryaft.Rows(i).Item(0).ToString), "'", "''") & "%' and noe like N'%k%' group by name ", ClsFunction.DataType.DataTable)
                If dsed.Rows.Count > 0 Then
                    For j As Integer = 0 To dsed.Rows.Count - 1
                        ' Each group name is placed by the unit word it contains: day and case go
                        ' to roz, hour goes to sa and minute goes to de. A later group that falls
                        ' in the same bucket replaces the earlier value.
                        If InStr(dsed.Rows(j).Item(0).ToString, "روز") Then roz = Val(dsed.Rows(j).Item(1).ToString)
                        If InStr(dsed.Rows(j).Item(0).ToString, "مورد") Then roz = Val(dsed.Rows(j).Item(1).ToString)
                        If InStr(dsed.Rows(j).Item(0).ToString, "ساعت") Then sa = Val(dsed.Rows(j).Item(1).ToString)
                        If InStr(dsed.Rows(j).Item(0).ToString, "دقیقه") Then de = Val(dsed.Rows(j).Item(1).ToString)

                    Next
                End If
                ' Worked example: roz=3, sa=2, de=15 gives "3 _ 2 : 15". With roz=0 and sa=2 the
                ' text is "2 : 0", and with only roz=3 it is "3". If all three are zero, str stays
                ' empty.
                If roz > 0 And (sa > 0 Or de > 0) Then str = roz.ToString & " _ " & sa.ToString & " : " & de.ToString
                If roz = 0 And (sa > 0 Or de > 0) Then str = sa.ToString & " : " & de.ToString
                If roz > 0 And sa = 0 And de = 0 Then str = roz.ToString
                dt_daryaft.Rows(i).Item(2) = str
            Next
        End If
        ' val_regge and jam_dahyari are never changed in this method, so the net pay ends up equal
        ' to the sum_daryafti cell.
        Dim val_regge As Double = 0
        Dim jam_dahyari As Double = 0
        Dim bimeh_mashmol_h As Double = 0

        Dim sh As Integer = 0
        Dim maliat_mashmol_h As Double = 0
        Try
            Dim bd As Double = 0
            daryaftha_nagavzi = 0
            ' Columns 0 and 1 hold the person's code and name, which are used later as report
            ' parameters, so the scan of amounts starts at column 2.
            For j As Integer = 2 To DataGridView1.Columns.Count - 1

                ' A blank cell is overwritten with 0 in the grid itself, so the Val calls below
                ' always receive text they can read.
                If IsDBNull(DataGridView1.Rows(row_count).Cells(j).Value) OrElse DataGridView1.Rows(row_count).Cells(j).Value = Nothing Then DataGridView1.Rows(row_count).Cells(j).Value = 0

                sh = j
                If sh = 34 Then

                End If
                If DataGridView1.Columns(j).Visible = True Then

                    If Trim(DataGridView1.Columns(j).Name) = "bime_mashmol" Then
                        bimeh_mashmol_h = Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString)
                    End If
                    If Trim(DataGridView1.Columns(j).Name) = "maliat_mashmol" Then
                        maliat_mashmol_h = Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString)
                    End If
                    If Trim(DataGridView1.Columns(j).Name) = "mablag_maliat" _
                        Or Trim(DataGridView1.Columns(j).Name) = "sum_mablag_maliat_gamli" _
                        Or Trim(DataGridView1.Columns(j).Name) = "mogarrymahaval" _
                        Or Trim(DataGridView1.Columns(j).Name) = "sum_moavage_k" Then

                        If Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString) <> 0 Then

                        End If
                    End If
                    If Trim(DataGridView1.Columns(j).Name) = "sum_moavage" Then

                        If Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString) <> 0 Then
                            dNagdy.Rows.Add(Trim(DataGridView1.Columns(j).HeaderText), Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString))

                        End If
                    End If
                    ' The first letter of the column name sets the column's role. M marks a
                    ' payment, o and v mark worker-side values, and t marks employer-side
                    ' insurance.
                    Select Case Mid(Trim(DataGridView1.Columns(j).Name), 1, 1)
                        Case "M"
                            If Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString) <> 0 Then
                                ' The effective-work column is not listed as a payment. Its value
                                ' is stored in the matching dt_daryaft row instead.
                                If Trim(DataGridView1.Columns(j).HeaderText) <> "کارکرد موثر" Then
                                    If Trim(DataGridView1.Columns(j).HeaderText) = "پایان کار" Then

                                    End If
                                    If Trim(DataGridView1.Columns(j).HeaderText) = "فوق العاده کارایی" Then

                                    End If
                                    dNagdy.Rows.Add(Trim(DataGridView1.Columns(j).HeaderText), Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString))
                                Else
                                    If dt_daryaft.Rows.Count > 0 Then
                                        For i As Integer = 0 To dt_daryaft.Rows.Count - 1
                                            If Trim(dt_daryaft.Rows(i).Item(0).ToString) = "کارکرد موثر" Then dt_daryaft.Rows(i).Item(2) = Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString)
                                        Next
                                    End If
                                End If
                            End If
                        ' The worker's social-insurance share is only remembered here, so that it
                        ' can be added into the combined insurance line.
                        Case "o", "v"
                            If Trim(DataGridView1.Columns(j).HeaderText) = "بیمه تامین اجتماعی سهم کارگر" Then
                                daryaftha_nagavzi = Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString)
                            End If
                        Case "t"
                            If Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString) <> 0 Then
                                If Trim(DataGridView1.Columns(j).HeaderText) = "بیمه بیکاری" Then
                                    bd = Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString)
                                End If
                                ' The combined line adds bd, the worker share and the employer
                                ' share, so those columns must come before this one in the grid,
                                ' or their amounts are left out. Example: 100 + 700 + 2000 gives
                                ' 2800 under "بیمه30%".
                                If Trim(DataGridView1.Columns(j).HeaderText) = "بیمه تامین اجتماعی سهم کارفرما" Then
                                    dNagdy_n.Rows.Add("بیمه30%", bd + daryaftha_nagavzi + (Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString)))
                                End If
                            End If
                    End Select
                End If

                ' sum_daryafti is read even when its column is hidden, because the visibility
                ' check above does not cover this test.
                If Trim(DataGridView1.Columns(j).Name) = "sum_daryafti" Then
                    mablag_net_hogog = Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString) - jam_dahyari - val_regge
                End If
            Next
        Catch ex As Exception

        End Try
        ' jam_rows is the larger of the two lists, so each dehyari block has enough lines for both
        ' columns of the slip.
        Dim jam_rows As Integer = 0

        If dNagdy.Rows.Count > jam_rows Then jam_rows = dNagdy.Rows.Count
        If dNagdy_n.Rows.Count > jam_rows Then jam_rows = dNagdy_n.Rows.Count

        If jam_rows > 0 Then
            Dim jam_kh As Double = 0
            For jd As Integer = 0 To dahyari.Rows.Count - 1
                ' jam_kh is the total Jamiyat, the denominator used in every proportional share.
                jam_kh += Val(dahyari.Rows(jd).Item("Jamiyat").ToString.Trim)
            Next

            ' The report is closed and disposed before returning, so nothing is shown or printed.
            If jam_kh = 0 Then oRep.Close() : oRep.Dispose() : Exit Sub

            For jd As Integer = 0 To dahyari.Rows.Count - 1
                Dim row1 As Integer = 0
                ' row1 is the index where the current dehyari's block begins, because earlier
                ' blocks already occupy the rows before it.
                If ds_fish.Tables("fish_hogog").Rows.Count > 0 Then row1 = ds_fish.Tables("fish_hogog").Rows.Count
                For i As Integer = 0 To jam_rows - 1
                    ' Column 8 of each line gets this dehyari's share of net pay, and column 12
                    ' gets its label. Example: Jamiyat 300 out of a total of 1000, with a net of
                    ' 5,000,000, gives 1,500,000.
                    ds_fish.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0, "", "", Val(dahyari.Rows(jd).Item("Jamiyat").ToString.Trim) * mablag_net_hogog / jam_kh, "", 0, 0, "دهیاری " & dahyari.Rows(jd).Item("name_dy").ToString.Trim)
                Next
                If dNagdy.Rows.Count > 0 Then
                    For j As Integer = 0 To dNagdy.Rows.Count - 1
                        ' Rows j + row1 always exist, because the block was just given jam_rows
                        ' lines and both lists are no longer than that.
                        ds_fish.Tables("fish_hogog").Rows(j + row1).Item(2) = dNagdy.Rows(j).Item(0)
                        ds_fish.Tables("fish_hogog").Rows(j + row1).Item(3) = Val(dahyari.Rows(jd).Item("Jamiyat").ToString.Trim) * Val(dNagdy.Rows(j).Item(1)) / jam_kh
                    Next
                End If
                If dNagdy_n.Rows.Count > 0 Then
                    For j As Integer = 0 To dNagdy_n.Rows.Count - 1
                        ds_fish.Tables("fish_hogog").Rows(j + row1).Item(4) = dNagdy_n.Rows(j).Item(0)
                        ds_fish.Tables("fish_hogog").Rows(j + row1).Item(5) = Val(dahyari.Rows(jd).Item("Jamiyat").ToString.Trim) * Val(dNagdy_n.Rows(j).Item(1)) / jam_kh
                    Next
                End If
            Next

        End If

        ' The report's data source is set first, and then its parameters are filled in.
        oRep.SetDataSource(ds_fish)
        oRep.SetParameterValue("MashmolBime", bimeh_mashmol_h)
        oRep.SetParameterValue("MashmolMaliyat", maliat_mashmol_h)
        Dim dt_fg As New DataTable
        Dim mab_mande_sanavat As Double = 0
        Try

            ' The balance is looked up only when the company record in the system database has
            ' NomayeshMandeDarphish set to '1'.
            dt_fg = objDbfunctions.FunQry_sys("select NomayeshMandeDarphish from  shercat where NomayeshMandeDarphish='1' ", ClsFunction.DataType.DataTable)

            If dt_fg.Rows.Count > 0 Then
                ' This reads the person's account codes at each level, which are then used to
                ' filter the voucher lines.
                dt_fg = objDbfunctions.FunQry("select code_ghp,code_khp,code_mhp,code_thp,code_t2hp,code_V1hp,code_V2hp from  p_ep_hasab where code_p='" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "'    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                If dt_fg.Rows.Count > 0 Then
                    ' The balance is the sum of mab_bas minus mab_bad over the matching sanad2
                    ' lines. If any step fails or finds nothing, mabmande stays 0.
                    dt_fg = objDbfunctions.FunQry("select sum(mab_bas-mab_bad) from sanad2  where code_g='" & Replace(Trim(dt_fg.Rows(0).Item(0).ToString), "'", "''") & "'    and code_k='" & Replace(Trim(dt_fg.Rows(0).Item(1).ToString), "'", "''") & "'    and code_m='" & Replace(Trim(dt_fg.Rows(0).Item(2).ToString), "'", "''") & "'    and code_t='" & Replace(Trim(dt_fg.Rows(0).Item(3).ToString), "'", "''") & "'    and code_t2='" & Replace(Trim(dt_fg.Rows(0).Item(4).ToString), "'", "''") & "'    and code_goroh='" & Replace(Trim(dt_fg.Rows(0).Item(5).ToString), "'", "''") & "'    and code_zirgoroh='" & Replace(Trim(dt_fg.Rows(0).Item(6).ToString), "'", "''") & "'    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                    If dt_fg.Rows.Count > 0 Then mab_mande_sanavat = Val(dt_fg.Rows(0).Item(0).ToString)

                End If
            End If

        Catch ex As Exception

        End Try
        oRep.SetParameterValue("mabmande", mab_mande_sanavat)
        oRep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog3.t1.Text))
        oRep.SetParameterValue("mah", "")
        oRep.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog3.te2.Text))

        ' When NoeMali is 3 the company name is left blank on the slip.
        If NoeMali = 3 Then
            oRep.SetParameterValue("shercat", "")
        Else
            oRep.SetParameterValue("shercat", Trim(name_shercat))
        End If
        ' The checkbox on G_Frm_M_gozaresh_Hogog01a hides the date. Otherwise dRemoteDate is
        ' converted to a Shamsi date.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            oRep.SetParameterValue("tarikh", "")
        Else
            oRep.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If
        oRep.SetParameterValue("mablag_pardakhty", mablag_net_hogog)

        Dim sharh As String = ""


        oRep.SetParameterValue("sal_as", Trim(G_Frm_M_gozaresh_Hogog3.t1.Text))
        ' The month parameters are the combo index plus one, matching the month numbers used in
        ' the queries.
        oRep.SetParameterValue("mah_as", Trim(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1))
        oRep.SetParameterValue("sal_ta", Trim(G_Frm_M_gozaresh_Hogog3.t2.Text))
        oRep.SetParameterValue("mah_ta", Trim(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1))

        Dim mablag_pardakhty_ba_horof As String = ""
        Try
            ' If the amount cannot be converted to words, the parameter gets an empty string.
            mablag_pardakhty_ba_horof = DateFunction.tabdel_harf(mablag_net_hogog.ToString)
        Catch ex As Exception

        End Try

        oRep.SetParameterValue("mablag_pardakhty_ba_horof", mablag_pardakhty_ba_horof)
        oRep.SetParameterValue("sharh", "")
        oRep.SetParameterValue("code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        oRep.SetParameterValue("name_p", Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString))
        oRep.SetParameterValue("NoeNarafzar", "3")

        oRep.SetParameterValue("Noe", "فیش حقوق سالانه")
        ' Errors from the viewer or the printer are shown to the user in a message box.
        Try
            If noe = "taki" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = oRep
                Form_gozaresh.ShowDialog()
            Else
                ' This prints one uncollated copy of pages 1 through 1000.
                oRep.PrintToPrinter(1, False, 1, 1000)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The report is released after either path, including when the viewer or printer raised an
        ' error.
        oRep.Close()
        oRep.Dispose()
    End Sub

End Class
