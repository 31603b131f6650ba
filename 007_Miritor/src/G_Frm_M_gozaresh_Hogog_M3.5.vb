' Builds one employee's payroll slip from a row of DataGridView1 and outputs it as a Crystal
' report. print_fish gathers three lists. The first comes from a stored procedure and the
' p_Ev_Etelaate_Mahane table, and the other two (dt_m and dt_o) come from the grid's own columns.
' It then lays the three lists side by side in the fish_hogog table of a DataSet1. Year, month and
' employment code come from controls on G_Frm_M_gozaresh_Hogog3, and each lookup is scoped by the
' code_a to code_dy values. The noe argument chooses between a preview dialog and direct printing.
Imports System.Data.Sql
Imports System.Data.SqlClient
Partial Public Class G_Frm_M_gozaresh_Hogog_M3
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        print()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted literal of the concatenated SQL
    ''' below; for example a'b becomes a''b.
    ''' </summary>
    Private Shared Function sql_str(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' row_count is the index of the DataGridView1 row to report on. Cell 0 holds the code_p used
    ''' in the lookups and cell 1 the printed name. A noe of taki previews the report, and any other
    ''' value prints it.
    ''' </summary>
    Private Sub print_fish(ByVal row_count As Integer, ByVal noe As String)
        ' Set from the sum_daryafti column during the column scan and stays 0 if no column has
        ' that name.
        Dim mablagh_daryafty As Decimal = 0


        Dim ds_fish As New DataSet1

        ' First list: item name, the noe text of the source row and magdar, which is later
        ' replaced by formatted count text.
        Dim dt As New DataTable
        dt.Columns.Add("name")
        dt.Columns.Add("noe")
        dt.Columns.Add("magdar")

        If DataGridView1.Rows.Count > 0 Then

            Dim dt_moavagh As New DataTable
            Dim da_moaveghat As New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            da_moaveghat.SelectCommand.CommandType = CommandType.StoredProcedure
            da_moaveghat.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog3.t1.Text))
            da_moaveghat.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1))
            da_moaveghat.Fill(dt_moavagh)

            ' Keeps rows for the employment code in te1 and the current code_a to code_dy scope,
            ' and drops rows whose olaviat is 10.
            dt_moavagh.DefaultView.RowFilter = " code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & "' and olaviat<>'10'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "

            If dt_moavagh.DefaultView.Count > 0 Then
                For i = 0 To dt_moavagh.DefaultView.Count - 1
                    ' Column 9 becomes the item name that is matched with LIKE below; column 13 is
                    ' kept as noe, and magdar starts at 0.
                    dt.Rows.Add(Trim(dt_moavagh.DefaultView(i).Item(9).ToString), Trim(dt_moavagh.DefaultView(i).Item(13).ToString), 0)
                Next

                ' This label row also goes through the monthly lookup below, but a nonzero grid
                ' column with the same header text later overwrites its magdar.
                dt.Rows.Add("کارکرد موثر", "", 0)

            End If
        End If

        Dim rep As New Miritor.rep_fish_hogog

        Call seting(rep)
        Dim dt_m As New DataTable
        Dim dt_o As New DataTable
        dt_m.Columns.Add("name")
        dt_m.Columns.Add("magdar", GetType(Decimal))
        dt_o.Columns.Add("name")
        dt_o.Columns.Add("magdar", GetType(Decimal))

        If dt.Rows.Count > 0 Then
            Dim dt_moavagh_k As New DataTable
            For j = 0 To dt.Rows.Count - 1
                Dim d_k As Integer = 0
                Dim d_s As Integer = 0
                Dim d_d As Integer = 0
                Dim shmar As String = ""
                ' Reads this person's rows for the month whose name contains the item name and
                ' whose noe contains k. The month is SelectedIndex+1, so index 0 means month 1.
                dt_moavagh_k = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog3.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog3.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex) + 1 & " and code_p=N'" & sql_str(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)) & "' and name like N'%" & sql_str(Trim(dt.Rows(j).Item(0).ToString)) & "%' and noe like N'%k%'  and code_a='" & sql_str(code_a) & "'  and code_sh='" & sql_str(code_sh) & "' and code_b='" & sql_str(code_b) & "' and code_da='" & sql_str(code_da) & "' and code_dy='" & sql_str(code_dy) & "'  ".ToString, ClsFunction.DataType.DataTable)
                If dt_moavagh_k.Rows.Count > 0 Then
                    For i As Integer = 0 To dt_moavagh_k.Rows.Count - 1
                        ' Each matching name sets one part of the count, and both of the first two
                        ' tests feed d_k. When several rows match, the last one decides the value.
                        If InStr(dt_moavagh_k.Rows(i).Item(0).ToString, "روز") <> 0 Then
                            d_k = Val(dt_moavagh_k.Rows(i).Item(1).ToString)
                        End If

                        If InStr(dt_moavagh_k.Rows(i).Item(0).ToString, "مورد") <> 0 Then
                            d_k = Val(dt_moavagh_k.Rows(i).Item(1).ToString)
                        End If

                        If InStr(dt_moavagh_k.Rows(i).Item(0).ToString, "ساعت") <> 0 Then
                            d_s = Val(dt_moavagh_k.Rows(i).Item(1).ToString)
                        End If
                        If InStr(dt_moavagh_k.Rows(i).Item(0).ToString, "دقیقه") <> 0 Then
                            d_d = Val(dt_moavagh_k.Rows(i).Item(1).ToString)
                        End If
                    Next
                End If
                ' Formats the count. With d_k=3, d_s=2 and d_d=15 the result is "3 _ 2 : 15". With
                ' d_k=0 and the same hours it is "2 : 15", and d_k=3 alone gives "3". If all three
                ' are 0, shmar stays empty.
                If d_k > 0 And (d_s > 0 Or d_d > 0) Then
                    shmar = d_k.ToString & " _ " & d_s.ToString & " : " & d_d.ToString
                End If
                If d_k = 0 And (d_s > 0 Or d_d > 0) Then
                    shmar = d_s.ToString & " : " & d_d.ToString
                End If
                If d_k > 0 And (d_s = 0 And d_d = 0) Then
                    shmar = d_k.ToString
                End If

                ' Replaces the initial 0, so an item with no matching rows shows blank on the
                ' slip.
                dt.Rows(j).Item(2) = shmar
            Next
        End If

        ' Starts at 2 to skip the code and name columns in cells 0 and 1.
        For i As Integer = 2 To DataGridView1.Columns.Count - 1
            If DataGridView1.Columns(i).Visible = True Then
                ' These four named columns go to dt_o when their value is nonzero, separately from
                ' the first-letter test below.
                If Trim(DataGridView1.Columns(i).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(i).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(i).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(i).Name) = "sum_moavage_k" Then
                    If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                        dt_o.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                    End If
                End If
                ' sum_moavage is listed in dt_m when nonzero, although its name does not start
                ' with M.
                If Trim(DataGridView1.Columns(i).Name) = "sum_moavage" Then
                    If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                        dt_m.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                    End If

                End If
                ' The first letter of the column name picks the list: M goes to dt_m, and o or v
                ' goes to dt_o. Columns starting with any other letter are listed only if a named
                ' test above catches them.
                Select Case Mid(Trim(DataGridView1.Columns(i).Name), 1, 1)
                    Case "M"
                        If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                            ' The column whose header equals the label row is not listed in dt_m.
                            ' Its value goes into that label row's magdar instead, replacing the
                            ' count text.
                            If Trim(DataGridView1.Columns(i).HeaderText) <> "کارکرد موثر" Then
                                dt_m.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                            Else
                                If dt.Rows.Count > 0 Then
                                    For j = 0 To dt.Rows.Count - 1
                                        If Trim(dt.Rows(j).Item(0).ToString) = "کارکرد موثر" Then
                                            dt.Rows(j).Item(2) = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                                        End If
                                    Next
                                End If
                            End If

                        End If

                    Case "o", "v"
                        If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                            dt_o.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                        End If
                End Select
            End If

            ' This test sits outside the Visible check, so the paid amount is read even when its
            ' column is hidden.
            If Trim(DataGridView1.Columns(i).Name) = "sum_daryafti" Then
                mablagh_daryafty = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
            End If


        Next

        ' s is the length of the longest list; for example, lists of 4, 6 and 2 rows give 6.
        Dim s As Integer = 0


        If dt.Rows.Count > 0 Then s = dt.Rows.Count
        If dt_m.Rows.Count > s Then s = dt_m.Rows.Count
        If dt_o.Rows.Count > s Then s = dt_o.Rows.Count
        If s > 0 Then

            For i As Integer = 0 To s - 1

                ' Creates blank rows first so each list can fill its own column pair by row index.
                ' Shorter lists leave their pair as empty text and 0 in the lower rows.
                ds_fish.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0)

            Next

            ' Columns 0 and 1 take the first list's name and formatted count.
            If dt.Rows.Count > 0 Then
                For j As Integer = 0 To dt.Rows.Count - 1
                    ds_fish.Tables("fish_hogog").Rows(j).Item(0) = dt.Rows(j).Item(0)
                    ds_fish.Tables("fish_hogog").Rows(j).Item(1) = dt.Rows(j).Item(2)

                Next

            End If

            ' Columns 2 and 3 take dt_m's header text and amount.
            If dt_m.Rows.Count > 0 Then
                For j As Integer = 0 To dt_m.Rows.Count - 1
                    ds_fish.Tables("fish_hogog").Rows(j).Item(2) = dt_m.Rows(j).Item(0)
                    ds_fish.Tables("fish_hogog").Rows(j).Item(3) = dt_m.Rows(j).Item(1)
                Next

            End If

            ' Columns 4 and 5 take dt_o's header text and amount.
            If dt_o.Rows.Count > 0 Then
                For j As Integer = 0 To dt_o.Rows.Count - 1
                    ds_fish.Tables("fish_hogog").Rows(j).Item(4) = dt_o.Rows(j).Item(0)
                    ds_fish.Tables("fish_hogog").Rows(j).Item(5) = dt_o.Rows(j).Item(1)
                Next
            End If

        End If

        rep.SetDataSource(ds_fish)

        ' Year and month name come from the same selections that drove the queries above.
        rep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog3.t1.Text))

        rep.SetParameterValue("mah", Trim(set_name_mah(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex + 1)))

        rep.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog3.te2.Text))

        rep.SetParameterValue("shercat", Trim(name_shercat))

        ' The printed date is dRemoteDate passed through tabdil.
        rep.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        rep.SetParameterValue("mablag_pardakhty", mablagh_daryafty)
        Dim str_horof As String = ""


        Dim dt_bank As New DataTable
        ' Takes the account whose tarikh_ejra is the latest one on or before the first of the
        ' chosen month, for example "1402/07/01" for month 7. If nothing is found, the account text
        ' stays empty.
        dt_bank = objDbfunctions.FunQry(" select shomare_hesab from p_ep_bank_show where tarikh_ejra<='" & sql_str(Trim(G_Frm_M_gozaresh_Hogog3.t1.Text)) & "/" & (Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex) + 1).ToString("00") & "/01' and tarikh_ejra in ( select max(tarikh_ejra) from p_ep_bank_show where tarikh_ejra<='" & sql_str(Trim(G_Frm_M_gozaresh_Hogog3.t1.Text)) & "/" & (Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex) + 1).ToString("00") & "/01' and code_p=N'" & sql_str(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)) & "')and code_p=N'" & sql_str(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)) & "'  and code_a='" & sql_str(code_a) & "'  and code_sh='" & sql_str(code_sh) & "' and code_b='" & sql_str(code_b) & "' and code_da='" & sql_str(code_da) & "' and code_dy='" & sql_str(code_dy) & "'  ", ClsFunction.DataType.DataTable)

        ' Stays empty when no account row is found, so the sentence below carries no account
        ' number.
        Dim shomare_hesab As String = ""
        If dt_bank.Rows.Count > 0 Then
            shomare_hesab = Trim(dt_bank.Rows(0).Item(0).ToString)
        End If

        ' If converting the amount to words throws, str_horof stays empty and the report is still
        ' produced.
        Try
            str_horof = tabdel_harf(mablagh_daryafty.ToString)
        Catch ex As Exception

        End Try

        rep.SetParameterValue("mablag_pardakhty_ba_horof", str_horof)

        ' Joins the amount in words, the month name, the year and the account number into one
        ' sentence.
        rep.SetParameterValue("sharh", "مبلغ " & str_horof & " حقوق مزایای ماه " & set_name_mah(Val(G_Frm_M_gozaresh_Hogog3.c1.SelectedIndex) + 1) & " سال" & Trim(G_Frm_M_gozaresh_Hogog3.t1.Text) & "به شماره حساب" & shomare_hesab & " واریز شد")
        rep.SetParameterValue("code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        rep.SetParameterValue("name_p", Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString))

        ' taki shows the report modally in Form_gozaresh. Any other value prints one uncollated
        ' copy of pages 1 to 1000 and then closes and disposes the report.
        If noe = "taki" Then
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            Form_gozaresh.ShowDialog()
        Else
            rep.PrintToPrinter(1, False, 1, 1000)
            rep.Close()
            rep.Dispose()
        End If


    End Sub
End Class
