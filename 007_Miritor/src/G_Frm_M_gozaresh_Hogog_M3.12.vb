' Builds and prints or previews one person's yearly pay slip from a Crystal Reports template,
' splitting every amount across the rows of the dehyari table in proportion to each row's Jamiyat
' weight. Values come from a selected row of DataGridView1 and from SQL queries filtered by the
' period, employment code and code fields typed on the G_Frm_M_gozaresh_Hogog3 form. Visible grid
' columns are sorted into a deduction table and an addition table. Those tables are then copied
' into the fish_hogog table of a DataSet1, once per dehyari row. Parameters are set on the report,
' and it is either shown in Form_gozaresh or sent to the printer.
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine

Imports Miritor.DateFunction

Partial Public Class G_Frm_M_gozaresh_Hogog_M3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' row_count is the index of the person's row in DataGridView1, whose cells 0 and 1 are read as
    ''' code_p and name_p; noe equal to "taki" opens a preview dialog, and any other value prints
    ''' directly.
    ''' </summary>
    Private Sub print_fishTashim4(ByVal row_count As Integer, ByVal noe As String)


        Dim dt_dehyari As New DataTable
        ' Only rows with a positive Jamiyat are loaded, and they become the split weights; if no
        ' row qualifies, the method returns before any report object is created.
        dt_dehyari = objDbfunctions.FunQry("select name_dy , Jamiyat  from   dehyari where  Jamiyat>0  and  sabt=1 ", ClsFunction.DataType.DataTable)
        If dt_dehyari.Rows.Count < 1 Then Exit Sub


        Dim Mablagh_Jamiyat_dehyari As Double
        Dim Mablagh_Pardakhty As Decimal = 0
        Dim ds As New DataSet1

        ' Each row holds a name, a noe and a magdar column, where magdar later receives a
        ' formatted quantity string for that name.
        Dim dt_tafkilky_pardakhti As New DataTable
        dt_tafkilky_pardakhti.Columns.Add("name")
        dt_tafkilky_pardakhti.Columns.Add("noe")
        dt_tafkilky_pardakhti.Columns.Add("magdar")
        If DataGridView1.Rows.Count > 0 Then

            Dim dt_nam_s As New DataTable
            ' The period filter reads as (sal_jari > from-year or same year with mah_jari >=
            ' from-month) and (sal_jari < to-year or same year with mah_jari <= to-month). The
            ' month comes from the zero-based combo index plus 1, so from-year 1400 with index 6
            ' and to-year 1401 with index 2 spans month 7 of 1400 through month 3 of 1401.
            dt_nam_s = objDbfunctions.FunQry(" SELECT distinct name_amalkar,noe from p_karkad_in_etalaat_mahane  where  code_estakhdam='" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and ( ( sal_jari>" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " or ( sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & "  and mah_jari>=" & Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1) & ")) and  ( sal_jari<" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " or ( sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & "  and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1) & ")))  ", ClsFunction.DataType.DataTable)
            If dt_nam_s.DefaultView.Count > 0 Then


                For ii As Integer = 0 To dt_nam_s.DefaultView.Count - 1
                    dt_tafkilky_pardakhti.Rows.Add(Trim(dt_nam_s.DefaultView(ii)(0).ToString), Trim(dt_nam_s.DefaultView(ii)(1).ToString), 0)
                Next
                ' A label row is always appended after the distinct names; its magdar can be
                ' overwritten later from the matching "M" grid column.
                dt_tafkilky_pardakhti.Rows.Add("کارکرد موثر", "", 0)
            End If
        End If

        Dim rep_fish As New rep_fish_hogog1Tashim3
        rep_set.seting(rep_fish)
        Dim dt_etelaat_mahane_kasr As New DataTable
        Dim dt_etelaat_mahane_ezaf As New DataTable
        dt_etelaat_mahane_kasr.Columns.Add("name")
        dt_etelaat_mahane_kasr.Columns.Add("magdar", Type.GetType("System.Decimal"))
        dt_etelaat_mahane_ezaf.Columns.Add("name")
        dt_etelaat_mahane_ezaf.Columns.Add("magdar", Type.GetType("System.Decimal"))

        ' For each name in dt_tafkilky_pardakhti, the name-matched quantities of kind k in the
        ' period are summed, and the totals are formatted into that row's magdar.
        If dt_tafkilky_pardakhti.Rows.Count > 0 Then


            Dim dt_etelaat_mahane As New DataTable


            For i As Integer = 0 To dt_tafkilky_pardakhti.Rows.Count - 1

                Dim rooz_, saa_, dage_ As Integer
                rooz_ = 0
                saa_ = 0
                dage_ = 0
                Dim str As String = ""


                ' The name is matched with LIKE '%name%', so several grouped names can return.
                ' Single quotes in code_p and the name are doubled before being placed in the
                ' literal.
                dt_etelaat_mahane = objDbfunctions.FunQry(" select name,sum(magdar) from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and ((sal_jari>" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " and mah_jari>=" & Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex) + 1 & ")) and (sal_jari<" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t2.Text) & " and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex) + 1 & "))) and   code_p=N'" & Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString).Replace("'", "''") & "' and name like N'%" & Trim(dt_tafkilky_pardakhti.Rows(i)(0).ToString).Replace("'", "''") & "%' and noe like N'%k%' group by name ", ClsFunction.DataType.DataTable)

                If dt_etelaat_mahane.Rows.Count > 0 Then
                    For ij As Integer = 0 To dt_etelaat_mahane.Rows.Count - 1
                        ' Each marker is searched in the grouped name. The first two markers both
                        ' set rooz_, so when both occur, the later row wins. The third marker sets
                        ' saa_ and the fourth sets dage_.
                        If InStr(dt_etelaat_mahane.Rows(ij)(0).ToString, "روز") Then
                            rooz_ = Val(dt_etelaat_mahane.Rows(ij)(1).ToString)
                        End If
                        If InStr(dt_etelaat_mahane.Rows(ij)(0).ToString, "مورد") Then
                            rooz_ = Val(dt_etelaat_mahane.Rows(ij)(1).ToString)
                        End If
                        If InStr(dt_etelaat_mahane.Rows(ij)(0).ToString, "ساعت") Then
                            saa_ = Val(dt_etelaat_mahane.Rows(ij)(1).ToString)
                        End If

                        If InStr(dt_etelaat_mahane.Rows(ij)(0).ToString, "دقیقه") Then
                            dage_ = Val(dt_etelaat_mahane.Rows(ij)(1).ToString)
                        End If
                    Next
                End If
                ' For example, rooz_ 3, saa_ 2 and dage_ 15 give "3 _ 2 : 15"; rooz_ 0, saa_ 4 and
                ' dage_ 0 give "4 : 0"; rooz_ 2 with the others 0 gives "2". When all three are 0,
                ' str stays empty.
                If rooz_ > 0 And (saa_ > 0 Or dage_ > 0) Then
                    str = rooz_.ToString & " _ " & saa_.ToString & " : " & dage_.ToString
                End If
                If rooz_ = 0 And (saa_ > 0 Or dage_ > 0) Then
                    str = saa_.ToString & " : " & dage_.ToString
                End If
                If rooz_ > 0 And (saa_ = 0 And dage_ = 0) Then
                    str = rooz_.ToString
                End If
                dt_tafkilky_pardakhti.Rows(i)(2) = str

            Next
        End If
        Dim Sum_RanaDarmaneKol As Double = 0
        Dim mashmol_maliat As Double = 0
        Dim mashmol_bime As Double = 0
        Dim col_count As Integer = 0
        Dim Mbk As Double = 0

        ' Any exception inside the column loop ends it silently, so the two tables and
        ' Mablagh_Pardakhty keep only what was gathered up to that column.
        Try
            Dim Sum_bimeBikari As Double = 0
            Dim Sum_bimekarfarma As Double = 0
            ' The loop starts at column 2 because cells 0 and 1 carry code_p and name_p. Empty or
            ' DBNull cells are written back as 0 so that the later Val calls never see a null.
            For jj As Integer = 2 To DataGridView1.Columns.Count - 1
                If IsDBNull(DataGridView1.Rows(row_count).Cells(jj).Value) OrElse DataGridView1.Rows(row_count).Cells(jj).Value = Nothing Then
                    DataGridView1.Rows(row_count).Cells(jj).Value = 0
                End If
                col_count = jj
                ' Hidden columns add nothing to either table; the sum_daryafti check below runs
                ' regardless of visibility.
                If Not DataGridView1.Columns(jj).Visible = False Then ' اگر ستون نمایش داده میشود

                    If Trim(DataGridView1.Columns(jj).Name) = "bime_mashmol" Then
                        mashmol_bime = Val(DataGridView1.Rows(row_count).Cells(jj).Value.ToString)
                    End If
                    If Trim(DataGridView1.Columns(jj).Name) = "maliat_mashmol" Then
                        mashmol_maliat = Val(DataGridView1.Rows(row_count).Cells(jj).Value.ToString)
                    End If
                    ' These four named columns go into the addition table, and only when non-zero,
                    ' with the column header as the label.
                    If Trim(DataGridView1.Columns(jj).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(jj).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(jj).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(jj).Name) = "sum_moavage_k" Then
                        If Not Val(DataGridView1.Rows(row_count).Cells(jj).Value.ToString) = 0 Then

                            dt_etelaat_mahane_ezaf.Rows.Add(Trim(DataGridView1.Columns(jj).HeaderText), Val(DataGridView1.Rows(row_count).Cells(jj).Value.ToString))
                        End If
                    End If
                    If Trim(DataGridView1.Columns(jj).Name) = "sum_moavage" Then
                        If Not Val(DataGridView1.Rows(row_count).Cells(jj).Value.ToString) = 0 Then

                            dt_etelaat_mahane_kasr.Rows.Add(Trim(DataGridView1.Columns(jj).HeaderText), Val(DataGridView1.Rows(row_count).Cells(jj).Value.ToString))
                        End If
                    End If


                    ' Columns are then classified by the first character of their Name. "M"
                    ' columns become deductions, except the one whose header equals the label
                    ' row's name, whose value is copied into that label row instead.
                    Select Case Mid(Trim(DataGridView1.Columns(jj).Name), 1, 1)
                        Case "M"

                            If Not Val(DataGridView1.Rows(row_count).Cells(jj).Value.ToString) = 0 Then

                                If Not Trim(DataGridView1.Columns(jj).HeaderText) = "کارکرد موثر" Then

                                    dt_etelaat_mahane_kasr.Rows.Add(Trim(DataGridView1.Columns(jj).HeaderText), Val(DataGridView1.Rows(row_count).Cells(jj).Value.ToString))
                                Else
                                    If dt_tafkilky_pardakhti.Rows.Count > 0 Then
                                        For j As Integer = 0 To dt_tafkilky_pardakhti.Rows.Count - 1
                                            If Trim(dt_tafkilky_pardakhti.Rows(j)(0).ToString) = "کارکرد موثر" Then
                                                dt_tafkilky_pardakhti.Rows(j)(2) = Val(DataGridView1.Rows(row_count).Cells(jj).Value.ToString)
                                            End If
                                        Next

                                    End If
                                End If


                            End If


                        ' This value is kept for the combined insurance row added under the "t"
                        ' case. Because the grid is scanned left to right, it is only included if
                        ' its column precedes the employer-share column.
                        Case "o", "v"
                            If Trim(DataGridView1.Columns(jj).HeaderText) = "بیمه تامین اجتماعی سهم کارگر" Then
                                Sum_bimekarfarma = Val(DataGridView1.Rows(row_count).Cells(jj).Value.ToString)
                            End If

                        ' Under "t", the value under one header is kept in Sum_bimeBikari. When
                        ' the employer-share header is reached, one addition row is added holding
                        ' that cell plus both kept values. For example, 100 + 200 + 300 gives 600.
                        Case "t"
                            If Not Val(DataGridView1.Rows(row_count).Cells(jj).Value.ToString) = 0 Then
                                If Trim(DataGridView1.Columns(jj).HeaderText) = "بیمه بیکاری" Then
                                    Sum_bimeBikari = Val(DataGridView1.Rows(row_count).Cells(jj).Value.ToString)
                                End If
                                If Trim(DataGridView1.Columns(jj).HeaderText) = "بیمه تامین اجتماعی سهم کارفرما" Then
                                    dt_etelaat_mahane_ezaf.Rows.Add("بیمه30%", Sum_bimeBikari + Sum_bimekarfarma + Val(DataGridView1.Rows(row_count).Cells(jj).Value.ToString))
                                End If
                            End If

                    End Select

                End If

                If Trim(DataGridView1.Columns(jj).Name) = "sum_daryafti" Then
                    ' Mbk and Sum_RanaDarmaneKol are both 0 at this point, so the payable amount
                    ' equals the sum_daryafti cell.
                    Mablagh_Pardakhty = Val(DataGridView1.Rows(row_count).Cells(jj).Value.ToString) - Mbk - Sum_RanaDarmaneKol

                End If

            Next


        Catch ex As Exception
        End Try
        ' rownum is the larger of the two table counts, so deductions and additions share report
        ' rows side by side. For example, 3 deductions and 5 additions give 5 rows per dehyari.
        Dim rownum As Integer = 0
        If dt_etelaat_mahane_kasr.Rows.Count > rownum Then
            rownum = dt_etelaat_mahane_kasr.Rows.Count
        End If
        If dt_etelaat_mahane_ezaf.Rows.Count > rownum Then
            rownum = dt_etelaat_mahane_ezaf.Rows.Count
        End If
        If rownum > 0 Then
            Mablagh_Jamiyat_dehyari = 0
            For ii As Integer = 0 To dt_dehyari.Rows.Count - 1
                Mablagh_Jamiyat_dehyari = Mablagh_Jamiyat_dehyari + Val(dt_dehyari.Rows(ii)("Jamiyat").ToString.Trim)
            Next
            ' A zero total would make every share below a division by zero, so the report is
            ' released and nothing is printed.
            If Mablagh_Jamiyat_dehyari = 0 Then
                rep_fish.Close()
                rep_fish.Dispose()
                Exit Sub
            End If

            ' rows_count records where this dehyari's block starts in fish_hogog, so the deduction
            ' and addition loops write into the rows just added for it.
            For j As Integer = 0 To dt_dehyari.Rows.Count - 1
                Dim rows_count As Integer = 0
                If ds.Tables("fish_hogog").Rows.Count > 0 Then
                    rows_count = ds.Tables("fish_hogog").Rows.Count

                End If
                For i As Integer = 0 To rownum - 1
                    ' Item 8 holds this row's share of the payable amount. With weights 300 and
                    ' 700 (total 1000) and 5,000,000 payable, the shares are 1,500,000 and
                    ' 3,500,000. The last item labels the block with the dehyari's name.
                    ds.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0, "", "", Val(dt_dehyari.Rows(j)("Jamiyat").ToString.Trim) * Mablagh_Pardakhty / Mablagh_Jamiyat_dehyari, "", 0, 0, "دهیاری " + dt_dehyari.Rows(j)("name_dy").ToString.Trim)

                Next
                If dt_etelaat_mahane_kasr.Rows.Count > 0 Then
                    For i As Integer = 0 To dt_etelaat_mahane_kasr.Rows.Count - 1
                        ' Deductions fill items 2 and 3 and additions fill items 4 and 5, each
                        ' amount scaled by the same Jamiyat weight over the total. Rows past a
                        ' table's count keep their blank defaults.
                        ds.Tables("fish_hogog").Rows(i + rows_count).Item(2) = dt_etelaat_mahane_kasr.Rows(i).Item(0)
                        ds.Tables("fish_hogog").Rows(i + rows_count).Item(3) = Val(dt_dehyari.Rows(j)("Jamiyat").ToString.Trim) * Val(dt_etelaat_mahane_kasr.Rows(i).Item(1)) / Mablagh_Jamiyat_dehyari

                    Next
                End If

                If dt_etelaat_mahane_ezaf.Rows.Count > 0 Then
                    For i As Integer = 0 To dt_etelaat_mahane_ezaf.Rows.Count - 1
                        ds.Tables("fish_hogog").Rows(i + rows_count).Item(4) = dt_etelaat_mahane_ezaf.Rows(i).Item(0)
                        ds.Tables("fish_hogog").Rows(i + rows_count).Item(5) = Val(dt_dehyari.Rows(j)("Jamiyat").ToString.Trim) * Val(dt_etelaat_mahane_ezaf.Rows(i).Item(1)) / Mablagh_Jamiyat_dehyari

                    Next
                End If


            Next
        End If

        rep_fish.SetDataSource(ds)

        rep_fish.SetParameterValue("MashmolBime", mashmol_bime)
        rep_fish.SetParameterValue("MashmolMaliyat", mashmol_maliat)
        Dim dt As New DataTable
        Dim mabmande As Double = 0
        Try
            ' The remaining balance is computed only when the system database has a shercat row
            ' with NomayeshMandeDarphish set to 1. The person's seven account codes from
            ' p_ep_hasab then select sanad2 rows, and mab_bas minus mab_bad is summed over them.
            dt = objDbfunctions.FunQry_sys("select NomayeshMandeDarphish from  shercat where NomayeshMandeDarphish='1' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                dt = objDbfunctions.FunQry("select code_ghp,code_khp,code_mhp,code_thp,code_t2hp,code_V1hp,code_V2hp from  p_ep_hasab where code_p='" & Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString).Replace("'", "''") & "'    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    dt = objDbfunctions.FunQry("select sum(mab_bas-mab_bad) from sanad2  where code_g='" & Trim(dt.Rows(0).Item(0).ToString).Replace("'", "''") & "'    and code_k='" & Trim(dt.Rows(0).Item(1).ToString).Replace("'", "''") & "'    and code_m='" & Trim(dt.Rows(0).Item(2).ToString).Replace("'", "''") & "'    and code_t='" & Trim(dt.Rows(0).Item(3).ToString).Replace("'", "''") & "'    and code_t2='" & Trim(dt.Rows(0).Item(4).ToString).Replace("'", "''") & "'    and code_goroh='" & Trim(dt.Rows(0).Item(5).ToString).Replace("'", "''") & "'    and code_zirgoroh='" & Trim(dt.Rows(0).Item(6).ToString).Replace("'", "''") & "'    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        mabmande = Val(dt.Rows(0).Item(0).ToString)
                    End If
                End If

            End If


        Catch ex As Exception
        End Try

        rep_fish.SetParameterValue("mabmande", mabmande)
        rep_fish.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog3.t1.Text))
        rep_fish.SetParameterValue("mah", "")

        rep_fish.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog3.te2.Text))

        ' When NoeMali is 3, the company name parameter is blanked.
        If set_narmafzar.NoeMali = 3 Then
            rep_fish.SetParameterValue("shercat", "")
        Else
            rep_fish.SetParameterValue("shercat", Trim(set_data.name_shercat))
        End If


        ' Checking the box on G_Frm_M_gozaresh_Hogog01a prints no date; otherwise dRemoteDate is
        ' converted with MiladiToShamsi.tabdil.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            rep_fish.SetParameterValue("tarikh", "")
        Else
            rep_fish.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If

        rep_fish.SetParameterValue("mablag_pardakhty", Mablagh_Pardakhty)
        Dim ejraie, konandeh As String
        ejraie = ""
        konandeh = ""
        Try
            ' If converting the amount to words throws, the words parameter is left empty.
            konandeh = DateFunction.tabdel_harf(Mablagh_Pardakhty.ToString)
        Catch ex As Exception

        End Try
        rep_fish.SetParameterValue("mablag_pardakhty_ba_horof", konandeh)
        rep_fish.SetParameterValue("sharh", "")

        rep_fish.SetParameterValue("code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        rep_fish.SetParameterValue("name_p", Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString))
        rep_fish.SetParameterValue("NoeNarafzar", "3")

        ' The from and to periods are passed as year text and one-based month numbers, matching
        ' the query filters above.
        rep_fish.SetParameterValue("sal_as", Trim(G_Frm_M_gozaresh_Hogog3.t1.Text))
        rep_fish.SetParameterValue("mah_as", Trim(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1))

        rep_fish.SetParameterValue("sal_ta", Trim(G_Frm_M_gozaresh_Hogog3.t2.Text))
        rep_fish.SetParameterValue("mah_ta", Trim(G_Frm_M_gozaresh_Hogog3.c2.SelectedIndex + 1))
        rep_fish.SetParameterValue("Noe", "فیش حقوق سالانه")
        Try


            ' In preview mode the dialog blocks until closed. Otherwise one uncollated copy of
            ' pages 1 to 1000 is sent to the default printer.
            If noe = "taki" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep_fish
                Form_gozaresh.ShowDialog()
            Else

                rep_fish.PrintToPrinter(1, False, 1, 1000)
            End If

        Catch ex As Exception
            ' Viewer or printer errors are shown to the user instead of being raised to the
            ' caller.
            MsgBox(ex.Message)
        Finally
            ' The viewer's source is cleared before the report is closed and disposed, so the
            ' shared Form_gozaresh does not keep a reference to a disposed document.
            If noe = "taki" Then Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep_fish.Close()
            rep_fish.Dispose()
        End Try

    End Sub
End Class
