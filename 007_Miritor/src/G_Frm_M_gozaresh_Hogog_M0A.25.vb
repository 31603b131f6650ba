' Builds a Crystal Report for the person in one DataGridView1 row, then previews or prints it.
' Year, month and employment code come from the G_Frm_M_gozaresh_Hogog01a form. A stored procedure
' lists that month's work items, and each item's day, hour and minute figures are queried and
' formatted as text. Visible grid columns feed a second list, and the lists are laid side by side
' into DataSet1's fish_hogog table with the person's picture, report parameters and most recent
' account number. Every query is also narrowed by the shared code_a, code_sh, code_b, code_da and
' code_dy values over the shared connection con.
Imports Fensaro
Imports Fensaro.Classes.General
Imports System.Data.SqlClient

Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' row_count is the DataGridView1 row index of the person, not a count: cell 0 of that row is
    ''' used as code_p and cell 1 as name_p. noe = "taki" opens a preview dialog, and any other
    ''' value prints directly.
    ''' </summary>
    Private Sub print_fishPayanKar(ByVal row_count As Integer, ByVal noe As String)


        ' Holds the amount from the "پایان کار" column. It stays 0 when that column is hidden or
        ' zero, and the report's paid-amount parameters and description are built from it.
        Dim mojodi As Decimal = 0
        Dim ds As New DataSet1
        ' Work-item list with columns name, noe and magdar. magdar starts as 0 and is replaced
        ' below by formatted text or a grid value.
        Dim dtEtelaat_karkard As New DataTable
        dtEtelaat_karkard.Columns.Add("name")
        dtEtelaat_karkard.Columns.Add("noe")
        dtEtelaat_karkard.Columns.Add("magdar")


        If DataGridView1.Rows.Count > 0 Then

            ' Work items are only loaded when the grid has rows. With an empty grid this list
            ' stays empty and only the benefit side can reach the report.
            Dim da_Etelaat_karkard As New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", con)
            Dim dt_Etelaat_karkard As New DataTable
            da_Etelaat_karkard.SelectCommand.CommandType = CommandType.StoredProcedure
            da_Etelaat_karkard.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            ' The month index is zero-based in the combo box, so 1 is added to give month numbers
            ' 1 to 12.
            da_Etelaat_karkard.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))
            da_Etelaat_karkard.Fill(dt_Etelaat_karkard)

            Dim dv_Etelaat_karkard As DataView = dt_Etelaat_karkard.DefaultView


            ' Setting RowFilter on DefaultView also filters dt_Etelaat_karkard.DefaultView, which
            ' the count and loop below read. That is why they see only matching rows.
            dv_Etelaat_karkard.RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            If dt_Etelaat_karkard.DefaultView.Count > 0 Then
                Dim i_Etelaat_karkard As Integer
                For i_Etelaat_karkard = 0 To dt_Etelaat_karkard.DefaultView.Count - 1
                    ' Columns 9 and 13 are read by position, so the stored procedure's column
                    ' order must not change.
                    dtEtelaat_karkard.Rows.Add(Trim(dt_Etelaat_karkard.DefaultView.Item(i_Etelaat_karkard).Item(9).ToString), Trim(dt_Etelaat_karkard.DefaultView.Item(i_Etelaat_karkard).Item(13).ToString), 0)
                Next
                ' A fixed "کارکرد موثر" row is appended after the loaded items. Its value can
                ' later be overwritten from the grid column with the same header.
                dtEtelaat_karkard.Rows.Add("کارکرد موثر", "", 0)
            End If
        End If
        Dim rep As New rep_fish_hogog1Payankar
        rep_set.seting(rep)
        Dim dt_mazaya As New DataTable
        Dim dt_kosor As New DataTable

        dt_mazaya.Columns.Add("name")
        dt_mazaya.Columns.Add("magdar", GetType(Decimal))

        dt_kosor.Columns.Add("name")
        dt_kosor.Columns.Add("magdar", GetType(Decimal))


        If dtEtelaat_karkard.Rows.Count > 0 Then
            Dim dt As New DataTable

            ' For each work item, its stored figures for this person and month are fetched and
            ' turned into one display string in column 2.
            For i = 0 To dtEtelaat_karkard.Rows.Count - 1

                Dim Rooz_karkard As Integer = 0
                Dim Saat_karkard As Integer = 0
                Dim Daghighe_karkard As Integer = 0
                Dim kol_karkard As String = ""


                ' This one name is matched exactly, while the other branch uses LIKE '%name%', so
                ' names containing it are not caught here.
                If Trim(dtEtelaat_karkard.Rows(i).Item(0).ToString) = "کارکرد عیدی" Then
                    dt = (objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows.Item(row_count).Cells(0).Value.ToString), "'", "''") & "' and name = '" & Replace(Trim(dtEtelaat_karkard.Rows(i).Item(0).ToString), "'", "''") & "' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable))

                Else
                    dt = (objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows.Item(row_count).Cells(0).Value.ToString), "'", "''") & "' and name like N'%" & Replace(Trim(dtEtelaat_karkard.Rows(i).Item(0).ToString), "'", "''") & "%' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable))
                End If

                ' Each result row is classified by which word its name contains. If several rows
                ' match the same word, the last one wins. InStr returns a position, and any
                ' non-zero position counts as True.
                If dt.Rows.Count > 0 Then
                    For j = 0 To dt.Rows.Count - 1
                        If InStr(dt.Rows(j).Item(0).ToString(), "روز") Then Rooz_karkard = Val(dt.Rows(j).Item(1).ToString)
                        If InStr(dt.Rows(j).Item(0).ToString(), "مورد") Then Rooz_karkard = Val(dt.Rows(j).Item(1).ToString)
                        If InStr(dt.Rows(j).Item(0).ToString(), "ساعت") Then Saat_karkard = Val(dt.Rows(j).Item(1).ToString)
                        If InStr(dt.Rows(j).Item(0).ToString(), "دقیقه") Then Daghighe_karkard = Val(dt.Rows(j).Item(1).ToString)

                    Next

                End If
                ' Format by which parts are non-zero, e.g. 12 days, 3 hours, 0 minutes gives "12 _
                ' 3 : 0". 0 days, 2 hours, 30 minutes gives "2 : 30". 5 days alone gives "5". When
                ' all are zero the string stays empty.
                If Rooz_karkard > 0 And (Saat_karkard > 0 Or Daghighe_karkard > 0) Then kol_karkard = Rooz_karkard.ToString & " _ " & Saat_karkard.ToString & " : " & Daghighe_karkard.ToString
                If Rooz_karkard = 0 And (Saat_karkard > 0 Or Daghighe_karkard > 0) Then kol_karkard = Saat_karkard.ToString & " : " & Daghighe_karkard.ToString
                If Rooz_karkard > 0 And (Saat_karkard = 0 And Daghighe_karkard = 0) Then kol_karkard = Rooz_karkard.ToString

                dtEtelaat_karkard.Rows(i).Item(2) = kol_karkard

            Next
        End If
        ' Columns 0 and 1 hold the person's code and name, so the scan starts at index 2. Hidden
        ' columns are ignored for the report lists.
        For k = 2 To DataGridView1.Columns.Count - 1
            If DataGridView1.Columns(k).Visible = True Then
                If Trim(DataGridView1.Columns(k).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(k).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(k).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(k).Name) = "sum_moavage_k" Then
                    If Val(DataGridView1.Rows(row_count).Cells(k).Value.ToString) <> 0 Then


                    End If
                End If

                If Trim(DataGridView1.Columns(k).Name) = "sum_moavage" Then
                    If Val(DataGridView1.Rows(row_count).Cells(k).Value.ToString) <> 0 Then

                    End If
                End If

                ' Mid with start 1 takes the first character of the column name. The comparison is
                ' case-sensitive, so only a capital "M" enters this branch.
                Dim firts_char As String = Mid(Trim(DataGridView1.Columns(k).Name), 1, 1)
                If firts_char = "M" Then
                    If Val(DataGridView1.Rows(row_count).Cells(k).Value.ToString) <> 0 Then

                        ' Among "M" columns with a non-zero value, only the "پایان کار" header is
                        ' added to the benefit list and stored in mojodi. A "کارکرد موثر" header
                        ' instead writes its value into the matching work-item row.
                        If Trim(DataGridView1.Columns(k).HeaderText) <> "کارکرد موثر" Then
                            If Trim(DataGridView1.Columns(k).HeaderText) = "پایان کار" Then
                                dt_mazaya.Rows.Add(Trim(DataGridView1.Columns(k).HeaderText), Val(DataGridView1.Rows(row_count).Cells(k).Value.ToString))
                                mojodi = Val(DataGridView1.Rows(row_count).Cells(k).Value.ToString)
                            End If

                        Else
                            If dtEtelaat_karkard.Rows.Count > 0 Then
                                For i = 0 To dtEtelaat_karkard.Rows.Count - 1
                                    If Trim(dtEtelaat_karkard.Rows(i).Item(0).ToString) = "کارکرد موثر" Then
                                        dtEtelaat_karkard.Rows(i).Item(2) = Val(DataGridView1.Rows(row_count).Cells(k).Value.ToString)


                                    End If
                                Next
                            End If
                        End If

                    End If
                ElseIf firts_char = "o" Or firts_char = "v" Then
                    If Val(DataGridView1.Rows(row_count).Cells(k).Value.ToString) <> 0 Then

                    End If
                End If
            End If



            If Trim(DataGridView1.Columns(k).Name) = "sum_daryafti" Then

            End If

        Next k

        ' The output table needs as many rows as the longest of the three lists. For example, 4
        ' work items and 1 benefit give 4 rows.
        Dim max As Integer = 0
        If dtEtelaat_karkard.Rows.Count > 0 Then max = dtEtelaat_karkard.Rows.Count
        If dt_mazaya.Rows.Count > max Then max = dt_mazaya.Rows.Count
        If dt_kosor.Rows.Count > max Then max = dt_kosor.Rows.Count
        If max > 0 Then
            For i = 0 To max - 1
                ' Blank rows are pre-added so that each list can fill its own column pair by
                ' index. Row i then shows item i of each list side by side, and the shorter lists
                ' leave blanks.
                ds.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0)
            Next

            If dtEtelaat_karkard.Rows.Count > 0 Then
                For i = 0 To dtEtelaat_karkard.Rows.Count - 1
                    ds.Tables("fish_hogog").Rows(i).Item(0) = dtEtelaat_karkard.Rows(i).Item(0)
                    ds.Tables("fish_hogog").Rows(i).Item(1) = dtEtelaat_karkard.Rows(i).Item(2)
                Next

            End If
            If dt_mazaya.Rows.Count > 0 Then
                For i = 0 To dt_mazaya.Rows.Count - 1
                    ds.Tables("fish_hogog").Rows(i).Item(2) = dt_mazaya.Rows(i).Item(0)
                    ds.Tables("fish_hogog").Rows(i).Item(3) = dt_mazaya.Rows(i).Item(1)
                Next

            End If
            If dt_kosor.Rows.Count > 0 Then
                For i = 0 To dt_kosor.Rows.Count - 1
                    ds.Tables("fish_hogog").Rows(i).Item(4) = dt_kosor.Rows(i).Item(0)
                    ds.Tables("fish_hogog").Rows(i).Item(5) = dt_kosor.Rows(i).Item(1)
                Next

            End If

        End If





        ' Loads the person's picture row into DataSet1's p_etlate_persnel table, using the same
        ' code and scope filters.
        Dim dta_pic As New SqlDataAdapter("select pic,code_p from    p_etlate_persnel where code_p='" & Replace(Trim(DataGridView1.Rows.Item(row_count).Cells(0).Value.ToString), "'", "''") & "'    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", con)
        Dim dt_pic As New DataTable
        Try
            ' A failed picture load is swallowed, so the report still prints without the picture.
            dta_pic.Fill(ds.Tables("p_etlate_persnel"))
        Catch

        End Try

        If ds.Tables("fish_hogog").Rows.Count > 0 Then

            For i = 0 To ds.Tables("fish_hogog").Rows.Count - 1

                ' Each fish_hogog row gets the same person code in column 6, matching the code_p
                ' of the picture row loaded above.
                ds.Tables("fish_hogog").Rows(i).Item(6) = Trim(DataGridView1.Rows.Item(row_count).Cells(0).Value.ToString)


            Next

        End If


        rep.SetDataSource(ds)


        rep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        ' set_name_mah receives the 1-based month number.
        rep.SetParameterValue("mah", Trim(set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))

        rep.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
        ' When set_narmafzar.NoeMali is 3, the company parameter is a fixed prefix plus the TDeh
        ' text. Otherwise it is the shared name_shercat.
        If set_narmafzar.NoeMali = 3 Then
            rep.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            rep.SetParameterValue("shercat", Trim(name_shercat))
        End If


        ' Checking CheckBx2 leaves the date parameter blank. Otherwise dRemoteDate's parts are
        ' passed through tabdil.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            rep.SetParameterValue("tarikh", "")
        Else
            rep.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If

        rep.SetParameterValue("mablag_pardakhty", mojodi)

        Dim dt_Shomare_hesab_Personel As DataTable
        ' Picks the account row with the latest tarikh_ejra on or before the first day of the
        ' report month, e.g. year 1402 and month 3 give '1402/03/01'. The month is padded to two
        ' digits because the dates are compared as strings.
        dt_Shomare_hesab_Personel = (objDbfunctions.FunQry(" select shomare_hesab from p_ep_bank_show where   NoeHesab=N'حساب شخص'  and   tarikh_ejra<='" & Replace(Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text), "'", "''") & "/" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString("00") & "/01'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and tarikh_ejra in ( select max(tarikh_ejra) from p_ep_bank_show where  NoeHesab=N'حساب شخص'  and   tarikh_ejra<='" & Replace(Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text), "'", "''") & "/" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString("00") & "/01' and code_p=N'" & Replace(Trim(DataGridView1.Rows.Item(row_count).Cells(0).Value.ToString), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )and code_p=N'" & Replace(Trim(DataGridView1.Rows.Item(row_count).Cells(0).Value.ToString), "'", "''") & "'", ClsFunction.DataType.DataTable))
        Dim shomare_hesab As String = ""
        ' Only the first returned row is used. When no account exists, the description shows an
        ' empty account number.
        If dt_Shomare_hesab_Personel.Rows.Count > 0 Then shomare_hesab = Trim(dt_Shomare_hesab_Personel.Rows.Item(0).Item(0).ToString)

        Dim mablagh_horof As String = ""

        ' If tabdel_harf throws, the amount text stays empty and the report is still produced.
        Try
            mablagh_horof = tabdel_harf(mojodi.ToString)
        Catch ex As Exception

        End Try

        rep.SetParameterValue("mablag_pardakhty_ba_horof", mablagh_horof)

        rep.SetParameterValue("sharh", "مبلغ " & mablagh_horof & " پایان کار   سال" & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "به شماره حساب" & shomare_hesab & " واریز شد")

        rep.SetParameterValue("code_p", Trim(DataGridView1.Rows.Item(row_count).Cells(0).Value.ToString))
        rep.SetParameterValue("name_p", Trim(DataGridView1.Rows.Item(row_count).Cells(1).Value.ToString))
        ' CheckBx1 selects the value "3" or "1" for the NoeNarafzar report parameter.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked = True Then
            rep.SetParameterValue("NoeNarafzar", "3")
        Else
            rep.SetParameterValue("NoeNarafzar", "1")
        End If
        rep.SetParameterValue("Noe", "فیش حقوق  پایان کار")
        Try
            ' The preview path assigns the report to the shared Form_gozaresh viewer and blocks
            ' until the dialog closes.
            If noe = "taki" Then

                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                Form_gozaresh.ShowDialog()

            Else
                ' Prints one copy, uncollated, pages 1 through 1000, to the report's configured
                ' printer.
                rep.PrintToPrinter(1, False, 1, 1000)

            End If


        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Finally
            ' The report is closed and disposed in both paths and after any error, so a report is
            ' released even when the viewer dialog has already been closed.
            rep.Close()
            rep.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Previews the report for the grid's current row.
    ''' </summary>
    Private Sub ToolStripLabel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel3.Click
        ' Needs exactly one selected row and at least three grid rows. Every failing case falls
        ' through to the error message below.
        If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 Then
            ' The last grid row is never printed. Choosing it falls through to the same "not
            ' selected" message.
            If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then

            Else
                print_fishPayanKar(DataGridView1.CurrentCell.RowIndex, "taki")
                Exit Sub
            End If

        End If
        Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub

End Class
