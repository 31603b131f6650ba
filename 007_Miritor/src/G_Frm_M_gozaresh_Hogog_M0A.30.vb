' Builds and outputs a payroll slip for one row of DataGridView1, with every amount split across
' villages by their share of total population. print_fishTashim first formats the month's
' non-standard work entries. It then scans the row's columns to sort values into earnings and
' deductions and to derive the paid amount. It writes one block of report rows per village, each
' amount scaled by that village's share, then sets report parameters from the filter form
' G_Frm_M_gozaresh_Hogog01a, the database and the shared fields code_a to code_dy.
' AddCodeParameters adds those five codes to most queries, and the report is finally shown in a
' dialog or printed.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' row_count is the index of the grid row to output; its cell 0 holds the employee code and
    ''' cell 1 the name. A noe of "taki" previews the slip, and any other value prints it directly.
    ''' The year comes from the filter form's t1 text and the month from c1's zero-based
    ''' SelectedIndex plus one, so index 2 means month 3.
    ''' </summary>
    Private Sub print_fishTashim(ByVal row_count As Integer, ByVal noe As String)

        Dim dt_karfama As New DataTable
        ' Only villages with a positive population and sabt = 1 take part, and their Jamiyat
        ' values weight the whole split, so with none found nothing is produced.
        dt_karfama = objDbfunctions.FunQry("select name_dy , Jamiyat  from   dehyari where  Jamiyat>0  and  sabt=1 ", ClsFunction.DataType.DataTable)
        If dt_karfama.Rows.Count < 1 Then Exit Sub
        Dim bar_asas_moktasab As Decimal
        bar_asas_moktasab = 0
        Dim dataset_fish As New DataSet1
        Dim dt_noe As New DataTable
        ' dt_noe collects one row per work type: its display name, its kind and a formatted
        ' quantity in magdar.
        dt_noe.Columns.Add("name")
        dt_noe.Columns.Add("noe")
        dt_noe.Columns.Add("magdar")
        If DataGridView1.Rows.Count > 0 Then
            Dim dt_kardkard_radif_adi As DataTable
            dt_kardkard_radif_adi = New DataTable
            Dim da1 = New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            da1.SelectCommand.CommandType = CommandType.StoredProcedure
            da1.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            da1.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))
            da1.Fill(dt_kardkard_radif_adi)
            ' Keeps the month's work types other than normal work and drops olaviat 10. It also
            ' limits rows to the employment code typed in te1 and the current organisation codes.
            ' Val turns an empty or non-numeric te1 into 0.
            dt_kardkard_radif_adi.DefaultView.RowFilter = "  name_karkard<>'کارکرد عادی' and  code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            If dt_kardkard_radif_adi.DefaultView.Count > 0 Then

                For p = 0 To dt_kardkard_radif_adi.DefaultView.Count - 1
                    ' Column 9 of the procedure result gives the name and column 13 the kind; the
                    ' quantity starts at 0 and is filled in by the next loop.
                    dt_noe.Rows.Add(Trim(dt_kardkard_radif_adi.DefaultView(p).Item(9).ToString), Trim(dt_kardkard_radif_adi.DefaultView(p).Item(13).ToString), 0)
                Next
                ' A closing effective-work row follows the others; its quantity is later taken
                ' from the grid column with the same header text.
                dt_noe.Rows.Add("کارکرد موثر", "", 0)
            End If

        End If

        Dim Rep As New rep_fish_hogog1Tashim
        rep_set.seting(Rep)
        Dim dtmogarin, dtminoos As DataTable
        dtmogarin = New DataTable
        dtminoos = New DataTable
        dtmogarin.Columns.Add("name")
        dtmogarin.Columns.Add("magdar", GetType(Decimal))
        dtminoos.Columns.Add("name")
        dtminoos.Columns.Add("magdar", GetType(Decimal))
        If dt_noe.Rows.Count > 0 Then
            Dim dt_kardkard_radif_adi As New DataTable
            ' For each work type, the employee's monthly entries are read and their day, hour and
            ' minute values are joined into one text.
            For p = 0 To dt_noe.Rows.Count - 1

                Dim roz, saat, daghighe As Integer
                roz = 0
                saat = 0
                daghighe = 0
                Dim text_karkard As String = ""
                Dim da_karkard As SqlDataAdapter
                ' The Eid work entry is matched by exact name and every other type by substring,
                ' so a type name matches every entry whose name contains it.
                If Trim(dt_noe.Rows(p).Item(0).ToString) = "کارکرد عیدی" Then

                    da_karkard = New SqlDataAdapter(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=@code_p and name = @name and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", Fensaro.set_data.con)

                Else
                    da_karkard = New SqlDataAdapter(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=@code_p and name like N'%' + @name + N'%' and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", Fensaro.set_data.con)
                End If
                da_karkard.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
                da_karkard.SelectCommand.Parameters.AddWithValue("@name", Trim(dt_noe.Rows(p).Item(0).ToString))
                AddCodeParameters(da_karkard.SelectCommand)
                dt_kardkard_radif_adi = New DataTable
                da_karkard.Fill(dt_kardkard_radif_adi)
                If dt_kardkard_radif_adi.Rows.Count > 0 Then

                    ' Each result row is classified by the marker word its name contains: day or
                    ' case counts go to roz, hours to saat and minutes to daghighe. A later
                    ' matching row overwrites an earlier value instead of adding to it, and a name
                    ' holding several markers sets each of them.
                    For h = 0 To dt_kardkard_radif_adi.Rows.Count - 1
                        If InStr(dt_kardkard_radif_adi.Rows(h).Item(0).ToString, "روز") Then
                            roz = Val(dt_kardkard_radif_adi.Rows(h).Item(1).ToString)
                        End If
                        If InStr(dt_kardkard_radif_adi.Rows(h).Item(0).ToString, "مورد") Then
                            roz = Val(dt_kardkard_radif_adi.Rows(h).Item(1).ToString)
                        End If
                        If InStr(dt_kardkard_radif_adi.Rows(h).Item(0).ToString, "ساعت") Then
                            saat = Val(dt_kardkard_radif_adi.Rows(h).Item(1).ToString)
                        End If
                        If InStr(dt_kardkard_radif_adi.Rows(h).Item(0).ToString, "دقیقه") Then
                            daghighe = Val(dt_kardkard_radif_adi.Rows(h).Item(1).ToString)
                        End If
                    Next
                End If

                ' Worked example: roz 3, saat 2, daghighe 0 gives "3 _ 2 : 0"; roz 0 with 45
                ' minutes gives "0 : 45"; roz 5 alone gives "5". With all three at 0, no case
                ' applies and the text stays empty.
                If roz > 0 And (saat > 0 Or daghighe > 0) Then
                    text_karkard = roz.ToString & " _ " & saat.ToString & " : " & daghighe.ToString
                End If

                If roz = 0 And (saat > 0 Or daghighe > 0) Then
                    text_karkard = saat.ToString & " : " & daghighe.ToString
                End If
                If roz > 0 And (saat = 0 And daghighe = 0) Then
                    text_karkard = roz.ToString
                End If
                ' The quantity column now holds text, replacing the 0 placed when the row was
                ' created.
                dt_noe.Rows(p).Item(2) = text_karkard

            Next
        End If
        Dim moavage_ba_k As Double
        Dim payan_kar, fogoolade_karaei, moavage_cheq_daryafty As Double
        payan_kar = 0
        fogoolade_karaei = 0
        moavage_cheq_daryafty = 0
        Dim kol_tedad_jadval As Integer = 0
        moavage_ba_k = 0
        Dim tedad_jadval As Integer

        ' An exception ends the column scan, and no slip is produced for this row.
        Try

            ' Columns 0 and 1 hold code and name, so the scan starts at 2. Cells equal to Nothing
            ' are set to 0 in the grid itself, so the Val calls below and any later call for the
            ' same row see 0.
            For p = 2 To DataGridView1.Columns.Count - 1
                If DataGridView1.Rows(row_count).Cells(p).Value = Nothing Then
                    DataGridView1.Rows(row_count).Cells(p).Value = 0
                End If
                kol_tedad_jadval = p

                ' Only visible columns feed the earnings and deductions lists; the sum_daryafti
                ' check below also runs for hidden columns.
                If DataGridView1.Columns(p).Visible = True Then
                    If Trim(DataGridView1.Columns(p).Name) = "bime_mashmol" Then
                        ' The bime_mashmol and maliat_mashmol values go into neither list; they
                        ' become the MashmolBime and MashmolMaliyat report parameters.
                        moavage_cheq_daryafty = (Val(DataGridView1.Rows(row_count).Cells(p).Value.ToString))
                    End If
                    If Trim(DataGridView1.Columns(p).Name) = "maliat_mashmol" Then
                        moavage_ba_k = (Val(DataGridView1.Rows(row_count).Cells(p).Value.ToString))
                    End If
                    ' These four named columns are deductions whatever their first letter. As with
                    ' every list entry, a zero value is skipped and the header text becomes the
                    ' label on the slip.
                    If Trim(DataGridView1.Columns(p).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(p).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(p).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(p).Name) = "sum_moavage_k" Then
                        If Val(DataGridView1.Rows(row_count).Cells(p).Value.ToString) <> 0 Then

                            dtminoos.Rows.Add(Trim(DataGridView1.Columns(p).HeaderText), Val(DataGridView1.Rows(row_count).Cells(p).Value.ToString))

                        End If
                    End If

                    If Trim(DataGridView1.Columns(p).Name) = "sum_moavage" Then
                        If Val(DataGridView1.Rows(row_count).Cells(p).Value.ToString) <> 0 Then
                            dtmogarin.Rows.Add(Trim(DataGridView1.Columns(p).HeaderText), Val(DataGridView1.Rows(row_count).Cells(p).Value.ToString))
                        End If
                    End If

                    ' Other columns are classified by the first character of their name: M for
                    ' earnings, o or v for deductions. Any other prefix is not listed.
                    Select Case Mid(Trim(DataGridView1.Columns(p).Name), 1, 1)
                        Case "M"

                            If Val(DataGridView1.Rows(row_count).Cells(p).Value.ToString) <> 0 Then
                                If Trim(DataGridView1.Columns(p).HeaderText) <> "کارکرد موثر" Then
                                    ' When chappayankarvakarayijodaa is set, the end-of-work and
                                    ' efficiency bonus columns stay out of the earnings list.
                                    ' Their values are held so they can be taken out of the paid
                                    ' amount.
                                    If Trim(DataGridView1.Columns(p).HeaderText) = "پایان کار" And chappayankarvakarayijodaa Then
                                        payan_kar = (Val(DataGridView1.Rows(row_count).Cells(p).Value.ToString))

                                    ElseIf Trim(DataGridView1.Columns(p).HeaderText) = "فوق العاده کارایی" And chappayankarvakarayijodaa Then
                                        fogoolade_karaei = (Val(DataGridView1.Rows(row_count).Cells(p).Value.ToString))

                                    Else

                                        dtmogarin.Rows.Add(Trim(DataGridView1.Columns(p).HeaderText), Val(DataGridView1.Rows(row_count).Cells(p).Value.ToString))
                                    End If
                                Else
                                    ' The effective-work column is not an earning; its value
                                    ' becomes the quantity of the matching dt_noe row, overwriting
                                    ' any text set earlier.
                                    If dt_noe.Rows.Count > 0 Then
                                        For j = 0 To dt_noe.Rows.Count - 1
                                            If Trim(dt_noe.Rows(j).Item(0).ToString) = "کارکرد موثر" Then
                                                dt_noe.Rows(j).Item(2) = Val(DataGridView1.Rows(row_count).Cells(p).Value.ToString)
                                            End If
                                        Next
                                    End If
                                End If
                            End If
                        Case "o", "v"

                            If Val(DataGridView1.Rows(row_count).Cells(p).Value.ToString) <> 0 Then
                                dtminoos.Rows.Add(Trim(DataGridView1.Columns(p).HeaderText), Val(DataGridView1.Rows(row_count).Cells(p).Value.ToString))
                            End If
                    End Select

                End If
                If Trim(DataGridView1.Columns(p).Name) = "sum_daryafti" Then
                    ' The paid amount is the sum_daryafti value minus the two held bonus values.
                    ' The bonuses are read as the scan reaches them, so they are subtracted only
                    ' if their columns come before sum_daryafti. Example: 12,000,000 with held
                    ' bonuses of 1,500,000 and 500,000 gives 10,000,000.
                    bar_asas_moktasab = New Decimal(Val(DataGridView1.Rows(row_count).Cells(p).Value.ToString) - fogoolade_karaei - payan_kar)

                End If


            Next
        Catch ex As Exception
            MsgBox(ex.Message)
            ' This path returns before the output step, so the report is released here.
            Rep.Close()
            Rep.Dispose()
            Exit Sub
        End Try
        '================tashim ghanatadkhil bad riz mogarin ha
        tedad_jadval = 0
        ' tedad_jadval is the length of the longer of the earnings and deductions lists. Both
        ' lists share rows side by side, so this is the number of report rows each village needs.
        If dtmogarin.Rows.Count > tedad_jadval Then
            tedad_jadval = dtmogarin.Rows.Count
        End If
        If dtminoos.Rows.Count > tedad_jadval Then
            tedad_jadval = dtminoos.Rows.Count
        End If
        If tedad_jadval > 0 Then
            Dim kol_tedad_dehia As Double = 0
            For tajm As Integer = 0 To dt_karfama.Rows.Count - 1
                kol_tedad_dehia = kol_tedad_dehia + Val(dt_karfama.Rows(tajm)("Jamiyat").ToString.Trim)
            Next
            ' Total population is the sum of all weights; a zero total ends the method without
            ' output.
            If kol_tedad_dehia = 0 Then Exit Sub

            For k = 0 To dt_karfama.Rows.Count - 1

                ' tedad_rec_fish is the row count before this village's block, which is the offset
                ' at which its earnings and deductions are written.
                Dim tedad_rec_fish As Integer = 0
                If dataset_fish.Tables("fish_hogog").Rows.Count > 0 Then
                    tedad_rec_fish = dataset_fish.Tables("fish_hogog").Rows.Count
                End If
                For tedad_jadvaltemp As Integer = 0 To tedad_jadval - 1

                    ' Every row of the block carries the village's share of the paid amount and
                    ' its village label. Example: villages of 300 and 100 with a paid amount of
                    ' 8,000,000 get 6,000,000 and 2,000,000.
                    dataset_fish.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0, "", "", (Val(dt_karfama.Rows(k)("Jamiyat").ToString.Trim) * (bar_asas_moktasab)) / kol_tedad_dehia, "", 0, 0, "دهیاری " & dt_karfama.Rows(k)("name_dy").ToString.Trim)
                Next

                If dtmogarin.Rows.Count > 0 Then
                    For j = 0 To dtmogarin.Rows.Count - 1
                        ' Earnings fill label and amount columns 2 and 3 of the block's first
                        ' rows, scaled by the same share; in the example above, an earning of
                        ' 1,000,000 becomes 750,000 and 250,000.
                        dataset_fish.Tables("fish_hogog").Rows(j + tedad_rec_fish).Item(2) = dtmogarin.Rows(j).Item(0)
                        dataset_fish.Tables("fish_hogog").Rows(j + tedad_rec_fish).Item(3) = (Val(dt_karfama.Rows(k)("Jamiyat").ToString.Trim) * Val(dtmogarin.Rows(j).Item(1))) / kol_tedad_dehia
                    Next
                End If

                If dtminoos.Rows.Count > 0 Then
                    For j = 0 To dtminoos.Rows.Count - 1
                        ' Deductions fill columns 4 and 5 of the same rows from the top. Where one
                        ' list is shorter, its remaining cells keep the blank and 0 given at
                        ' creation.
                        dataset_fish.Tables("fish_hogog").Rows(j + tedad_rec_fish).Item(4) = dtminoos.Rows(j).Item(0)
                        dataset_fish.Tables("fish_hogog").Rows(j + tedad_rec_fish).Item(5) = (Val(dt_karfama.Rows(k)("Jamiyat").ToString.Trim) * Val(dtminoos.Rows(j).Item(1))) / kol_tedad_dehia
                    Next
                End If

            Next

        End If
        Dim dt_etlate_persnel As DataTable
        ' The employee's picture row is loaded into the dataset's p_etlate_persnel table for the
        ' report. If this query fails, the slip is still produced without it.
        Dim da_etlate_persnel As New SqlDataAdapter("select pic,code_p from    p_etlate_persnel where code_p=@code_p    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", Fensaro.set_data.con)
        da_etlate_persnel.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        da_etlate_persnel.SelectCommand.Parameters.AddWithValue("@code_a", code_a & "")
        da_etlate_persnel.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh & "")
        da_etlate_persnel.SelectCommand.Parameters.AddWithValue("@code_b", code_b & "")
        da_etlate_persnel.SelectCommand.Parameters.AddWithValue("@code_da", code_da & "")
        da_etlate_persnel.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy & "")
        dt_etlate_persnel = New DataTable
        Try

            da_etlate_persnel.Fill(dataset_fish.Tables("p_etlate_persnel"))
        Catch ex As Exception

        End Try

        If dataset_fish.Tables("fish_hogog").Rows.Count > 0 Then
            ' Column 6 of every slip row, across all village blocks, receives the employee code.
            For j = 0 To dataset_fish.Tables("fish_hogog").Rows.Count - 1
                dataset_fish.Tables("fish_hogog").Rows(j).Item(6) = Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)

            Next
        End If
        Dim mandeh_hesab_ghabli As Double
        Rep.SetDataSource(dataset_fish)
        Rep.SetParameterValue("MashmolBime", moavage_cheq_daryafty)
        Rep.SetParameterValue("MashmolMaliyat", moavage_ba_k)
        Dim dtmab_karmoz As New DataTable
        mandeh_hesab_ghabli = 0
        Try
            ' The previous balance is shown only when the company settings have
            ' NomayeshMandeDarphish = '1'. It is the sum of mab_bas minus mab_bad over sanad2
            ' entries for the employee's account codes from p_ep_hasab, using the first row of
            ' each lookup. dtmab_karmoz is reused for all three results, and if any step returns
            ' no row or fails, the balance stays 0.
            dtmab_karmoz = objDbfunctions.FunQry_sys("select NomayeshMandeDarphish from  shercat where NomayeshMandeDarphish='1' ", ClsFunction.DataType.DataTable)
            If dtmab_karmoz.Rows.Count > 0 Then

                Dim da_hesab As New SqlDataAdapter("select code_ghp,code_khp,code_mhp,code_thp,code_t2hp,code_V1hp,code_V2hp from  p_ep_hasab where code_p=@code_p    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", Fensaro.set_data.con)
                da_hesab.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
                AddCodeParameters(da_hesab.SelectCommand)
                dtmab_karmoz = New DataTable
                da_hesab.Fill(dtmab_karmoz)
                If dtmab_karmoz.Rows.Count > 0 Then

                    Dim da_sanad As New SqlDataAdapter("select sum(mab_bas-mab_bad) from sanad2  where code_g=@code_g    and code_k=@code_k    and code_m=@code_m    and code_t=@code_t    and code_t2=@code_t2    and code_goroh=@code_goroh    and code_zirgoroh=@code_zirgoroh    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", Fensaro.set_data.con)
                    da_sanad.SelectCommand.Parameters.AddWithValue("@code_g", Trim(dtmab_karmoz.Rows(0).Item(0).ToString))
                    da_sanad.SelectCommand.Parameters.AddWithValue("@code_k", Trim(dtmab_karmoz.Rows(0).Item(1).ToString))
                    da_sanad.SelectCommand.Parameters.AddWithValue("@code_m", Trim(dtmab_karmoz.Rows(0).Item(2).ToString))
                    da_sanad.SelectCommand.Parameters.AddWithValue("@code_t", Trim(dtmab_karmoz.Rows(0).Item(3).ToString))
                    da_sanad.SelectCommand.Parameters.AddWithValue("@code_t2", Trim(dtmab_karmoz.Rows(0).Item(4).ToString))
                    da_sanad.SelectCommand.Parameters.AddWithValue("@code_goroh", Trim(dtmab_karmoz.Rows(0).Item(5).ToString))
                    da_sanad.SelectCommand.Parameters.AddWithValue("@code_zirgoroh", Trim(dtmab_karmoz.Rows(0).Item(6).ToString))
                    AddCodeParameters(da_sanad.SelectCommand)
                    dtmab_karmoz = New DataTable
                    da_sanad.Fill(dtmab_karmoz)
                    If dtmab_karmoz.Rows.Count > 0 Then
                        mandeh_hesab_ghabli = Val(dtmab_karmoz.Rows(0).Item(0).ToString)
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
        Rep.SetParameterValue("mabmande", mandeh_hesab_ghabli)
        Rep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        ' The month number is turned into its name by set_name_mah.
        Rep.SetParameterValue("mah", Trim(DateFunction.set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
        Rep.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
        ' With NoeMali 3, the company line is the village label plus the TDeh text; otherwise it
        ' is the shared company name.
        If NoeMali = 3 Then
            Rep.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            Rep.SetParameterValue("shercat", Trim(name_shercat))
        End If
        ' A checked CheckBx2 leaves the date empty; otherwise the remote date is converted by
        ' tabdil.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked Then
            Rep.SetParameterValue("tarikh", "")
        Else
            Rep.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If
        Dim shomare_hesab As String
        Dim dtkarmozd As DataTable
        Rep.SetParameterValue("mablag_pardakhty", bar_asas_moktasab)
        ' Finds the employee's personal account number in force for the month. Among rows of that
        ' account type, only those carrying the latest tarikh_ejra not after the first of the
        ' month qualify. The first such row's number is used, and no row gives an empty number.
        Dim da_bank As New SqlDataAdapter(" select shomare_hesab from p_ep_bank_show where   NoeHesab=N'حساب شخص'  and   tarikh_ejra<=@tarikh_ejra  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and tarikh_ejra in ( select max(tarikh_ejra) from p_ep_bank_show where  NoeHesab=N'حساب شخص'  and   tarikh_ejra<=@tarikh_ejra and code_p=@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  )and code_p=@code_p", Fensaro.set_data.con)
        ' The date is the first day of the selected month, padded to two digits. For example,
        ' "1402" with index 2 gives "1402/03/01".
        da_bank.SelectCommand.Parameters.AddWithValue("@tarikh_ejra", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString("00") & "/01")
        da_bank.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        AddCodeParameters(da_bank.SelectCommand)
        dtkarmozd = New DataTable
        da_bank.Fill(dtkarmozd)
        shomare_hesab = ""
        If dtkarmozd.Rows.Count > 0 Then
            shomare_hesab = Trim(dtkarmozd.Rows(0).Item(0).ToString)
        End If
        Dim mablg_baahoroof As String
        mablg_baahoroof = ""

        Try
            ' tabdel_harf spells out the paid amount in words; if it fails, the words stay empty
            ' and the description is still built.
            mablg_baahoroof = tabdel_harf((bar_asas_moktasab).ToString)
        Catch ex As Exception

        End Try
        Rep.SetParameterValue("mablag_pardakhty_ba_horof", mablg_baahoroof)
        ' One particular company name gets a description with only the account number. All others
        ' get a sentence with the amount in words, the month name, the year and the account
        ' number.
        If name_shercat = "شهرداری قصابه" Then
            Rep.SetParameterValue("sharh", "شماره حساب " & shomare_hesab & " ")
        Else
            Rep.SetParameterValue("sharh", "مبلغ " & mablg_baahoroof & " حقوق مزایای ماه " & set_name_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1) & " سال" & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "به شماره حساب" & shomare_hesab & " واریز شد")
        End If

        Rep.SetParameterValue("code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        Rep.SetParameterValue("name_p", Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString))
        ' NoeNarafzar and Noe pass form choices to the report: a checked CheckBx1 gives "3"
        ' instead of "1", and C2 index 2 gives the arrears slip title.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked Then
            Rep.SetParameterValue("NoeNarafzar", "3")
        Else
            Rep.SetParameterValue("NoeNarafzar", "1")
        End If

        If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
            Rep.SetParameterValue("Noe", "فیش معوقه حقوق ماه")
        Else
            Rep.SetParameterValue("Noe", "فیش حقوق ماه")
        End If

        Try
            If noe = "taki" Then

                Form_gozaresh.CrystalReportViewer1.ReportSource = Rep
                Form_gozaresh.ShowDialog()
            Else
                ' Prints one uncollated copy of pages 1 to 1000.
                Rep.PrintToPrinter(1, False, 1, 1000)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The shared preview form is detached from the report before it is closed and
            ' disposed. Both happen whether output succeeded or failed.
            If noe = "taki" Then Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            Rep.Close()
            Rep.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Adds the five organisation code parameters shared by most queries. Concatenating "" turns a
    ''' Nothing code into an empty string. Each name is added unconditionally, so a second call on
    ''' the same command would add duplicates.
    ''' </summary>
    Private Sub AddCodeParameters(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
    End Sub
End Class
