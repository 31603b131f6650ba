' Builds a payroll slip for one employee row of DataGridView1 and spreads its earnings, deductions
' and net amount across every registered village, in proportion to each village's population.
' Work-record items come from a stored procedure and are formatted as day/hour/minute text. Grid
' columns are sorted into earnings and deductions by column name or first letter. The results fill
' a DataSet1 that feeds a Crystal report, which is either shown in Form_gozaresh or sent to the
' printer. FishTable runs the parameterised lookups and always binds the five organisation codes
' shared with the rest of the form.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' row_count is the index of the employee's row in DataGridView1. Cell 0 of that row is the
    ''' personnel code and cell 1 is the name. noe "taki" opens a preview dialog; any other value
    ''' prints directly.
    ''' </summary>
    Private Sub print_fishTashim(ByVal row_count As Integer, ByVal noe As String)

        Dim tabledeh As New DataTable
        ' The population shares are computed from these rows. If no village has sabt=1, the method
        ' returns before any report is created.
        tabledeh = objDbfunctions.FunQry("select name_dy , Jamiyat  from   dehyari where sabt=1 ", DataType.DataTable)
        If tabledeh.Rows.Count < 1 Then

            Exit Sub
        End If


        Dim mablag_gozaresh As Decimal = 0


        Dim data_set As New DataSet1

        Dim table_etelaat0 As New DataTable

        ' Columns are untyped, so magdar later holds either a formatted duration string or a
        ' number.
        table_etelaat0.Columns.Add("name")
        table_etelaat0.Columns.Add("noe")
        table_etelaat0.Columns.Add("magdar")
        If DataGridView1.Rows.Count > 0 Then


            Dim dt As New DataTable
            Dim da_karkard As New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", con)
            da_karkard.SelectCommand.CommandType = CommandType.StoredProcedure
            da_karkard.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            ' Months are stored as 1-based numbers, so combo index 0 becomes month 1.
            da_karkard.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))
            da_karkard.Fill(dt)

            ' Single quotes in the organisation codes are doubled so the RowFilter expression
            ' stays valid. The filter keeps rows for the selected employment code and the current
            ' organisation, and drops one fixed item name and priority '10'.
            dt.DefaultView.RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & If(code_a, "").Replace("'", "''") & "'  and code_sh='" & If(code_sh, "").Replace("'", "''") & "' and code_b='" & If(code_b, "").Replace("'", "''") & "' and code_da='" & If(code_da, "").Replace("'", "''") & "' and code_dy='" & If(code_dy, "").Replace("'", "''") & "'  "
            If dt.DefaultView.Count > 0 Then
                For k As Integer = 0 To dt.DefaultView.Count - 1
                    ' Only columns 9 and 13 of the procedure result are kept, as name and noe. The
                    ' value starts at 0 and is replaced in the next loop.
                    table_etelaat0.Rows.Add(Trim(dt.DefaultView(k).Item(9).ToString), Trim(dt.DefaultView(k).Item(13).ToString), 0)
                Next

                ' This fixed summary row is appended only when at least one item matched. Its
                ' value is later taken from the grid column with the same header.
                table_etelaat0.Rows.Add("کارکرد موثر", "", 0)
            End If


        End If

        Dim rp As New rep_fish_hogog1Tashim()
        rep_set.seting(rp)
        Dim table_dar As New DataTable
        Dim table_kam As New DataTable
        table_dar.Columns.Add("name")
        table_dar.Columns.Add("magdar", Type.GetType("System.Decimal"))
        table_kam.Columns.Add("name")
        table_kam.Columns.Add("magdar", Type.GetType("System.Decimal"))
        If table_etelaat0.Rows.Count > 0 Then
            Dim table_etelaat As New DataTable
            For k As Integer = 0 To table_etelaat0.Rows.Count - 1
                Dim kar_rooz As Integer = 0
                Dim kar_sa As Integer = 0
                Dim kar_d As Integer = 0
                Dim rest As String = ""
                ' This one item name is matched exactly. All other items use LIKE, so every stored
                ' row whose name contains the item name is returned.
                If Trim(table_etelaat0.Rows(k).Item(0).ToString) = "کارکرد عیدی" Then

                    table_etelaat = FishTable(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=@code_estakhdam and sal_jari=@sal_jari and mah_jari=@mah_jari and code_p=@code_p and name = @name and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ",
                        "@code_estakhdam", Val(G_Frm_M_gozaresh_Hogog01a.te1.Text),
                        "@sal_jari", Val(G_Frm_M_gozaresh_Hogog01a.t1.Text),
                        "@mah_jari", Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1,
                        "@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString),
                        "@name", Trim(table_etelaat0.Rows(k).Item(0).ToString))
                Else
                    table_etelaat = FishTable(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=@code_estakhdam and sal_jari=@sal_jari and mah_jari=@mah_jari and code_p=@code_p and name like N'%' + @name + N'%' and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ",
                        "@code_estakhdam", Val(G_Frm_M_gozaresh_Hogog01a.te1.Text),
                        "@sal_jari", Val(G_Frm_M_gozaresh_Hogog01a.t1.Text),
                        "@mah_jari", Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1,
                        "@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString),
                        "@name", Trim(table_etelaat0.Rows(k).Item(0).ToString))
                End If
                ' Each matching row sets the day, hour or minute count when its name contains the
                ' matching word. A later row overwrites an earlier one, and Val results are
                ' converted to Integer.
                If table_etelaat.Rows.Count > 0 Then
                    For j As Integer = 0 To table_etelaat.Rows.Count - 1
                        If InStr(table_etelaat.Rows(j).Item(0).ToString, "روز") Then kar_rooz = Val(table_etelaat.Rows(j).Item(1).ToString)
                        If InStr(table_etelaat.Rows(j).Item(0).ToString, "مورد") Then kar_rooz = Val(table_etelaat.Rows(j).Item(1).ToString)
                        If InStr(table_etelaat.Rows(j).Item(0).ToString, "ساعت") Then kar_sa = Val(table_etelaat.Rows(j).Item(1).ToString)
                        If InStr(table_etelaat.Rows(j).Item(0).ToString, "دقیقه") Then kar_d = Val(table_etelaat.Rows(j).Item(1).ToString)
                    Next
                End If

                ' Worked example: 3 days, 2 hours, 30 minutes gives "3 _ 2 : 30". 0 days, 4 hours,
                ' 0 minutes gives "4 : 0". 5 days only gives "5". If all three are zero, rest
                ' stays empty.
                If kar_rooz > 0 And (kar_sa > 0 Or kar_d > 0) Then rest = kar_rooz.ToString + " _ " + kar_sa.ToString + " : " + kar_d.ToString
                If kar_rooz = 0 And (kar_sa > 0 Or kar_d > 0) Then rest = kar_sa.ToString() + " : " + kar_d.ToString
                If kar_rooz > 0 And kar_sa = 0 And kar_d = 0 Then rest = kar_rooz.ToString

                table_etelaat0.Rows(k).Item(2) = rest
            Next
        End If
        Dim hd_daryafti As Double = 0
        Dim hd_sanavat As Double = 0
        Dim bime_mashmol As Double = 0
        Dim maliat_mashmol As Double = 0
        ' Columns 0 and 1 hold the code and name, so amounts are read from column 2 onward.
        For kol As Integer = 2 To DataGridView1.Columns.Count - 1

            ' Empty cells are written back as 0 so every later ToString/Val call on the cell
            ' succeeds. This changes the grid itself.
            If DataGridView1.Rows(row_count).Cells(kol).Value = Nothing Then

                DataGridView1.Rows(row_count).Cells(kol).Value = 0
            End If
            If DataGridView1.Columns(kol).Visible = True Then

                If Trim(DataGridView1.Columns(kol).Name) = "bime_mashmol" Then bime_mashmol = Val(DataGridView1.Rows(row_count).Cells(kol).Value.ToString)
                If Trim(DataGridView1.Columns(kol).Name) = "maliat_mashmol" Then maliat_mashmol = Val(DataGridView1.Rows(row_count).Cells(kol).Value.ToString)
                ' These four named columns are deductions whatever their first letter. Zero
                ' amounts are never listed.
                If Trim(DataGridView1.Columns(kol).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(kol).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(kol).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(kol).Name) = "sum_moavage_k" Then
                    If Val(DataGridView1.Rows(row_count).Cells(kol).Value.ToString) <> 0 Then
                        table_kam.Rows.Add(Trim(DataGridView1.Columns(kol).HeaderText), Val(DataGridView1.Rows(row_count).Cells(kol).Value.ToString))
                    End If
                End If
                If Trim(DataGridView1.Columns(kol).Name) = "sum_moavage" Then
                    If Val(DataGridView1.Rows(row_count).Cells(kol).Value.ToString) <> 0 Then
                        table_dar.Rows.Add(Trim(DataGridView1.Columns(kol).HeaderText), Val(DataGridView1.Rows(row_count).Cells(kol).Value.ToString))
                    End If
                End If
                ' The first letter of the column name selects the category, and the comparison is
                ' case-sensitive. "M" means earnings, "o" or "v" means deductions, and any other
                ' letter is not listed.
                Select Case Mid(Trim(DataGridView1.Columns(kol).Name), 1, 1)
                    Case "M"
                        If Val(DataGridView1.Rows(row_count).Cells(kol).Value.ToString) <> 0 Then

                            If Trim(DataGridView1.Columns(kol).HeaderText) <> "کارکرد موثر" Then
                                ' When chappayankarvakarayijodaa is set, these two earnings are
                                ' kept off the slip and subtracted from the net amount.
                                If Trim(DataGridView1.Columns(kol).HeaderText) = "پایان کار" And chappayankarvakarayijodaa = True Then
                                    hd_daryafti = Val(DataGridView1.Rows(row_count).Cells(kol).Value.ToString)
                                ElseIf Trim(DataGridView1.Columns(kol).HeaderText) = "فوق العاده کارایی" And chappayankarvakarayijodaa = True Then
                                    hd_sanavat = Val(DataGridView1.Rows(row_count).Cells(kol).Value.ToString)
                                Else
                                    table_dar.Rows.Add(Trim(DataGridView1.Columns(kol).HeaderText), Val(DataGridView1.Rows(row_count).Cells(kol).Value.ToString))
                                End If

                            Else
                                ' The summary-row column is not listed as earnings. Its value is
                                ' copied into the summary item added from the stored procedure.
                                If table_etelaat0.Rows.Count > 0 Then
                                    For kl As Integer = 0 To table_etelaat0.Rows.Count - 1
                                        If Trim(table_etelaat0.Rows(kl).Item(0).ToString) = "کارکرد موثر" Then
                                            table_etelaat0.Rows(kl).Item(2) = Val(DataGridView1.Rows(row_count).Cells(kol).Value.ToString)
                                        End If
                                    Next
                                End If

                            End If

                        End If

                    Case "o", "v"
                        If Val(DataGridView1.Rows(row_count).Cells(kol).Value.ToString) <> 0 Then
                            table_kam.Rows.Add(Trim(DataGridView1.Columns(kol).HeaderText), Val(DataGridView1.Rows(row_count).Cells(kol).Value.ToString))
                        End If

                End Select
            End If

            ' This check runs even when the column is hidden. Only held-back amounts from columns
            ' left of sum_daryafti are subtracted. Example: sum_daryafti 10,000,000 with a held
            ' amount of 1,500,000 gives 8,500,000.
            If Trim(DataGridView1.Columns(kol).Name) = "sum_daryafti" Then mablag_gozaresh = Val(DataGridView1.Rows(row_count).Cells(kol).Value.ToString) - hd_sanavat - hd_daryafti
        Next
        ' ki is the larger list length. Earnings and deductions share rows side by side, so each
        ' village block needs ki rows.
        Dim ki As Integer = 0
        If table_dar.Rows.Count > ki Then ki = table_dar.Rows.Count
        If table_kam.Rows.Count > ki Then ki = table_kam.Rows.Count
        If ki > 0 Then

            Dim jam_dh As Double = 0
            For khh As Integer = 0 To tabledeh.Rows.Count - 1
                jam_dh = jam_dh + Val(tabledeh.Rows(khh)("Jamiyat").ToString.Trim)
            Next
            ' A zero total population would make every share a division by zero. The report is
            ' released and nothing is shown. When ki is 0 this check is skipped, and the report
            ' continues with no slip rows.
            If jam_dh = 0 Then
                rp.Close()
                rp.Dispose()
                Exit Sub
            End If


            For kg As Integer = 0 To tabledeh.Rows.Count - 1
                Dim foridx As Integer = 0
                ' foridx is where the current village's block starts. Earlier villages' rows are
                ' already in the table.
                If data_set.Tables("fish_hogog").Rows.Count > 0 Then foridx = data_set.Tables("fish_hogog").Rows.Count

                For k As Integer = 0 To ki - 1
                    ' Column 8 of every row in the block holds the village's share of the net
                    ' amount. The last column holds the village label. Example: populations 300
                    ' and 700 with a net of 2,000,000 give 600,000 and 1,400,000.
                    data_set.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0, "", "", Val(tabledeh.Rows(kg)("Jamiyat").ToString.Trim) * Convert.ToDouble(mablag_gozaresh) / jam_dh, "", 0, 0, "دهیاری " + tabledeh.Rows(kg)("name_dy").ToString.Trim)

                Next

                If table_dar.Rows.Count > 0 Then
                    For k As Integer = 0 To table_dar.Rows.Count - 1
                        data_set.Tables("fish_hogog").Rows(k + foridx).Item(2) = table_dar.Rows(k).Item(0)
                        ' Earning k goes into columns 2 and 3 of row k of the block, scaled by the
                        ' same population ratio.
                        data_set.Tables("fish_hogog").Rows(k + foridx).Item(3) = Val(tabledeh.Rows(kg)("Jamiyat").ToString.Trim) * Val(table_dar.Rows(k).Item(1)) / jam_dh
                    Next
                End If
                If table_kam.Rows.Count > 0 Then
                    For k As Integer = 0 To table_kam.Rows.Count - 1
                        data_set.Tables("fish_hogog").Rows(k + foridx).Item(4) = table_kam.Rows(k).Item(0)
                        ' Deductions fill columns 4 and 5 of the same rows. The shorter list
                        ' leaves its cells at their blank and zero values.
                        data_set.Tables("fish_hogog").Rows(k + foridx).Item(5) = Val(tabledeh.Rows(kg)("Jamiyat").ToString.Trim) * Val(table_kam.Rows(k).Item(1)) / jam_dh
                    Next
                End If

            Next
        End If


        Dim da As New SqlClient.SqlDataAdapter("select pic,code_p from    p_etlate_persnel where code_p=@code_p    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", con)
        da.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        da.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))

        Dim table_hogog_mah_gozasht As New DataTable
        Try
            ' This loads the employee's picture row for the report. A failed query is ignored, and
            ' the slip prints without it.
            da.Fill(data_set.Tables("p_etlate_persnel"))

        Catch ex As Exception

        End Try
        If data_set.Tables("fish_hogog").Rows.Count > 0 Then
            For k As Integer = 0 To data_set.Tables("fish_hogog").Rows.Count - 1
                ' Every slip row is stamped with the personnel code in column 6.
                data_set.Tables("fish_hogog").Rows(k).Item(6) = Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)
            Next
        End If


        rp.SetDataSource(data_set)

        ' The report parameters are set after SetDataSource.
        rp.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        rp.SetParameterValue("mah", Trim(set_name_mah((G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1)))
        rp.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))

        ' In NoeMali mode 3 the heading uses the village name typed on the criteria form instead
        ' of the company name.
        If NoeMali = 3 Then
            rp.SetParameterValue("shercat", "دهیاری " + Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            rp.SetParameterValue("shercat", Trim(name_shercat))
        End If
        ' When CheckBx2 is checked the date is left blank. Otherwise dRemoteDate is converted
        ' through tabdil.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            rp.SetParameterValue("tarikh", "")
        Else
            rp.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If
        ' The printed total is the full net amount, not a village share.
        rp.SetParameterValue("mablag_pardakhty", mablag_gozaresh)
        Dim dt_hesab As New DataTable
        ' The account is the personal one with the latest execution date on or before the first
        ' day of the selected month. The month is zero-padded to two digits in this string.
        dt_hesab = FishTable(" select shomare_hesab from p_ep_bank_show where   NoeHesab=N'حساب شخص'  and   tarikh_ejra<=@tarikh  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and tarikh_ejra in ( select max(tarikh_ejra) from p_ep_bank_show where  NoeHesab=N'حساب شخص'  and   tarikh_ejra<=@tarikh and code_p=@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  )and code_p=@code_p",
            "@tarikh", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString("00") & "/01",
            "@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        Dim shomarhesab As String = ""
        ' If no account row is found, the account number stays empty in the description text.
        If dt_hesab.Rows.Count > 0 Then shomarhesab = Trim(dt_hesab.Rows(0).Item(0).ToString)

        Dim moshtarak As String = ""
        Try
            ' If tabdel_harf throws, the amount-in-words text stays empty instead of stopping the
            ' print.
            moshtarak = tabdel_harf(mablag_gozaresh.ToString)
        Catch ex As Exception

        End Try
        rp.SetParameterValue("MashmolBime", bime_mashmol)
        rp.SetParameterValue("MashmolMaliyat", maliat_mashmol)
        Dim tb_hesabat_mandeh As New DataTable

        Dim mablagh_mande As Double = 0
        Try
            ' The remaining balance is looked up only when the system company table has
            ' NomayeshMandeDarphish set to '1'. Otherwise, or on any failure, mabmande stays 0.
            tb_hesabat_mandeh = objDbfunctions.FunQry_sys("select NomayeshMandeDarphish from  shercat where NomayeshMandeDarphish='1' ", DataType.DataTable)
            If tb_hesabat_mandeh.Rows.Count > 0 Then
                tb_hesabat_mandeh = FishTable("select code_ghp,code_khp,code_mhp,code_thp,code_t2hp,code_V1hp,code_V2hp from  p_ep_hasab where code_p=@code_p    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ",
                    "@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
                If tb_hesabat_mandeh.Rows.Count > 0 Then
                    ' The seven account codes from p_ep_hasab select the ledger lines in sanad2.
                    ' The balance is the sum of mab_bas minus mab_bad.
                    tb_hesabat_mandeh = FishTable("select sum(mab_bas-mab_bad) from sanad2  where code_g=@code_g    and code_k=@code_k    and code_m=@code_m    and code_t=@code_t    and code_t2=@code_t2    and code_goroh=@code_goroh    and code_zirgoroh=@code_zirgoroh    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ",
                        "@code_g", Trim(tb_hesabat_mandeh.Rows(0).Item(0).ToString),
                        "@code_k", Trim(tb_hesabat_mandeh.Rows(0).Item(1).ToString),
                        "@code_m", Trim(tb_hesabat_mandeh.Rows(0).Item(2).ToString),
                        "@code_t", Trim(tb_hesabat_mandeh.Rows(0).Item(3).ToString),
                        "@code_t2", Trim(tb_hesabat_mandeh.Rows(0).Item(4).ToString),
                        "@code_goroh", Trim(tb_hesabat_mandeh.Rows(0).Item(5).ToString),
                        "@code_zirgoroh", Trim(tb_hesabat_mandeh.Rows(0).Item(6).ToString))
                    If tb_hesabat_mandeh.Rows.Count > 0 Then
                        mablagh_mande = Val(tb_hesabat_mandeh.Rows(0).Item(0).ToString)
                    End If

                End If
            End If

        Catch ex As Exception

        End Try

        rp.SetParameterValue("mabmande", mablagh_mande)

        rp.SetParameterValue("mablag_pardakhty_ba_horof", moshtarak)
        ' One specific company name gets a short description with only the account number. All
        ' others get the full sentence with amount, month and year.
        If set_data.name_shercat = "شهرداری قصابه" Then
            rp.SetParameterValue("sharh", " شماره حساب " + shomarhesab + " ")
        Else
            rp.SetParameterValue("sharh", "مبلغ " + moshtarak + " حقوق مزایای ماه " + set_name_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1) + " سال" + Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) + "به شماره حساب" + shomarhesab + " واریز شد")
        End If


        rp.SetParameterValue("code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        rp.SetParameterValue("name_p", Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString))
        ' CheckBx1 switches the NoeNarafzar parameter between "3" and "1".
        If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked = True Then
            rp.SetParameterValue("NoeNarafzar", "3")
        Else
            rp.SetParameterValue("NoeNarafzar", "1")
        End If
        ' Index 2 of C2 selects the deferred-slip title.
        If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
            rp.SetParameterValue("Noe", "فیش معوقه حقوق ماه")
        Else
            rp.SetParameterValue("Noe", "فیش حقوق ماه")
        End If
        Try
            If noe = "taki" Then

                Form_gozaresh.CrystalReportViewer1.ReportSource = rp
                Form_gozaresh.ShowDialog()

            Else
                ' Prints one uncollated copy of pages 1 to 1000 on the report's configured
                ' printer.
                rp.PrintToPrinter(1, False, 1, 1000)

            End If
        Catch ez As Exception
            MessageBox.Show(ez.Message)
        Finally
            ' The report is closed and disposed on both paths, including after the preview dialog
            ' returns.
            rp.Close()
            rp.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' args is a flat list of parameter-name and value pairs. Nothing values are sent as DBNull.
    ''' Every query passed here must use the five organisation-code parameters, because they are
    ''' always added.
    ''' </summary>
    Private Function FishTable(ByVal sql As String, ByVal ParamArray args() As Object) As DataTable
        Dim table As New DataTable
        Using da As New SqlDataAdapter(sql, con)
            ' The loop steps by two and stops at Length-2, so an unpaired trailing argument is
            ' ignored.
            For i As Integer = 0 To args.Length - 2 Step 2
                da.SelectCommand.Parameters.AddWithValue(CStr(args(i)), If(args(i + 1), DBNull.Value))
            Next
            ' A Nothing organisation code is bound as an empty string, which matches the blank
            ' values used in the grid filters above.
            da.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
            da.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
            da.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
            da.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
            da.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
            ' Query errors are swallowed, so callers get an empty table and take their "no rows"
            ' path.
            Try
                da.Fill(table)
            Catch ex As Exception

            End Try
        End Using
        Return table
    End Function


End Class
