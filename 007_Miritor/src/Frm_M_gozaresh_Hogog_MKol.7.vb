' Builds a salary slip report for one row of DataGridView1 and then either shows it in a viewer or
' sends it to the printer. Three side-by-side lists are collected: attendance quantities from
' p_Ev_Etelaate_Mahane, formatted as day/hour/minute strings; earnings columns from the grid; and
' deduction columns from the grid. These lists are merged row by row into the fish_hogog table of
' a DataSet1. Filter values (year, month index, employment code, check boxes) are read from
' G_Frm_M_gozaresh_Hogog01a, and the class-wide scope codes code_a through code_dy are used, so
' that form must be filled in before the call. The net amount, its words form, the account number
' and an optional ledger balance are looked up and passed as report parameters, and the report is
' closed and disposed at the end.
Imports System.Data.SqlClient
Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' row_count is the index of the grid row to print, not a count. When noe is "taki" the slip
    ''' opens in the modal viewer, and any other value prints it. Daemi picks a fixed employment
    ''' label instead of the te2 text.
    ''' </summary>
    Private Sub print_fishA5(ByVal row_count As Integer, ByVal noe As String, ByVal Daemi As Boolean)
        ' Net paid amount, set at the sum_daryafti column minus the two amounts that are split out
        ' when chappayankarvakarayijodaa is set.
        Dim mablagh_pardakhty As Decimal = 0
        Dim robl As New DataSet1
        ' The columns are label, unit flag and value. The value column later holds a formatted
        ' string, or the effective-work figure.
        Dim table_aztelh As New DataTable
        table_aztelh.Columns.Add("name")
        table_aztelh.Columns.Add("noe")
        table_aztelh.Columns.Add("magdar")

        ' Only checks that the grid has rows. It assumes row_count is a valid index.
        If DataGridView1.Rows.Count > 0 Then
            Dim table_etelaat_mahane As New DataTable
            ' Month is SelectedIndex + 1, so index 0 queries mah_jari=1. Only names with a
            ' positive magdar for the person code in column 0 are returned.
            table_etelaat_mahane = objDbfunctions.FunQry(" select distinct name from p_Ev_Etelaate_Mahane where  magdar>0  and   code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & SqlText(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If table_etelaat_mahane.DefaultView.Count > 0 Then

                For j As Integer = 0 To table_etelaat_mahane.DefaultView.Count - 1
                    ' Trims and then removes the day and hour words, '-' and '_', so unit-specific
                    ' names reduce to one base label. DISTINCT ran on the raw names, so two names
                    ' that differ only in those parts give two rows with the same label. Every row
                    ' is flagged "k" with value 0 until the loop below fills it.
                    table_aztelh.Rows.Add(Trim(table_etelaat_mahane.DefaultView.Item(j).Item(0).ToString).Replace("روز", "").Replace("ساعت", "").Replace("-", "").Replace("_", ""), "k", 0)
                Next
                ' The effective-work row is added last with 0. Its value is replaced from the grid
                ' column with the same header in the column loop.
                table_aztelh.Rows.Add("کارکرد موثر", "", 0)
            End If
        End If

        Dim rep_fsh As New rep_fish_hogog1A5
        rep_set.seting(rep_fsh)

        Dim table_vorod1 As New DataTable
        Dim table_vorod2 As New DataTable

        table_vorod1.Columns.Add("name")
        table_vorod1.Columns.Add("magdar", GetType(Decimal))

        table_vorod2.Columns.Add("name")
        table_vorod2.Columns.Add("magdar", GetType(Decimal))

        If table_aztelh.Rows.Count > 0 Then
            Dim table_etelaat As New DataTable
            For i As Integer = 0 To table_aztelh.Rows.Count - 1
                Dim valueee As String = ""
                Dim roz As Integer = 0
                Dim saat As Integer = 0
                Dim daghighe As Integer = 0

                ' This one label is matched exactly, while every other label is matched with LIKE
                ' '%label%' so its unit-suffixed variants are found.
                If Trim(table_aztelh.Rows(i).Item(0).ToString) = "کارکرد عیدی" Then
                    table_etelaat = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where   magdar>0  and  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & SqlText(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)) & "' and name = '" & SqlText(Trim(table_aztelh.Rows(i).Item(0).ToString)) & "' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                Else
                    table_etelaat = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  magdar>0  and   code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & SqlText(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)) & "' and name like N'%" & SqlText(Trim(table_aztelh.Rows(i).Item(0).ToString)) & "%' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                End If

                If table_etelaat.Rows.Count > 0 Then

                    ' Each matched row fills one unit by the keyword in its name, and the "مورد"
                    ' keyword also fills roz. A later row with the same unit overwrites an earlier
                    ' one. Fractional magdar values are rounded when stored into the Integer
                    ' variables.
                    For J As Integer = 0 To table_etelaat.Rows.Count - 1
                        If InStr(table_etelaat.Rows(J).Item(0).ToString, "روز") Then
                            roz = Val(table_etelaat.Rows(J).Item(1).ToString)
                        End If
                        If InStr(table_etelaat.Rows(J).Item(0).ToString, "مورد") Then
                            roz = Val(table_etelaat.Rows(J).Item(1).ToString)
                        End If
                        If InStr(table_etelaat.Rows(J).Item(0).ToString, "ساعت") Then
                            saat = Val(table_etelaat.Rows(J).Item(1).ToString)
                        End If
                        If InStr(table_etelaat.Rows(J).Item(0).ToString, "دقیقه") Then
                            daghighe = Val(table_etelaat.Rows(J).Item(1).ToString)
                        End If

                    Next

                End If

                ' Worked cases: roz 3, saat 4, daghighe 30 gives "3 _ 4 : 30"; roz 0, saat 2 gives
                ' "2 : 0"; roz 5 alone gives "5". With all three zero, valueee stays "".
                If roz > 0 And (saat > 0 Or daghighe > 0) Then
                    valueee = roz.ToString & " _ " & saat.ToString & " : " & daghighe.ToString
                End If
                If roz = 0 And (saat > 0 Or daghighe > 0) Then
                    valueee = saat.ToString & " : " & daghighe.ToString
                End If
                If roz > 0 And (saat = 0 And daghighe = 0) Then
                    valueee = roz.ToString
                End If
                table_aztelh.Rows(i).Item(2) = valueee

            Next


        End If

        Dim kol_mablagh_pardakhty As Double = 0
        Dim bime_mashmol As Double = 0
        Dim maliat_mashmol As Double = 0
        Dim kol_mablagh_vam As Double = 0
        ' Starts at column 2 because columns 0 and 1 hold the person code and name used for the
        ' queries and parameters.
        For i As Integer = 2 To DataGridView1.Columns.Count - 1
            ' Empty cells are written back into the grid as 0, so the grid itself changes.
            If DataGridView1.Rows(row_count).Cells(i).Value = Nothing Then
                DataGridView1.Rows(row_count).Cells(i).Value = 0
            End If
            ' Hidden columns are not listed on the slip. The sum_daryafti check further down sits
            ' outside this test, so it still applies to a hidden column.
            If DataGridView1.Columns(i).Visible Then


                If Trim(DataGridView1.Columns(i).Name) = "bime_mashmol" Then
                    bime_mashmol = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                End If
                If Trim(DataGridView1.Columns(i).Name) = "maliat_mashmol" Then
                    maliat_mashmol = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                End If
                ' These named columns go to the deduction list whatever their first letter, and
                ' only when nonzero. Their names start with lowercase m or with s, so the prefix
                ' test below does not add them a second time.
                If Trim(DataGridView1.Columns(i).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(i).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(i).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(i).Name) = "sum_moavage_k" Then
                    If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                        table_vorod2.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                    End If
                End If
                If Trim(DataGridView1.Columns(i).Name) = "sum_moavage" Then
                    If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                        table_vorod1.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                    End If
                End If


                Dim haroph_avalc As String = ""
                ' The first character of the column name decides the list. "M" means earnings and
                ' "o" or "v" means deductions, and the comparison is case-sensitive.
                haroph_avalc = Mid(Trim(DataGridView1.Columns(i).Name), 1, 1)

                If haroph_avalc = "M" Then
                    If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                        If Trim(DataGridView1.Columns(i).HeaderText) <> "کارکرد موثر" Then
                            ' When chappayankarvakarayijodaa is true, these two headers are kept
                            ' off the earnings list. Their values are held so they can be
                            ' subtracted from the net amount.
                            If Trim(DataGridView1.Columns(i).HeaderText) = "پایان کار" And chappayankarvakarayijodaa Then
                                kol_mablagh_vam = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)

                            ElseIf Trim(DataGridView1.Columns(i).HeaderText) = "فوق العاده کارایی" And chappayankarvakarayijodaa Then
                                kol_mablagh_pardakhty = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                            Else
                                table_vorod1.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                            End If

                        Else
                            ' The effective-work column's value goes into the attendance row of
                            ' that name instead of into earnings.
                            If table_aztelh.Rows.Count > 0 Then
                                For j As Integer = 0 To table_aztelh.Rows.Count - 1
                                    If Trim(table_aztelh.Rows(j).Item(0).ToString) = "کارکرد موثر" Then
                                        table_aztelh.Rows(j).Item(2) = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                                    End If
                                Next
                            End If
                        End If

                    End If

                Else

                    If haroph_avalc = "o" OrElse haroph_avalc = "v" Then
                        If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                            table_vorod2.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                        End If
                    End If
                End If
            End If
            ' Uses the held amounts as they stand at this column, so they count only if their
            ' columns come earlier in the grid. Example: 10,000,000 − 1,000,000 − 2,000,000 =
            ' 7,000,000.
            If Trim(DataGridView1.Columns(i).Name) = "sum_daryafti" Then
                mablagh_pardakhty = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) - kol_mablagh_pardakhty - kol_mablagh_vam
            End If

        Next

        ' edame_g is the length of the longest of the three lists. That many blank report rows are
        ' created, and each column pair is filled from its own list, so shorter lists leave "" or
        ' 0 below their last entry.
        Dim edame_g As Integer = 0
        If table_aztelh.Rows.Count > 0 Then
            edame_g = table_aztelh.Rows.Count
        End If
        If table_vorod1.Rows.Count > edame_g Then
            edame_g = table_vorod1.Rows.Count
        End If
        If table_vorod2.Rows.Count > edame_g Then
            edame_g = table_vorod2.Rows.Count
        End If

        If edame_g > 0 Then
            For g As Integer = 0 To edame_g - 1

                ' The six values match report columns 0–5. Column 6 is filled with the person code
                ' later.
                robl.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0)
            Next
            If table_aztelh.Rows.Count > 0 Then
                For ii As Integer = 0 To table_aztelh.Rows.Count - 1

                    ' Columns 0/1 take attendance, 2/3 take earnings and 4/5 take deductions, all
                    ' sharing the same row index.
                    robl.Tables("fish_hogog").Rows(ii).Item(0) = (table_aztelh.Rows(ii).Item(0))
                    robl.Tables("fish_hogog").Rows(ii).Item(1) = (table_aztelh.Rows(ii).Item(2))

                Next
            End If
            If table_vorod1.Rows.Count > 0 Then
                For ii As Integer = 0 To table_vorod1.Rows.Count - 1

                    robl.Tables("fish_hogog").Rows(ii).Item(2) = (table_vorod1.Rows(ii).Item(0))
                    robl.Tables("fish_hogog").Rows(ii).Item(3) = (table_vorod1.Rows(ii).Item(1))

                Next
            End If
            If table_vorod2.Rows.Count > 0 Then
                For ii As Integer = 0 To table_vorod2.Rows.Count - 1

                    robl.Tables("fish_hogog").Rows(ii).Item(4) = (table_vorod2.Rows(ii).Item(0))
                    robl.Tables("fish_hogog").Rows(ii).Item(5) = (table_vorod2.Rows(ii).Item(1))

                Next
            End If
        End If

        ' Person code is passed as a parameter on Fensaro.set_data.con. Any fill error is
        ' swallowed, and the slip is produced without the picture row.
        Dim pic_p As New SqlDataAdapter("select pic,code_p from    p_etlate_persnel where code_p=@code_p    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", Fensaro.set_data.con)
        pic_p.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        Dim tab_ As New DataTable
        Try
            pic_p.Fill(robl.Tables("p_etlate_persnel"))
        Catch

        End Try
        If robl.Tables("fish_hogog").Rows.Count > 0 Then
            For i As Integer = 0 To robl.Tables("fish_hogog").Rows.Count - 1
                ' Every fish_hogog row carries the person code in column 6.
                robl.Tables("fish_hogog").Rows(i).Item(6) = (Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
            Next
        End If

        rep_fsh.SetDataSource(robl)
        rep_fsh.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        ' set_name_mah receives the month number 1–12.
        rep_fsh.SetParameterValue("mah", Trim(set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))

        If Daemi Then
            rep_fsh.SetParameterValue("estakhdam", "کارکنان دائمی")
        Else
            rep_fsh.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
        End If
        ' For NoeMali 3, the header uses the TDeh text with a fixed prefix instead of
        ' name_shercat.
        If NoeMali = 3 Then
            rep_fsh.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            rep_fsh.SetParameterValue("shercat", Trim(name_shercat))
        End If
        ' CheckBx2 leaves the date blank. Otherwise tabdil converts the parts of dRemoteDate.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked Then
            rep_fsh.SetParameterValue("tarikh", "")
        Else
            rep_fsh.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If
        rep_fsh.SetParameterValue("mablag_pardakhty", mablagh_pardakhty)
        ' Picks the account number with the latest tarikh_ejra on or before the first day of the
        ' chosen month, built as year/MM/01. Example: year 1402 with month index 2 gives
        ' "1402/03/01". The month is zero-padded so string comparison orders correctly. Only the
        ' first returned row is used.
        Dim table_shomare_hesab As DataTable = objDbfunctions.FunQry(" select shomare_hesab from p_ep_bank_show where   NoeHesab=N'حساب شخص'  and   tarikh_ejra<='" & SqlText(Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text)) & "/" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString("00") & "/01'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and tarikh_ejra in ( select max(tarikh_ejra) from p_ep_bank_show where  NoeHesab=N'حساب شخص'  and   tarikh_ejra<='" & SqlText(Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text)) & "/" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString("00") & "/01' and code_p=N'" & SqlText(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )and code_p=N'" & SqlText(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)) & "'", ClsFunction.DataType.DataTable)
        Dim shomare_hesab As String = ""
        If table_shomare_hesab.Rows.Count > 0 Then
            shomare_hesab = Trim(table_shomare_hesab.Rows(0).Item(0).ToString)


        End If
        Dim str_mablagh_pardakhty As String = ""
        Try
            ' Converts the net amount to words. If tabdel_harf throws, the words parameter is an
            ' empty string.
            str_mablagh_pardakhty = tabdel_harf(mablagh_pardakhty.ToString)
        Catch ex As Exception

        End Try
        rep_fsh.SetParameterValue("MashmolBime", bime_mashmol)
        rep_fsh.SetParameterValue("MashmolMaliyat", maliat_mashmol)
        Dim table_etelaat_ep_hasab As New DataTable
        Dim mabmande As Double = 0

        Try

            ' The balance is computed only when the system table shercat has NomayeshMandeDarphish
            ' = '1'. The person's seven account codes are read from p_ep_hasab, and sum(mab_bas −
            ' mab_bad) is taken from sanad2 for them. Any exception or missing row leaves mabmande
            ' at 0.
            table_etelaat_ep_hasab = objDbfunctions.FunQry_sys("select NomayeshMandeDarphish from  shercat where NomayeshMandeDarphish='1' ", ClsFunction.DataType.DataTable)
            If table_etelaat_ep_hasab.Rows.Count > 0 Then
                table_etelaat_ep_hasab = objDbfunctions.FunQry("select code_ghp,code_khp,code_mhp,code_thp,code_t2hp,code_V1hp,code_V2hp from  p_ep_hasab where code_p='" & SqlText(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)) & "'    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                If table_etelaat_ep_hasab.Rows.Count > 0 Then
                    table_etelaat_ep_hasab = objDbfunctions.FunQry("select sum(mab_bas-mab_bad) from sanad2  where code_g='" & SqlText(Trim(table_etelaat_ep_hasab.Rows(0).Item(0).ToString)) & "'    and code_k='" & SqlText(Trim(table_etelaat_ep_hasab.Rows(0).Item(1).ToString)) & "'    and code_m='" & SqlText(Trim(table_etelaat_ep_hasab.Rows(0).Item(2).ToString)) & "'    and code_t='" & SqlText(Trim(table_etelaat_ep_hasab.Rows(0).Item(3).ToString)) & "'    and code_t2='" & SqlText(Trim(table_etelaat_ep_hasab.Rows(0).Item(4).ToString)) & "'    and code_goroh='" & SqlText(Trim(table_etelaat_ep_hasab.Rows(0).Item(5).ToString)) & "'    and code_zirgoroh='" & SqlText(Trim(table_etelaat_ep_hasab.Rows(0).Item(6).ToString)) & "'    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

                    If table_etelaat_ep_hasab.Rows.Count > 0 Then
                        mabmande = Val(table_etelaat_ep_hasab.Rows(0).Item(0).ToString)
                    End If
                End If
            End If


        Catch ex As Exception

        End Try
        rep_fsh.SetParameterValue("mabmande", mabmande)
        rep_fsh.SetParameterValue("mablag_pardakhty_ba_horof", str_mablagh_pardakhty)
        ' One exact name_shercat value gets only the account number. Every other value gets a
        ' sentence with the amount in words, month, year and account number.
        If name_shercat = "شهرداری قصابه" Then
            rep_fsh.SetParameterValue("sharh", " شماره حساب " & shomare_hesab & " ")
        Else
            rep_fsh.SetParameterValue("sharh", "مبلغ " & str_mablagh_pardakhty & " حقوق مزایای ماه " & set_name_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1) & " سال" & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "به شماره حساب" & shomare_hesab & " واریز شد")
        End If

        rep_fsh.SetParameterValue("code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        rep_fsh.SetParameterValue("name_p", Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString))

        ' CheckBx1 selects "3" and otherwise "1" for NoeNarafzar.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked Then
            rep_fsh.SetParameterValue("NoeNarafzar", "3")
        Else
            rep_fsh.SetParameterValue("NoeNarafzar", "1")
        End If
        ' C2 index 2 selects the arrears title; every other index selects the regular monthly
        ' title.
        If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
            rep_fsh.SetParameterValue("Noe", "فیش معوقه حقوق ماه")
        Else
            rep_fsh.SetParameterValue("Noe", "فیش حقوق ماه")
        End If

        Try
            ' PrintToPrinter prints one copy, without collation, for pages 1 through 1000. Errors
            ' from the viewer or printer are only shown in a message box.
            If noe = "taki" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep_fsh
                Form_gozaresh.ShowDialog()
            Else
                rep_fsh.PrintToPrinter(1, False, 1, 1000)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Runs after the viewer closes or the print ends, even if either failed, so the report
            ' document is always released.
            rep_fsh.Close()
            rep_fsh.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal, for example O'Neil
    ''' becomes O''Neil. Nothing returns an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return value.Replace("'", "''")
    End Function

End Class
