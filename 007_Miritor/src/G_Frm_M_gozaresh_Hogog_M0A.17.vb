' Builds and outputs one person's monthly pay slip for the DataGridView1 row at index row_count.
' It uses the year, month and employment code chosen on G_Frm_M_gozaresh_Hogog01a, and every query
' is restricted by the code_a, code_sh, code_b, code_da and code_dy scope fields. print_fishA5
' first gathers work quantities from p_Ev_Etelaate_Mahane, then walks the grid columns sorting
' nonzero amounts into two lists, and lays the three lists side by side in the fish_hogog table of
' a DataSet1. It then adds the person's picture row, an optional account balance from sanad2, a
' bank account number and scalar parameters to an rep_fish_hogog1A5 report. Finally it shows the
' report in Form_gozaresh or sends it to the printer, and closes and disposes it in both cases.
Imports System.Data.SqlClient

Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' row_count is the index of the grid row to print, not a count. noe equal to "taki" shows the
    ''' report on screen and any other value prints it. Daemi replaces the estakhdam caption with a
    ''' fixed literal. Grid column 0 must hold code_p and column 1 the person's name, with amount
    ''' columns from index 2 onward.
    ''' </summary>
    Private Sub print_fishA5(ByVal row_count As Integer, ByVal noe As String, ByVal Daemi As Boolean)

        ' Net amount printed as mablag_pardakhty. It is set only when a sum_daryafti column is
        ' reached, so it stays 0 if the grid has none.
        Dim jam_h_karkard_amal As Decimal = 0
        Dim ds_fish_hogog As New DataSet1
        ' Work quantity list: name is the base item name, noe is "k" for queried items, and magdar
        ' becomes a formatted string such as "3 _ 2 : 30", or the grid value for the placeholder
        ' row.
        Dim dt_meghdar_ezafi As New DataTable
        dt_meghdar_ezafi.Columns.Add("name")
        dt_meghdar_ezafi.Columns.Add("noe")
        dt_meghdar_ezafi.Columns.Add("magdar")
        If Me.DataGridView1.Rows.Count > 0 Then
            Dim dt0 As New DataTable
            Dim ad0 As New SqlClient.SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            ' Selects the distinct item names with a positive magdar for this person and month.
            ' The month is SelectedIndex + 1, so index 0 means month 1. This runs only when the
            ' grid has rows.
            dt0 = objDbfunctions.FunQry(" select distinct name from p_Ev_Etelaate_Mahane where  magdar>0  and  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Trim(Me.DataGridView1.Rows(row_count).Cells(0).Value.ToString).Replace("'", "''") & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            If dt0.DefaultView.Count > 0 Then
                For i = 0 To dt0.DefaultView.Count - 1
                    ' Stripping the day and hour markers, dashes and underscores lets a day item
                    ' and an hour item with the same stem yield the same base name. Each such copy
                    ' still becomes its own row.
                    dt_meghdar_ezafi.Rows.Add(Trim(dt0.DefaultView(i).Item(0).ToString).Replace("روز", "").Replace("ساعت", "").Replace("-", "").Replace("_", ""), "k", 0)
                Next
                ' Placeholder row that the grid column headed "کارکرد موثر" fills later. It is
                ' added only when at least one item was found.
                dt_meghdar_ezafi.Rows.Add("کارکرد موثر", "", 0)
            End If
        End If

        Dim rep_hogog As New rep_fish_hogog1A5
        rep_set.seting(rep_hogog)

        ' Middle list (slip items 2-3) and right-hand list (items 4-5), each holding a header text
        ' and a Decimal amount.
        Dim dt_sum_moavage As New System.Data.DataTable
        Dim dt_sum_moavage_k As New System.Data.DataTable
        dt_sum_moavage.Columns.Add("name")
        dt_sum_moavage.Columns.Add("magdar", GetType(Decimal))
        dt_sum_moavage_k.Columns.Add("name")
        dt_sum_moavage_k.Columns.Add("magdar", GetType(Decimal))


        If dt_meghdar_ezafi.Rows.Count > 0 Then
            Dim dt_k_ezafi As New DataTable
            For j = 0 To dt_meghdar_ezafi.Rows.Count - 1
                Dim ameleV_jam_dr_ha As Integer = 0
                Dim ameleV_jam_sa_ha As Integer = 0
                Dim ameleV_jam_me_ha As Integer = 0
                Dim str_k_ezafi As String = ""

                ' "کارکرد عیدی" is matched exactly. Every other base name uses LIKE containment,
                ' so it pulls in every stored name containing it. Both queries keep only rows
                ' whose noe contains k.
                If Trim(dt_meghdar_ezafi.Rows(j).Item(0).ToString) = "کارکرد عیدی" Then
                    dt_k_ezafi = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  magdar>0  and  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Trim(Me.DataGridView1.Rows(row_count).Cells(0).Value.ToString).Replace("'", "''") & "' and name = '" & Trim(dt_meghdar_ezafi.Rows(j).Item(0).ToString).Replace("'", "''") & "' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                Else
                    dt_k_ezafi = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where magdar>0  and  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Trim(Me.DataGridView1.Rows(row_count).Cells(0).Value.ToString).Replace("'", "''") & "' and name like N'%" & Trim(dt_meghdar_ezafi.Rows(j).Item(0).ToString).Replace("'", "''") & "%' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                End If
                If dt_k_ezafi.Rows.Count > 0 Then
                    ' Each fetched name is classified by the marker it contains: "روز" or "مورد"
                    ' sets the day part, "ساعت" the hour part and "دقیقه" the minute part. Values
                    ' are assigned, not added, so a later matching row replaces an earlier one.
                    For u = 0 To dt_k_ezafi.Rows.Count - 1
                        If InStr(dt_k_ezafi.Rows(u).Item(0).ToString, "روز") <> 0 Then
                            ameleV_jam_dr_ha = Val(dt_k_ezafi.Rows(u).Item(1).ToString)
                        End If
                        If InStr(dt_k_ezafi.Rows(u).Item(0).ToString, "مورد") <> 0 Then
                            ameleV_jam_dr_ha = Val(dt_k_ezafi.Rows(u).Item(1).ToString)
                        End If
                        If InStr(dt_k_ezafi.Rows(u).Item(0).ToString, "ساعت") <> 0 Then
                            ameleV_jam_sa_ha = Val(dt_k_ezafi.Rows(u).Item(1).ToString)
                        End If
                        If InStr(dt_k_ezafi.Rows(u).Item(0).ToString, "دقیقه") <> 0 Then
                            ameleV_jam_me_ha = Val(dt_k_ezafi.Rows(u).Item(1).ToString)
                        End If
                    Next
                End If
                ' Formats the three parts. Day 3, hour 2, minute 30 gives "3 _ 2 : 30". Day 0,
                ' hour 4, minute 0 gives "4 : 0". Day 5 with no hour or minute gives "5". All zero
                ' leaves an empty string.
                If ameleV_jam_dr_ha > 0 And (ameleV_jam_sa_ha > 0 Or ameleV_jam_me_ha > 0) Then
                    str_k_ezafi = ameleV_jam_dr_ha.ToString & " _ " & ameleV_jam_sa_ha.ToString & " : " & ameleV_jam_me_ha.ToString
                End If
                If ameleV_jam_dr_ha = 0 And (ameleV_jam_sa_ha > 0 Or ameleV_jam_me_ha > 0) Then
                    str_k_ezafi = ameleV_jam_sa_ha.ToString & " : " & ameleV_jam_me_ha.ToString
                End If
                If ameleV_jam_dr_ha > 0 And (ameleV_jam_sa_ha = 0 And ameleV_jam_me_ha = 0) Then
                    str_k_ezafi = ameleV_jam_dr_ha.ToString
                End If
                ' For the "کارکرد موثر" placeholder, this string is replaced later by the grid
                ' value if a column with that header is visible and nonzero.
                dt_meghdar_ezafi.Rows(j).Item(2) = str_k_ezafi
            Next
        End If

        Dim karkard_amal As Double = 0
        Dim mablag_karanee As Double = 0
        Dim CodeMeghdar As Integer = 0
        ' bime and maliat are taken from the visible bime_mashmol and maliat_mashmol columns and
        ' passed as MashmolBime and MashmolMaliyat. They stay 0 when those columns are hidden or
        ' absent.
        Dim bime As Double = 0
        Dim maliat As Double = 0
        Try
            ' Columns 0 and 1 are skipped because they hold code_p and the name. Any exception
            ' inside the loop ends it silently, keeping whatever was collected from earlier
            ' columns.
            For CodeMeghdar = 2 To Me.DataGridView1.Columns.Count - 1
                ' Empty cells are written back to the grid as 0, so the grid itself changes and
                ' later Val calls read a number.
                If IsDBNull(Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value) OrElse Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value = Nothing Then
                    Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value = 0
                End If

                ' Hidden columns are left out of both lists and out of bime and maliat.
                ' sum_daryafti below is read whether or not it is visible.
                If Me.DataGridView1.Columns(CodeMeghdar).Visible Then
                    If Trim(Me.DataGridView1.Columns(CodeMeghdar).Name) = "bime_mashmol" Then
                        bime = Val(Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value.ToString)
                    End If
                    If Trim(Me.DataGridView1.Columns(CodeMeghdar).Name) = "maliat_mashmol" Then
                        maliat = Val(Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value.ToString)
                    End If
                    ' These four named columns go to the right-hand list when nonzero, labelled by
                    ' their header text.
                    If Trim(Me.DataGridView1.Columns(CodeMeghdar).Name) = "mablag_maliat" Or _
                        Trim(Me.DataGridView1.Columns(CodeMeghdar).Name) = "sum_mablag_maliat_gamli" Or _
                        Trim(Me.DataGridView1.Columns(CodeMeghdar).Name) = "mogarrymahaval" Or _
                            Trim(Me.DataGridView1.Columns(CodeMeghdar).Name) = "sum_moavage_k" Then
                        If Val(Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value.ToString) <> 0 Then
                            dt_sum_moavage_k.Rows.Add(Trim(Me.DataGridView1.Columns(CodeMeghdar).HeaderText), Val(Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value.ToString))
                        End If
                    End If
                    If Trim(Me.DataGridView1.Columns(CodeMeghdar).Name) = "sum_moavage" Then
                        If Val(Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value.ToString) <> 0 Then
                            dt_sum_moavage.Rows.Add(Trim(Me.DataGridView1.Columns(CodeMeghdar).HeaderText), Val(Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value.ToString))
                        End If
                    End If

                    ' Columns are routed by the first character of their name: "M" goes to the
                    ' middle list, "o" or "v" to the right-hand list. Other prefixes are used only
                    ' by the name checks above.
                    Select Case Mid(Trim(Me.DataGridView1.Columns(CodeMeghdar).Name), 1, 1)
                        Case "M"
                            If Val(Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value.ToString) <> 0 Then
                                ' When chappayankarvakarayijodaa is True, the "پایان کار" and "فوق
                                ' العاده کارایی" amounts are kept out of the list and held for
                                ' subtraction at sum_daryafti. When it is False, they are listed
                                ' like any other M column and nothing is subtracted.
                                If Trim(Me.DataGridView1.Columns(CodeMeghdar).HeaderText) <> "کارکرد موثر" Then
                                    If Trim(Me.DataGridView1.Columns(CodeMeghdar).HeaderText) = "پایان کار" And chappayankarvakarayijodaa = True Then
                                        karkard_amal = Val(Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value.ToString)
                                    ElseIf Trim(Me.DataGridView1.Columns(CodeMeghdar).HeaderText) = "فوق العاده کارایی" And chappayankarvakarayijodaa = True Then
                                        mablag_karanee = Val(Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value.ToString)
                                    Else
                                        dt_sum_moavage.Rows.Add(Trim(Me.DataGridView1.Columns(CodeMeghdar).HeaderText), Val(Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value.ToString))
                                    End If
                                Else
                                    ' The column headed "کارکرد موثر" is not listed as an amount.
                                    ' Its value goes into the placeholder row of the quantity list
                                    ' instead, replacing the formatted string.
                                    If dt_meghdar_ezafi.Rows.Count > 0 Then
                                        For u = 0 To dt_meghdar_ezafi.Rows.Count - 1
                                            If Trim(dt_meghdar_ezafi.Rows(u).Item(0).ToString) = "کارکرد موثر" Then
                                                dt_meghdar_ezafi.Rows(u).Item(2) = Val(Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value.ToString)
                                            End If
                                        Next
                                    End If
                                End If
                            End If
                        Case "o", "v"
                            If Val(Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value.ToString) <> 0 Then
                                dt_sum_moavage_k.Rows.Add(Trim(Me.DataGridView1.Columns(CodeMeghdar).HeaderText), Val(Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value.ToString))
                            End If
                    End Select


                End If

                If Trim(Me.DataGridView1.Columns(CodeMeghdar).Name) = "sum_daryafti" Then
                    ' Example: sum_daryafti 10,000,000 with mablag_karanee 1,500,000 and
                    ' karkard_amal 500,000 gives 8,000,000. Only amounts captured from columns
                    ' before sum_daryafti in column order are subtracted, so reordering columns
                    ' changes this result.
                    jam_h_karkard_amal = Val(Me.DataGridView1.Rows(row_count).Cells(CodeMeghdar).Value.ToString) - mablag_karanee - karkard_amal
                End If

            Next
        Catch ex As Exception
        End Try

        ' The slip has as many rows as the longest of the three lists. For example, 3 quantity
        ' rows, 5 middle and 2 right-hand give 5 rows. The shorter lists leave "" and 0 in their
        ' cells beyond their own length.
        Dim tedad_radif As Integer = 0
        If dt_meghdar_ezafi.Rows.Count > 0 Then
            tedad_radif = dt_meghdar_ezafi.Rows.Count
        End If
        If dt_sum_moavage.Rows.Count > tedad_radif Then
            tedad_radif = dt_sum_moavage.Rows.Count
        End If
        If dt_sum_moavage_k.Rows.Count > tedad_radif Then
            tedad_radif = dt_sum_moavage_k.Rows.Count
        End If
        If tedad_radif > 0 Then
            For j = 0 To tedad_radif - 1
                ' Each row starts as "", "", "", 0, "", 0 for the pairs at items 0-1, 2-3 and 4-5.
                ' Item 6 is filled after the picture query.
                ds_fish_hogog.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0)
            Next
            If dt_meghdar_ezafi.Rows.Count > 0 Then
                For i = 0 To dt_meghdar_ezafi.Rows.Count - 1
                    ds_fish_hogog.Tables("fish_hogog").Rows(i).Item(0) = dt_meghdar_ezafi.Rows(i).Item(0)
                    ds_fish_hogog.Tables("fish_hogog").Rows(i).Item(1) = dt_meghdar_ezafi.Rows(i).Item(2)
                Next
            End If
            If dt_sum_moavage.Rows.Count > 0 Then
                For i = 0 To dt_sum_moavage.Rows.Count - 1
                    ds_fish_hogog.Tables("fish_hogog").Rows(i).Item(2) = dt_sum_moavage.Rows(i).Item(0)
                    ds_fish_hogog.Tables("fish_hogog").Rows(i).Item(3) = dt_sum_moavage.Rows(i).Item(1)
                Next
            End If
            If dt_sum_moavage_k.Rows.Count > 0 Then
                For i = 0 To dt_sum_moavage_k.Rows.Count - 1
                    ds_fish_hogog.Tables("fish_hogog").Rows(i).Item(4) = dt_sum_moavage_k.Rows(i).Item(0)
                    ds_fish_hogog.Tables("fish_hogog").Rows(i).Item(5) = dt_sum_moavage_k.Rows(i).Item(1)
                Next
            End If
        End If

        ' Parameterized query that loads pic and code_p into the dataset's p_etlate_persnel table.
        ' Scope codes that are Nothing are passed as empty strings. A failed fill is ignored and
        ' the slip is output without that row.
        Dim ad As New System.Data.SqlClient.SqlDataAdapter("select pic,code_p from    p_etlate_persnel where code_p=@code_p    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", Fensaro.set_data.con)
        ad.SelectCommand.Parameters.AddWithValue("@code_p", Trim(Me.DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        ad.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
        ad.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        ad.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
        ad.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
        ad.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        Dim dt As New System.Data.DataTable
        Try

            ad.Fill(ds_fish_hogog.Tables("p_etlate_persnel"))
        Catch
        End Try

        If ds_fish_hogog.Tables("fish_hogog").Rows.Count > 0 Then
            For i = 0 To ds_fish_hogog.Tables("fish_hogog").Rows.Count - 1
                ' Every slip row gets the same code_p that the picture query used.
                ds_fish_hogog.Tables("fish_hogog").Rows(i).Item(6) = Trim(Me.DataGridView1.Rows(row_count).Cells(0).Value.ToString)

            Next
        End If

        ' The data source is bound before any SetParameterValue call.
        rep_hogog.SetDataSource(ds_fish_hogog)
        rep_hogog.SetParameterValue("MashmolBime", bime)
        rep_hogog.SetParameterValue("MashmolMaliyat", maliat)

        Dim dt_agar_mabmande_serpar As New System.Data.DataTable
        Dim Mabmande As Double = 0
        Try
            ' The balance is looked up only when shercat has a row with NomayeshMandeDarphish '1'.
            ' The person's seven account codes from p_ep_hasab then select sanad2 rows, and
            ' mabmande is the sum of mab_bas minus mab_bad. If no sanad2 row matches, SUM returns
            ' NULL, which Val reads as 0. Any error also leaves 0.
            dt_agar_mabmande_serpar = objDbfunctions.FunQry_sys("select NomayeshMandeDarphish from  shercat where NomayeshMandeDarphish='1' ", DataType.DataTable)
            If dt_agar_mabmande_serpar.Rows.Count > 0 Then
                dt_agar_mabmande_serpar = objDbfunctions.FunQry("select code_ghp,code_khp,code_mhp,code_thp,code_t2hp,code_V1hp,code_V2hp from  p_ep_hasab where code_p='" & _
                                                                Trim(Me.DataGridView1.Rows(row_count).Cells(0).Value.ToString).Replace("'", "''") & "'    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
                If dt_agar_mabmande_serpar.Rows.Count > 0 Then
                    dt_agar_mabmande_serpar = objDbfunctions.FunQry("select sum(mab_bas-mab_bad) from sanad2  where code_g='" & _
                                                                    Trim(dt_agar_mabmande_serpar.Rows(0).Item(0).ToString).Replace("'", "''") & "'    and code_k='" & _
                                                                    Trim(dt_agar_mabmande_serpar.Rows(0).Item(1).ToString).Replace("'", "''") & "'    and code_m='" & _
                                                                    Trim(dt_agar_mabmande_serpar.Rows(0).Item(2).ToString).Replace("'", "''") & "'    and code_t='" & _
                                                                    Trim(dt_agar_mabmande_serpar.Rows(0).Item(3).ToString).Replace("'", "''") & "'    and code_t2='" & _
                                                                    Trim(dt_agar_mabmande_serpar.Rows(0).Item(4).ToString).Replace("'", "''") & "'    and code_goroh='" & _
                                                                    Trim(dt_agar_mabmande_serpar.Rows(0).Item(5).ToString).Replace("'", "''") & "'    and code_zirgoroh='" & _
                                                                    Trim(dt_agar_mabmande_serpar.Rows(0).Item(6).ToString).Replace("'", "''") & "'    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
                    If dt_agar_mabmande_serpar.Rows.Count > 0 Then
                        Mabmande = Val(dt_agar_mabmande_serpar.Rows(0).Item(0).ToString)
                    End If
                End If
            End If
        Catch
        End Try
        rep_hogog.SetParameterValue("mabmande", Mabmande)

        rep_hogog.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        rep_hogog.SetParameterValue("mah", Trim(DateFunction.set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
        ' With Daemi the caption is a fixed literal; otherwise it is the te2 text.
        If Daemi = True Then
            rep_hogog.SetParameterValue("estakhdam", "کارکنان دائمی")
        Else
            rep_hogog.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
        End If
        ' When NoeMali is 3, the shercat caption is a literal prefix plus the TDeh text instead of
        ' name_shercat.
        If NoeMali = 3 Then
            rep_hogog.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))

        Else
            rep_hogog.SetParameterValue("shercat", Trim(name_shercat))

        End If
        ' With CheckBx2 checked, tarikh is blank. Otherwise it is the dRemoteDate day converted by
        ' MiladiToShamsi.tabdil.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            rep_hogog.SetParameterValue("tarikh", "")
        Else
            rep_hogog.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If

        rep_hogog.SetParameterValue("mablag_pardakhty", jam_h_karkard_amal)

        ' Picks shomare_hesab from the latest p_ep_bank_show row for this person whose tarikh_ejra
        ' is not after the first day of the chosen month. The inner MAX finds that date, the outer
        ' query returns the rows carrying it, and only the first row is used.
        Dim ad_bank As New System.Data.SqlClient.SqlDataAdapter(" select shomare_hesab from p_ep_bank_show where tarikh_ejra<=@tarikh  and code_a=@code_a  and code_sh=@code_sh" & _
     " and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and tarikh_ejra in ( select max(tarikh_ejra) from p_ep_bank_show where tarikh_ejra<=@tarikh and code_p=@code_p  and code_a=@code_a  and code_sh=@code_sh" & _
     " and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  )and code_p=@code_p", Fensaro.set_data.con)
        ' @tarikh is built from the year, a zero-padded month and "01". For example, SelectedIndex
        ' 6 gives month "07", so a month below 10 still takes two characters.
        ad_bank.SelectCommand.Parameters.AddWithValue("@tarikh", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString("00") & "/01")
        ad_bank.SelectCommand.Parameters.AddWithValue("@code_p", Trim(Me.DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        ad_bank.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
        ad_bank.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        ad_bank.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
        ad_bank.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
        ad_bank.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        Dim dt_shomar_hesab_etelaat_bank As New System.Data.DataTable
        Try
            ad_bank.Fill(dt_shomar_hesab_etelaat_bank)
        Catch
        End Try
        Dim shomar_hesab As String = ""

        If dt_shomar_hesab_etelaat_bank.Rows.Count > 0 Then
            shomar_hesab = Trim(dt_shomar_hesab_etelaat_bank.Rows(0).Item(0).ToString)
        End If
        Dim horof As String = ""

        Try
            ' If tabdel_harf throws, horof stays empty, and both the words parameter and the sharh
            ' sentence carry an empty amount.
            horof = DateFunction.tabdel_harf(jam_h_karkard_amal.ToString)
        Catch ex As Exception
        End Try

        rep_hogog.SetParameterValue("mablag_pardakhty_ba_horof", horof)
        ' One specific company name gets a short sharh with only the account number. All others
        ' get a full sentence with horof, the month name, the year and the account number.
        If name_shercat = "شهرداری dradato" Then
            rep_hogog.SetParameterValue("sharh", "شماره حساب " & shomar_hesab & " ")
        Else
            rep_hogog.SetParameterValue("sharh", "مبلغ " & horof & " حقوق مزایای ماه " & DateFunction.set_name_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1) & " سال" & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "به شماره حساب" & shomar_hesab & " واریز شد")
        End If
        rep_hogog.SetParameterValue("code_p", Trim(Me.DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        rep_hogog.SetParameterValue("name_p", Trim(Me.DataGridView1.Rows(row_count).Cells(1).Value.ToString))

        ' CheckBx1 selects NoeNarafzar "3", otherwise "1". C2 index 2 selects the title literal
        ' containing "معوقه", and any other index selects the plain slip title.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked = True Then
            rep_hogog.SetParameterValue("NoeNarafzar", "3")
        Else
            rep_hogog.SetParameterValue("NoeNarafzar", "1")
        End If
        If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
            rep_hogog.SetParameterValue("Noe", "فیش معوقه حقوق ماه")

        Else
            rep_hogog.SetParameterValue("Noe", "فیش حقوق ماه")
        End If


        ' With noe "taki", the report is shown modally in Form_gozaresh's viewer, so Close and
        ' Dispose in Finally run only after the dialog closes. Otherwise one uncollated copy of
        ' pages 1 to 1000 is printed. Errors appear in a message box, and the report is still
        ' released.
        Try
            If noe = "taki" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep_hogog
                Form_gozaresh.ShowDialog()
            Else
                rep_hogog.PrintToPrinter(1, False, 1, 1000)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            rep_hogog.Close()
            rep_hogog.Dispose()
        End Try
    End Sub

End Class
