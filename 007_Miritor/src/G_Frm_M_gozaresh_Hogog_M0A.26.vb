' Builds and outputs a Crystal payslip report for one employee, the grid row picked on this form,
' using the year, month and other options chosen on G_Frm_M_gozaresh_Hogog01a.
' print_fishfogoladekarayi first takes the work-record labels from a stored procedure and fills in
' each label's day, hour and minute text from p_Ev_Etelaate_Mahane. It then reads the grid's
' visible "M" columns into an amount list. Next it merges these lists side by side into DataSet1's
' fish_hogog table, adds the photo and the bank account, and sets the report parameters. The
' toolbar handlers either open that report for the current row or export the grid to Excel.
Imports EngineOffice
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' row_count indexes DataGridView1, and cell 0 of that row is used as the employee's code_p
    ''' throughout. noe "taki" shows the report in a modal viewer, and any other value sends it
    ''' straight to the printer.
    ''' </summary>
    Private Sub print_fishfogoladekarayi(ByVal row_count As Integer, ByVal noe As String)
        ' Holds the amount of the "فوق العاده کارایی" grid column. It becomes the paid-amount
        ' parameter and the source of its spelled-out text, and stays 0 when that column is absent
        ' or zero.
        Dim z1 As Decimal = 0
        Dim data_set1 As New DataSet1
        ' Work-record rows as label, noe and magdar, later written into the report's first two
        ' columns.
        Dim dt As New DataTable
        dt.Columns.Add("name")
        dt.Columns.Add("noe")
        dt.Columns.Add("magdar")
        If DataGridView1.Rows.Count > 0 Then
            Dim dt_karkard As New DataTable
            Dim da_karkard As New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            da_karkard.SelectCommand.CommandType = CommandType.StoredProcedure
            da_karkard.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            ' The month is passed as the combo's SelectedIndex + 1, so index 0 means month 1; the
            ' same conversion is repeated in every later query.
            da_karkard.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim((G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1).ToString))
            da_karkard.Fill(dt_karkard)

            ' Filters the procedure's rows down to the selected employment type and the current
            ' code_a/code_sh/code_b/code_da/code_dy scope. It drops the "کارکرد عادی" label and
            ' rows with olaviat 10.
            dt_karkard.DefaultView.RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            If dt_karkard.DefaultView.Count > 0 Then
                For ik As Integer = 0 To dt_karkard.DefaultView.Count - 1
                    ' Takes positional columns 9 and 13 of the procedure's result as the label and
                    ' its noe. magdar starts at 0 as a placeholder for the duration text computed
                    ' below.
                    dt.Rows.Add(Trim(dt_karkard.DefaultView.Item(ik).Item(9).ToString), Trim(dt_karkard.DefaultView.Item(ik).Item(13).ToString), 0)
                Next
                ' Appended only when at least one work row matched. Its magdar is later
                ' overwritten from the grid's "کارکرد موثر" column.
                dt.Rows.Add("کارکرد موثر", "", 0)
            End If

        End If

        Dim report As New rep_fish_hogog1Payankar
        Call rep_set.seting(report)


        Dim dt_M As New DataTable
        Dim dt_o As New DataTable
        dt_M.Columns.Add("name")
        ' Typed Decimal so the report receives numeric amounts, while dt's magdar stays text.
        dt_M.Columns.Add("magdar", GetType(Decimal))
        dt_o.Columns.Add("name")
        dt_o.Columns.Add("magdar", GetType(Decimal))
        If dt.Rows.Count > 0 Then
            Dim dtt As New DataTable
            For ik As Integer = 0 To dt.Rows.Count - 1
                Dim s_rooz As Integer = 0
                Dim s_saat As Integer = 0
                Dim s_daghighe As Integer = 0
                Dim str_k As String = ""

                ' The "کارکرد عیدی" label is matched exactly by name, while every other label is
                ' matched with LIKE '%label%'. A shorter label can therefore also pick up entries
                ' whose names contain it.
                If Trim(dt.Rows(ik).Item(0).ToString) = "کارکرد عیدی" Then
                    dtt = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "' and name = '" & Replace(Trim(dt.Rows(ik).Item(0).ToString), "'", "''") & "' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                Else
                    dtt = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "' and name like N'%" & Replace(Trim(dt.Rows(ik).Item(0).ToString), "'", "''") & "%' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                End If
                If dtt.Rows.Count > 0 Then
                    For ij As Integer = 0 To dtt.Rows.Count - 1
                        ' Each matching entry name assigns one unit by keyword. "روز" and "مورد"
                        ' both write the day count, so a later matching entry overwrites an
                        ' earlier one. Val takes only the leading numeric part of magdar.
                        If InStr(dtt.Rows(ij).Item(0).ToString, "روز") Then s_rooz = Val(dtt.Rows(ij).Item(1).ToString)
                        If InStr(dtt.Rows(ij).Item(0).ToString, "مورد") Then s_rooz = Val(dtt.Rows(ij).Item(1).ToString)
                        If InStr(dtt.Rows(ij).Item(0).ToString, "ساعت") Then s_saat = Val(dtt.Rows(ij).Item(1).ToString)
                        If InStr(dtt.Rows(ij).Item(0).ToString, "دقیقه") Then s_daghighe = Val(dtt.Rows(ij).Item(1).ToString)
                    Next
                End If
                ' Formats the duration: days 3, hours 2, minutes 30 gives "3 _ 2 : 30"; days 0,
                ' hours 2, minutes 0 gives "2 : 0"; days 3 alone gives "3". When all three are 0,
                ' str_k stays empty.
                If s_rooz > 0 And (s_saat > 0 Or s_daghighe > 0) Then str_k = s_rooz.ToString & " _ " & s_saat.ToString & " : " & s_daghighe.ToString
                If s_rooz = 0 And (s_saat > 0 Or s_daghighe > 0) Then str_k = s_saat.ToString & " : " & s_daghighe.ToString
                If s_rooz > 0 And (s_saat = 0 And s_daghighe = 0) Then str_k = s_rooz.ToString

                dt.Rows(ik).Item(2) = str_k
            Next
        End If
        '------fogoladekari
        For i As Integer = 2 To DataGridView1.Columns.Count - 1
            If DataGridView1.Columns(i).Visible = True Then
                If Trim(DataGridView1.Columns(i).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(i).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(i).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(i).Name) = "sum_moavage_k" Then
                    If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                    End If
                End If
                If Trim(DataGridView1.Columns(i).Name) = "sum_moavage" Then
                    If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                    End If
                End If
                ' Mid is 1-based, so this is the first character of the column name, and the
                ' comparison is case-sensitive.
                Dim f_M_o As String = Mid(Trim(DataGridView1.Columns(i).Name), 1, 1)
                If f_M_o = "M" Then
                    If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then '----paye  m  tedad driaft va nahve mohasebe
                        If Trim(DataGridView1.Columns(i).HeaderText) <> "کارکرد موثر" Then
                            If Trim(DataGridView1.Columns(i).HeaderText) = "فوق العاده کارایی" Then
                                ' Only the "فوق العاده کارایی" header is listed. If several
                                ' visible columns had that header, z1 would keep the last one's
                                ' value.
                                dt_M.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                                z1 = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                            End If
                        Else
                            ' The grid's "کارکرد موثر" value replaces the placeholder appended
                            ' earlier. When dt is empty, that value is not shown anywhere.
                            If dt.Rows.Count > 0 Then
                                For ij As Integer = 0 To dt.Rows.Count - 1
                                    If Trim(dt.Rows(ij).Item(0).ToString) = "کارکرد موثر" Then
                                        dt.Rows(ij).Item(2) = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                                    End If
                                Next
                            End If
                        End If
                    End If
                ElseIf f_M_o = "o" Or f_M_o = "v" Then
                    If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                    End If
                End If
            End If
        Next

        ' The report table needs as many rows as the longest of the three lists. For example, 4
        ' work rows and 1 amount row give 4 rows, and the shorter list leaves its cells as blanks
        ' and zeros.
        Dim len As Integer = 0
        If dt.Rows.Count > 0 Then len = dt.Rows.Count
        If dt_M.Rows.Count > len Then len = dt_M.Rows.Count
        If dt_o.Rows.Count > len Then len = dt_o.Rows.Count
        If len > 0 Then
            For ik As Integer = 0 To len - 1
                ' Pre-creates blank rows so that each list can be written into its own column pair
                ' by index: 0–1 for work, 2–3 for dt_M and 4–5 for dt_o.
                data_set1.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0)
            Next
            If dt.Rows.Count > 0 Then
                For ik As Integer = 0 To dt.Rows.Count - 1
                    data_set1.Tables("fish_hogog").Rows(ik).Item(0) = dt.Rows(ik).Item(0)
                    data_set1.Tables("fish_hogog").Rows(ik).Item(1) = dt.Rows(ik).Item(2)
                Next
            End If
            If dt_M.Rows.Count > 0 Then
                For ik As Integer = 0 To dt_M.Rows.Count - 1
                    data_set1.Tables("fish_hogog").Rows(ik).Item(2) = dt_M.Rows(ik).Item(0)
                    data_set1.Tables("fish_hogog").Rows(ik).Item(3) = dt_M.Rows(ik).Item(1)
                Next
            End If
            If dt_o.Rows.Count > 0 Then
                For ik As Integer = 0 To dt_o.Rows.Count - 1
                    data_set1.Tables("fish_hogog").Rows(ik).Item(4) = dt_o.Rows(ik).Item(0)
                    data_set1.Tables("fish_hogog").Rows(ik).Item(5) = dt_o.Rows(ik).Item(1)
                Next
            End If
        End If

        Dim da_1image As SqlDataAdapter = New SqlDataAdapter("select pic,code_p from    p_etlate_persnel where code_p='" & Replace(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), "'", "''") & "'    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", Fensaro.set_data.con)
        Dim dt_o1 As New DataTable
        Try
            ' Errors while loading the photo row are swallowed, so the report is still produced
            ' without the picture.
            da_1image.Fill(data_set1.Tables("p_etlate_persnel"))
        Catch
        End Try
        If data_set1.Tables("fish_hogog").Rows.Count > 0 Then
            For ik As Integer = 0 To data_set1.Tables("fish_hogog").Rows.Count - 1
                ' Column 6 repeats the employee code on every row, including rows that hold only
                ' one list's data.
                data_set1.Tables("fish_hogog").Rows(ik).Item(6) = Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)
            Next
        End If

        report.SetDataSource(data_set1)
        report.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        report.SetParameterValue("mah", Trim(DateFunction.set_name_mah((G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))))
        report.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
        ' NoeMali 3 replaces the company name with a fixed prefix plus TDeh's text.
        If NoeMali = 3 Then
            report.SetParameterValue("shercat", "دهیاری " + Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            report.SetParameterValue("shercat", Trim(name_shercat))
        End If
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            report.SetParameterValue("tarikh", "")
        Else
            ' When CheckBx2 is unchecked, the date comes from dRemoteDate converted by
            ' MiladiToShamsi.tabdil. When it is checked, the date prints blank.
            report.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If
        report.SetParameterValue("mablag_pardakhty", z1)
        Dim dt_shomare_hesab As New DataTable
        ' The subquery finds this employee's latest tarikh_ejra on or before @tarikh. The outer
        ' query returns that row's account number, and only the first returned row is used below.
        Dim da_shomare_hesab As New SqlDataAdapter(" select shomare_hesab from p_ep_bank_show where   NoeHesab=N'حساب شخص'  and   tarikh_ejra<=@tarikh  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and tarikh_ejra in ( select max(tarikh_ejra) from p_ep_bank_show where  NoeHesab=N'حساب شخص'  and   tarikh_ejra<=@tarikh and code_p=@code_p  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )and code_p=@code_p", Fensaro.set_data.con)
        ' Month is zero-padded so the text compares in order against tarikh_ejra. For example,
        ' year text Y with SelectedIndex 2 gives "Y/03/01".
        da_shomare_hesab.SelectCommand.Parameters.AddWithValue("@tarikh", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString("00") & "/01")
        da_shomare_hesab.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        Try
            da_shomare_hesab.Fill(dt_shomare_hesab)
        Catch ex As Exception
            ' A failed account lookup closes and disposes the report and leaves the method before
            ' anything is shown or printed.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            report.Close()
            report.Dispose()
            Exit Sub
        End Try
        Dim shomare_hesab As String = ""
        If dt_shomare_hesab.Rows.Count > 0 Then
            shomare_hesab = Trim(dt_shomare_hesab.Rows(0).Item(0).ToString)
        End If
        Dim mablagtxt As String = ""
        Try
            ' If the amount-to-words conversion throws, the text stays empty and the description
            ' is built without it.
            mablagtxt = DateFunction.tabdel_harf((z1.ToString)).ToString
        Catch ex As Exception

        End Try
        report.SetParameterValue("mablag_pardakhty_ba_horof", mablagtxt)
        report.SetParameterValue("sharh", "مبلغ " & mablagtxt & " فوق العاده کارایی  سال" & (Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "به شماره حساب" & shomare_hesab & " واریز شد"))
        report.SetParameterValue("code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        report.SetParameterValue("name_p", Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString))

        ' CheckBx1 switches the NoeNarafzar parameter between "3" and "1".
        If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked = True Then report.SetParameterValue("NoeNarafzar", "3") Else report.SetParameterValue("NoeNarafzar", "1")
        report.SetParameterValue("Noe", "فیش حقوق فوق العاده کارایی")
        Try
            If noe = "taki" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = report
                Form_gozaresh.ShowDialog()
            Else
                ' Prints one uncollated copy of pages 1 through 1000 to the report's printer.
                report.PrintToPrinter(1, False, 1, 1000)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Finally
            ' Runs after the modal viewer closes or after printing, so the report is released on
            ' both paths.
            report.Close()
            report.Dispose()
        End Try
    End Sub
    Private Sub ToolStripLabel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel4.Click

        ' Requires exactly one selected row and more than two grid rows. The current cell's row
        ' must also not be the grid's last row.
        If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 _
       Then

            If DataGridView1.CurrentCell.RowIndex <> DataGridView1.Rows.Count - 1 Then
                print_fishfogoladekarayi(DataGridView1.CurrentCell.RowIndex, "taki")
                Exit Sub
            End If
        End If
        ' Reached whenever any of those checks fails.
        Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Exports only when the grid has rows.
        If DataGridView1.Rows.Count > 0 Then ClsFunction.ExportToExceldgolde(DataGridView1)
    End Sub
End Class
