' Builds an annual payslip report for one row of DataGridView1 and splits the person's amounts
' over each dehyari row that has sabt=1 and a positive Jamiyat, in proportion to that Jamiyat.
' Grid columns from index 2 on are sorted into two name/amount lists, deductions (dtMoavagh) and
' receipts (dtDarafti). These lists are laid side by side in the fish_hogog table of a DataSet1,
' one block of rows per dehyari. Monthly work entries for the selected year/month range are looked
' up and formatted as day/hour/minute text. Report parameters come from the grid row, the range
' fields on G_Frm_M_gozaresh_Hogog3, set_data and an optional ledger balance, and the report is
' always closed and disposed after it is shown or printed.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports Microsoft.Office.Interop

Partial Public Class G_Frm_M_gozaresh_Hogog_M3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' row_count indexes the grid row to report on, and cells 0 and 1 of that row are used as
    ''' code_p and name_p. When noe is "taki" the report is shown in a dialog; any other value sends
    ''' it straight to the printer.
    ''' </summary>
    Private Sub print_fishTashim(ByVal row_count As Integer, ByVal noe As String)
        Dim dtDy As New DataTable

        dtDy = objDbfunctions.FunQry("select name_dy , Jamiyat  from   dehyari where  Jamiyat>0  and  sabt=1 ", ClsFunction.DataType.DataTable)
        ' With no dehyari rows there is nothing to split amounts over, so no report is produced.
        If dtDy.Rows.Count < 1 Then
            Return
        End If


        Dim sum_daryaftik As Decimal = 0.0
        Dim ds1 As New DataSet1



        ' Each row holds one work item: its name, its noe and a formatted quantity in magdar,
        ' which starts at 0 and is filled in later.
        Dim dt_nafar_mahane As New DataTable

        dt_nafar_mahane.Columns.Add("name")
        dt_nafar_mahane.Columns.Add("noe")
        dt_nafar_mahane.Columns.Add("magdar")


        If DataGridView1.Rows.Count > 0 Then

            Dim _da_tabe_ashina As New DataTable
            ' The year/month filter keeps rows between (t1, month c1+1) and (t2, month c2+1), both
            ' ends included. For example, t1=1401 with month 7 and t2=1402 with month 3 keeps
            ' 1401/7–12 and 1402/1–3.
            _da_tabe_ashina = objDbfunctions.FunQry(" SELECT distinct name_amalkar,noe from p_karkad_in_etalaat_mahane  where  code_estakhdam='" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and ( ( sal_jari>" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " or ( sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & "  and mah_jari>=" & Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1) & ")) and  ( sal_jari<" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " or ( sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & "  and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1) & ")))  ", ClsFunction.DataType.DataTable)

            If _da_tabe_ashina.DefaultView.Count > 0 Then

                For ab = 0 To _da_tabe_ashina.DefaultView.Count - 1

                    dt_nafar_mahane.Rows.Add(Trim(_da_tabe_ashina.DefaultView(ab)(0).ToString), Trim(_da_tabe_ashina.DefaultView(ab)(1).ToString), 0)
                Next
                ' An extra effective-work row is added at the end. Its value is taken later from
                ' the matching grid column, not from the monthly sums.
                dt_nafar_mahane.Rows.Add("کارکرد موثر", "", 0)
            End If

        End If

        Dim rep As New rep_fish_hogog1Tashim
        rep_set.seting(rep)

        Dim dtDarafti As New DataTable
        Dim dtMoavagh As New DataTable
        dtDarafti.Columns.Add("name")
        dtDarafti.Columns.Add("magdar", GetType(Decimal))

        dtMoavagh.Columns.Add("name")
        dtMoavagh.Columns.Add("magdar", GetType(Decimal))


        If dt_nafar_mahane.Rows.Count > 0 Then


            Dim dt As New DataTable



            For ad = 0 To dt_nafar_mahane.Rows.Count - 1


                Dim Roz As Integer = 0
                Dim sa As Integer = 0
                Dim Mm As Integer = 0
                Dim mm_Str As String = ""

                ' The sums are grouped by name, and only rows with a 'k' in noe whose name
                ' contains the current item name are included. Single quotes are doubled so the
                ' values stay inside the N'…' literals.
                dt = objDbfunctions.FunQry(" select name,sum(magdar) from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and ((sal_jari>" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " and mah_jari>=" & Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex) + 1 & ")) and (sal_jari<" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex) + 1 & "))) and   code_p=N'" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "' and name like N'%" & Replace(Trim(dt_nafar_mahane.Rows(ad)(0).ToString), "'", "''") & "%' and noe like N'%k%' group by name ", ClsFunction.DataType.DataTable)

                If dt.Rows.Count > 0 Then

                    For ab = 0 To dt.Rows.Count - 1
                        ' Names with the day word or the item word both go into Roz, so a later
                        ' matching row overwrites an earlier one. Names with the hour word go into
                        ' sa and names with the minute word go into Mm.
                        If InStr(dt.Rows(ab)(0).ToString, "روز") Then
                            Roz = Val(dt.Rows(ab)(1).ToString)
                        End If
                        If InStr(dt.Rows(ab)(0).ToString, "مورد") Then
                            Roz = Val(dt.Rows(ab)(1).ToString)
                        End If
                        If InStr(dt.Rows(ab)(0).ToString, "ساعت") Then
                            sa = Val(dt.Rows(ab)(1).ToString)
                        End If

                        If InStr(dt.Rows(ab)(0).ToString, "دقیقه") Then
                            Mm = Val(dt.Rows(ab)(1).ToString)
                        End If

                    Next
                End If

                ' Formatting examples: Roz=3, sa=2, Mm=15 gives "3 _ 2 : 15"; Roz=0, sa=2, Mm=15
                ' gives "2 : 15"; Roz=3 with no time gives "3". When all three are zero the text
                ' stays "".
                If Roz > 0 And (sa > 0 Or Mm > 0) Then
                    mm_Str = Roz.ToString & " _ " & sa.ToString & " : " & Mm.ToString
                End If

                If Roz = 0 And (sa > 0 Or Mm > 0) Then
                    mm_Str = sa.ToString & " : " & Mm.ToString
                End If

                If Roz > 0 And (sa = 0 And Mm = 0) Then
                    mm_Str = Roz.ToString
                End If

                dt_nafar_mahane.Rows(ad)(2) = mm_Str
            Next

        End If


        Dim moavah_M As Double = 0.0
        Dim sum_daryaft_bedone_maliyat_bime As Double = 0.0

        Dim bime_mashmol As Double = 0
        Dim maliat_mashmol As Double = 0


        Dim ii As Integer = 0


        ' Any exception ends the column scan early. The error is shown and no slip is produced.
        Try


            ' Columns 0 and 1 hold the person's code and name, so the scan starts at index 2. Any
            ' exception stops the scan and leaves the method.
            For ad = 2 To DataGridView1.Columns.Count - 1

                ' Empty cells are written back into the grid as 0, so the Val calls below read "0"
                ' instead of failing on a null value.
                If IsDBNull(DataGridView1.Rows(row_count).Cells(ad).Value) OrElse DataGridView1.Rows(row_count).Cells(ad).Value = Nothing Then
                    DataGridView1.Rows(row_count).Cells(ad).Value = 0
                End If

                ii = ad


                ' Only visible columns add lines to the slip. The sum_daryafti check below runs
                ' for hidden columns too.
                If DataGridView1.Columns(ad).Visible = True Then
                    If Trim(DataGridView1.Columns(ad).Name) = "bime_mashmol" Then
                        bime_mashmol = Val(DataGridView1.Rows(row_count).Cells(ad).Value.ToString)
                    End If


                    If Trim(DataGridView1.Columns(ad).Name) = "maliat_mashmol" Then
                        maliat_mashmol = Val(DataGridView1.Rows(row_count).Cells(ad).Value.ToString)
                    End If


                    ' These named columns (tax, cumulative tax, sum_moavage_k and the other listed
                    ' one) are listed as receipts whenever they are non-zero.
                    If Trim(DataGridView1.Columns(ad).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(ad).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(ad).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(ad).Name) = "sum_moavage_k" Then

                        If Val(DataGridView1.Rows(row_count).Cells(ad).Value.ToString) <> 0 Then

                            dtDarafti.Rows.Add(Trim(DataGridView1.Columns(ad).HeaderText), Val(DataGridView1.Rows(row_count).Cells(ad).Value.ToString))

                        End If

                    End If


                    If Trim(DataGridView1.Columns(ad).Name) = "sum_moavage" Then

                        If Val(DataGridView1.Rows(row_count).Cells(ad).Value.ToString) <> 0 Then


                            dtMoavagh.Rows.Add(Trim(DataGridView1.Columns(ad).HeaderText), Val(DataGridView1.Rows(row_count).Cells(ad).Value.ToString))

                        End If
                    End If

                    ' The first character of the column name decides the list, and the check is
                    ' case-sensitive. "M" means a deduction, while lowercase "o" or "v" means a
                    ' receipt.
                    Dim noe_pardakht As String = Mid(Trim(DataGridView1.Columns(ad).Name), 1, 1)

                    If noe_pardakht = "M" Then

                        If Val(DataGridView1.Rows(row_count).Cells(ad).Value.ToString) <> 0 Then

                            ' The effective-work column is not listed as a deduction. Its value
                            ' replaces the magdar of the effective-work row in dt_nafar_mahane.
                            If Trim(DataGridView1.Columns(ad).HeaderText) <> "کارکرد موثر" Then

                                dtMoavagh.Rows.Add(Trim(DataGridView1.Columns(ad).HeaderText), Val(DataGridView1.Rows(row_count).Cells(ad).Value.ToString))


                            Else

                                If dt_nafar_mahane.Rows.Count > 0 Then

                                    For aa = 0 To dt_nafar_mahane.Rows.Count - 1
                                        If Trim(dt_nafar_mahane.Rows(aa)(0).ToString) = "کارکرد موثر" Then

                                            dt_nafar_mahane.Rows(aa)(2) = Val(DataGridView1.Rows(row_count).Cells(ad).Value.ToString)
                                        End If
                                    Next
                                End If

                            End If

                        End If

                    ElseIf noe_pardakht = "o" OrElse noe_pardakht = "v" Then

                        If Val(DataGridView1.Rows(row_count).Cells(ad).Value.ToString) <> 0 Then

                            dtDarafti.Rows.Add(Trim(DataGridView1.Columns(ad).HeaderText), Val(DataGridView1.Rows(row_count).Cells(ad).Value.ToString))


                        End If
                    End If


                End If

                ' Both subtracted totals are still 0.0 at this point, so sum_daryaftik equals the
                ' sum_daryafti cell value.
                If Trim(DataGridView1.Columns(ad).Name) = "sum_daryafti" Then
                    sum_daryaftik = Val(DataGridView1.Rows(row_count).Cells(ad).Value.ToString) - sum_daryaft_bedone_maliyat_bime - moavah_M

                End If

            Next
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
            Return
        End Try

        ' The number of rows per dehyari is the longer of the two lists, so deductions (columns
        ' 2–3) and receipts (columns 4–5) can share rows. If both lists are empty, ds1 stays empty
        ' and an empty report is still produced.
        Dim tedad_satr_moavah_daryafti As Integer = 0
        If dtMoavagh.Rows.Count > tedad_satr_moavah_daryafti Then
            tedad_satr_moavah_daryafti = dtMoavagh.Rows.Count
        End If
        If dtDarafti.Rows.Count > tedad_satr_moavah_daryafti Then
            tedad_satr_moavah_daryafti = dtDarafti.Rows.Count
        End If

        If tedad_satr_moavah_daryafti > 0 Then



            Dim sum_te As Double = 0

            For j = 0 To dtDy.Rows.Count - 1
                sum_te = sum_te + Val(dtDy.Rows(j).Item("Jamiyat").ToString.Trim)
            Next


            ' This guard prevents a division by zero in the per-dehyari shares below.
            If sum_te = 0 Then
                Return
            End If

            For jj = 0 To dtDy.Rows.Count - 1

                Dim row_inserted_before As Integer = 0
                ' row_inserted_before is the offset of this dehyari's block. The name/amount
                ' writes below index into fish_hogog relative to it.
                If ds1.Tables("fish_hogog").Rows.Count > 0 Then
                    row_inserted_before = ds1.Tables("fish_hogog").Rows.Count
                End If

                For ksa_ = 0 To tedad_satr_moavah_daryafti - 1

                    ' Every row in a dehyari's block carries that dehyari's share of the net
                    ' payment in column 8, and its label in column 12. For example, Jamiyat values
                    ' 300 and 100 give sum_te=400, so 8,000,000 splits into 6,000,000 and
                    ' 2,000,000.
                    ds1.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0, "", "", Val(dtDy.Rows(jj)("Jamiyat").ToString.Trim) * (sum_daryaftik) / sum_te, "", 0, 0, "دهیاری " & dtDy.Rows(jj)("name_dy").ToString.Trim)
                Next

                If dtMoavagh.Rows.Count > 0 Then
                    For ksa_ = 0 To dtMoavagh.Rows.Count - 1
                        ' Each deduction is scaled by the same Jamiyat/sum_te ratio. A deduction
                        ' of 400,000 becomes 300,000 and 100,000 in the example above.
                        ds1.Tables("fish_hogog").Rows(ksa_ + row_inserted_before)(2) = dtMoavagh.Rows(ksa_)(0)
                        ds1.Tables("fish_hogog").Rows(ksa_ + row_inserted_before)(3) = Val(dtDy.Rows(jj)("Jamiyat").ToString.Trim) * Val(dtMoavagh.Rows(ksa_)(1)) / sum_te
                    Next

                End If

                If dtDarafti.Rows.Count > 0 Then
                    For ksa_ = 0 To dtDarafti.Rows.Count - 1
                        ds1.Tables("fish_hogog").Rows(ksa_ + row_inserted_before)(4) = dtDarafti.Rows(ksa_)(0)
                        ds1.Tables("fish_hogog").Rows(ksa_ + row_inserted_before)(5) = Val(dtDy.Rows(jj)("Jamiyat").ToString.Trim) * Val(dtDarafti.Rows(ksa_)(1)) / sum_te
                    Next

                End If

            Next

        End If

        rep.SetDataSource(ds1)

        rep.SetParameterValue("MashmolBime", bime_mashmol)
        rep.SetParameterValue("MashmolMaliyat", maliat_mashmol)

        Dim dt6 As New DataTable
        Dim mabde_Sanavati_hesab As Double = 0
        Try

            ' The opening balance is looked up only when the company settings enable it. Any
            ' failure in this lookup is ignored and the balance stays 0.
            dt6 = objDbfunctions.FunQry_sys("select NomayeshMandeDarphish from  shercat where NomayeshMandeDarphish='1' ", ClsFunction.DataType.DataTable)
            If dt6.Rows.Count > 0 Then

                ' This query reads the person's seven account codes, which are used to select
                ' their ledger lines in sanad2.
                dt6 = objDbfunctions.FunQry("select code_ghp,code_khp,code_mhp,code_thp,code_t2hp,code_V1hp,code_V2hp from  p_ep_hasab where code_p='" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "'    and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

                If dt6.Rows.Count > 0 Then

                    ' The balance is debit minus credit over the matching ledger lines. If no
                    ' lines match, SUM returns a single empty value, which Val turns into 0.
                    dt6 = objDbfunctions.FunQry("select sum(mab_bas-mab_bad) from sanad2  where code_g='" & Replace(Trim(dt6.Rows(0).Item(0).ToString), "'", "''") & "'    and code_k='" & Replace(Trim(dt6.Rows(0).Item(1).ToString), "'", "''") & "'    and code_m='" & Replace(Trim(dt6.Rows(0).Item(2).ToString), "'", "''") & "'    and code_t='" & Replace(Trim(dt6.Rows(0).Item(3).ToString), "'", "''") & "'    and code_t2='" & Replace(Trim(dt6.Rows(0).Item(4).ToString), "'", "''") & "'    and code_goroh='" & Replace(Trim(dt6.Rows(0).Item(5).ToString), "'", "''") & "'    and code_zirgoroh='" & Replace(Trim(dt6.Rows(0).Item(6).ToString), "'", "''") & "'    and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

                    If dt6.Rows.Count > 0 Then
                        mabde_Sanavati_hesab = Val(dt6.Rows(0).Item(0).ToString)
                    End If

                End If


            End If
        Catch ex As Exception

        End Try

        rep.SetParameterValue("mabmande", mabde_Sanavati_hesab)


        rep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog3.t1.Text))
        rep.SetParameterValue("mah", "")
        rep.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog3.te2.Text))

        ' When NoeMali is 3 the company name is left blank on the slip.
        If set_narmafzar.NoeMali = 3 Then
            rep.SetParameterValue("shercat", "")
        Else
            rep.SetParameterValue("shercat", Trim(set_data.name_shercat))
        End If

        ' When the checkbox is ticked the print date is left blank. Otherwise it is dRemoteDate
        ' converted to the Shamsi calendar.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then

            rep.SetParameterValue("tarikh", "")
        Else
            rep.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If
        rep.SetParameterValue("mablag_pardakhty", sum_daryaftik)

        Dim str_horof01 As String
        Dim str_horof02 As String

        str_horof02 = ""
        str_horof01 = ""
        Try
            ' If converting the amount to words fails, the words parameter is an empty string.
            str_horof01 = DateFunction.tabdel_harf(sum_daryaftik.ToString)
        Catch

        End Try

        rep.SetParameterValue("mablag_pardakhty_ba_horof", str_horof01)
        rep.SetParameterValue("sharh", "")

        rep.SetParameterValue("code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))

        rep.SetParameterValue("name_p", Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString))
        rep.SetParameterValue("NoeNarafzar", "3")
        rep.SetParameterValue("sal_as", Trim(G_Frm_M_gozaresh_Hogog3.t1.Text))
        ' The combo boxes are zero-based, so 1 is added to get month numbers 1–12, the same as in
        ' the queries.
        rep.SetParameterValue("mah_as", Trim((G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1)))

        rep.SetParameterValue("sal_ta", Trim(G_Frm_M_gozaresh_Hogog3.t2.Text))
        rep.SetParameterValue("mah_ta", Trim((G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1)))

        rep.SetParameterValue("Noe", "فیش حقوق سالانه")

        Try
            If noe = "taki" Then

                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                Form_gozaresh.ShowDialog()
            Else
                ' Prints one copy, not collated, covering pages 1 through 1000.
                rep.PrintToPrinter(1, False, 1, 1000)
            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            ' Runs on both paths and after print or display errors. ShowDialog is modal, so the
            ' viewer has finished with the report before it is disposed.
            rep.Close()
            rep.Dispose()
        End Try

    End Sub

End Class
