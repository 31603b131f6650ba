' Copies one monthly item amount, taken from the selected grid cell, to the personnel records
' returned for the employee code in t1 for the year in t3 and the month in c1. Control runs
' through guards (empty grid, rows already in the shared dt, recorded salary vouchers, a recorded
' tax payment, an item column), then a confirmation. Next it clears that month's calculated
' payroll for the employee code, bulk-inserts the missing item rows and sets the amount on
' matching rows. It ends by calling dg_show. Every query is scoped by the unit codes in set_data.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

#Region "کپی به سایر پرسنل"
    Private Sub کپیبهسایرپرسنلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کپیبهسایرپرسنلToolStripMenuItem.Click
        Try
            ' Commits any pending cell edit so the amount read below is the one typed; a failing
            ' commit is ignored and the old cell value is used.
            Try
                DataGridView1.EndEdit()
            Catch ex As Exception

            End Try

            If DataGridView1.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "پرسنلی برای کپی موجود نیست", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub
            End If

            ' dt is a form-level table shared with other code; any rows it still holds from an
            ' earlier query block the copy.
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, " برای ماه بعد حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If set_narmafzar.NoeMali <> 0 Then
                ' The voucher key is built from the year, month and employee code. With TDeh set,
                ' the check covers only the current unit. Otherwise it searches every unit and
                ' lists the dehyari names. Either check stops the save only when BSH is 0.
                Dim noe_a As String = Trim("shr_" & Trim(t3.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t1.Text))
                Dim noe_sph As String = Trim("sph_" & Trim(t3.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString)
                If TDeh.Text <> "" Then

                    dt = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf = '" & noe_a.Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 And Fensaro.set_data.BSH = 0 Then
                        Pmsgbox.ShowMessage(1, "سند حقوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If

                Else
                    ' Searches every unit and fetches the unit's dehyari name as column 1 through
                    ' a correlated subquery, so the message can say where the voucher exists.
                    dt = objDbfunctions.FunQry("select DISTINCT  noe_atf,(select name_dy from dehyari where a.code_dy=code_dy and a.code_da=code_da and a.code_b=code_b and a.code_sh=code_sh and a.code_a=code_a) as n  from sanad2 as a where noe_atf = '" & noe_a.Replace("'", "''") & "'   ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 And Fensaro.set_data.BSH = 0 Then

                        Dim lb As String = ""
                        ' Joins the names with " , ", so rows named A and B give "A , B".
                        For run = 0 To dt.Rows.Count - 1
                            If run = 0 Then
                                lb = dt.Rows(run).Item(1).ToString.Trim

                            Else
                                lb = lb & " , " & dt.Rows(run).Item(1).ToString.Trim
                            End If
                        Next

                        ' If every name is empty, lb stays empty and the copy goes on even though
                        ' voucher rows were found.
                        If lb <> "" Then
                            Pmsgbox.ShowMessage(1, "برای دهیاری " & lb & " سند حقوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' A tax payment recorded for this unit, year and month also blocks the copy, whatever
            ' NoeMali is.
            dt = objDbfunctions.FunQry("select Id from P_SanadPardakhtMaliyat where   Sal='" & Trim(t3.Text).Replace("'", "''") & "' and  mah='" & Trim(c1.SelectedIndex + 1).ToString & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برای ماه فوق پرداخت مالیات ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            ' Columns before index 6 are not item columns, so a cell there cannot be copied.
            If DataGridView1.CurrentCell.ColumnIndex < 6 Then
                Pmsgbox.ShowMessage(1, "لطفا آیتم مورد نظر را انتخاب  نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub
            End If
            Dim magdar As Double = 0

            ' Val reads only a leading number, so non-numeric text gives 0; a cell with no value
            ' throws and reaches the catch below.
            magdar = Val(DataGridView1.CurrentCell.Value.ToString)

            If Pmsgbox.ShowMessage(1, "آیا می خواهید کپی انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' Marks the employee code's month rows as not registered (sabt '0') before the
            ' calculated results are removed.
            objDbfunctions.FunQry(" update p_Ev_Etelaate_Mahane set  sabt='0' where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)

            ' Must run before the next delete, because its subquery picks code_p values from the
            ' p_M_Mohasebe_Hogog rows that statement removes.
            objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog_Mohasebe where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & "  and code_p in(select code_p from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & ") ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "  ", ClsFunction.DataType.DataTable)

            ' The deletes clear the month's calculated salary, deferred-amount and P_Mashmol
            ' results for this employee code in this unit.
            objDbfunctions.FunQry(" delete from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" delete from P_Mashmol where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

            Dim str_start As String
            Dim str_end As String
            ' Builds the month's start and end dates; month 3 of 1402 gives "1402/" & set_mah(3) &
            ' "/01" up to day 31.
            str_start = Trim(Trim(Val(t3.Text).ToString) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Trim((c1.SelectedIndex + 1).ToString)) & "/01")
            Select Case c1.SelectedIndex + 1
                ' Months 1 to 6 end on day 31, month 12 on day 29 and months 7 to 11 on day 30.
                Case Is < 7

                    str_end = Trim(Trim(Val(t3.Text).ToString) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Trim((c1.SelectedIndex + 1).ToString)) & "/31")

                Case 12
                    str_end = Trim(Trim(Val(t3.Text).ToString) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Trim((c1.SelectedIndex + 1).ToString)) & "/29")

                Case Else
                    str_end = Trim(Trim(Val(t3.Text).ToString) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Trim((c1.SelectedIndex + 1).ToString)) & "/30")

            End Select

            Dim data As New DataTable
            Dim avamel As New DataTable
            ' The filter on code_estakhdam '-1000' gives an empty table that only supplies the
            ' column layout for the rows added below.
            data = objDbfunctions.FunQry("SELECT        code_estakhdam, sal_jari, mah_jari, code_p, noe, name, magdar, moavage, sh_hokm, code_makhfi, sal_ejra, mah_ejra, olaviat, sabt, flag, sal_moaser, mah_moaser, magdar_aslahi, code_a, code_sh, code_b, " & " code_da, code_dy FROM        p_Ev_Etelaate_Mahane  where code_estakhdam='-1000' ", ClsFunction.DataType.DataTable)

            ' Personnel valid in the month for this employee code, excluding the current row's
            ' code_p (column 9), anyone who already has this item in the month, and anyone whose
            ' salary for the month is calculated in any unit.
            avamel = objDbfunctions.FunQry("select code_p,sh_hokm,olaviat from personel_motabar_mahane('" & str_start & "','" & str_end & "') where code_estekhdam=" & Val(t1.Text) & " and  code_p <>'" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString).Replace("'", "''") & "'" & _
                                "  and code_p not in(select code_p from p_Ev_Etelaate_Mahane where code_estakhdam='" & Val(t1.Text) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    AND sal_jari='" & Val(t3.Text) & "' and mah_jari='" & Val(c1.SelectedIndex + 1).ToString & "'  and name=N'" & Trim(DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Tag).Replace("'", "''") & "'   )" & _
                                "  and code_p  not in( select code_p from p_M_Mohasebe_Hogog where sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "  )", ClsFunction.DataType.DataTable)

            If avamel.Rows.Count > 0 Then
                For i = 0 To avamel.Rows.Count - 1

                    ' Values go in the table's column order: column Name as noe, Tag as name,
                    ' ToolTipText as code_makhfi, and the amount as magdar, moavage and
                    ' magdar_aslahi, with sabt and flag 0.
                    data.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, avamel.Rows(i).Item(0).ToString, DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name.ToString, Trim(DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Tag), magdar, magdar, avamel.Rows(i).Item(1).ToString, Trim(DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).ToolTipText), Val(t3.Text), Val(c1.SelectedIndex) + 1, avamel.Rows(i).Item(2).ToString, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, magdar, set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy)

                Next i

                If data.Rows.Count > 0 Then

                    ' No column mappings are set, so SqlBulkCopy matches columns by position and
                    ' the table's column order must match p_Ev_Etelaate_Mahane.
                    Using copy As New SqlClient.SqlBulkCopy(Fensaro.set_data.con)
                        ' The timeout is in seconds, and rows are sent in batches of 1000.
                        copy.BulkCopyTimeout = 600
                        copy.DestinationTableName = "p_Ev_Etelaate_Mahane"
                        copy.BatchSize = 1000
                        copy.WriteToServer(data)
                    End Using
                End If

            End If

            ' Sets magdar and moavage, but not magdar_aslahi, on every matching row of the month,
            ' both new and existing. Rows match on the first character of noe and on name, and
            ' code_p values with calculated salary are skipped.
            objDbfunctions.FunQry("update  p_Ev_Etelaate_Mahane set  magdar='" & magdar & "',moavage='" & magdar & "' where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "  and substring(noe,1,1)  ='" & Trim(Mid(DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name.ToString, 1, 1)).Replace("'", "''") & "' and  name=N'" & Trim(DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Tag).Replace("'", "''") & "' and code_p  not in( select code_p from p_M_Mohasebe_Hogog where sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "  )", ClsFunction.DataType.DataTable)

            ' Reloads the grid so it shows the copied amounts.
            dg_show()
        Catch ex As Exception
            ' Any failure ends here with the select-an-item message, including a missing current
            ' cell or a failed query, and any steps already run stay applied.
            Pmsgbox.ShowMessage(1, "لطفا آیتم مورد نظر را انتخاب  نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
        End Try

    End Sub

#End Region

End Class
