' Handlers on this form start report printing. The A4 handler checks the samat table for a row
' with sabtdaramad='1' that matches the five code values. It then picks one of two report classes,
' configures it through seting and a selection formula, and shows it in Form_gozaresh as a modal
' dialog. The format-2 handler checks t3 and the grid selection, then calls print with six numbers
' read from the current row. It sets noeprinttaki to 2 only while that call runs.
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form

    Private Sub مستقیمToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مستقیمToolStripMenuItem.Click
        ' All six arguments are zero, where the format-2 handler passes values read from the
        ' selected grid row.
        print(0, 0, 0, 0, 0, 0)
    End Sub

    Private Sub A4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A4ToolStripMenuItem.Click
        Dim dt_sodor_now As New DataTable
        ' Only the row count is used. Any match selects vosol_chek_melatA4BdoneBank, and no match
        ' selects vosol_chek_melatA4. The five code values are joined into the SQL text as they
        ' stand.
        dt_sodor_now = objDbfunctions.FunQry("select sabtdaramad from samat where sabtdaramad='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dt_sodor_now.Rows.Count > 0 Then
            Dim rp As New vosol_chek_melatA4BdoneBank
            ' chap_samat is cleared before seting receives the report. The other branch does the
            ' same.
            chap_samat = False
            seting(rp)
            rp.SetParameterValue("name_sh", name_shercat)
            ' salmali and code go through Val, so they appear as bare numbers. For example, t1
            ' "12x" gives 12 and empty text gives 0. The five code fields are compared as quoted
            ' strings.
            rp.RecordSelectionFormula = "{nagde_vagozari_daryafty1.salmali}=" & Val(id_salmali) & " and {nagde_vagozari_daryafty1.code}=" & Val(t1.Text) & " and {nagde_vagozari_daryafty1.code_a}='" & code_a & "'  and {nagde_vagozari_daryafty1.code_sh}='" & code_sh & "' and {nagde_vagozari_daryafty1.code_b}='" & code_b & "' and {nagde_vagozari_daryafty1.code_da}='" & code_da & "' and {nagde_vagozari_daryafty1.code_dy}='" & code_dy & "'  "

            Form_gozaresh.CrystalReportViewer1.ReportSource = rp
        Else
            Dim rp As New vosol_chek_melatA4
            chap_samat = False
            seting(rp)
            rp.SetParameterValue("name_sh", name_shercat)
            rp.RecordSelectionFormula = "{nagde_vagozari_daryafty1.salmali}=" & Val(id_salmali) & " and {nagde_vagozari_daryafty1.code}=" & Val(t1.Text) & " and {nagde_vagozari_daryafty1.code_a}='" & code_a & "'  and {nagde_vagozari_daryafty1.code_sh}='" & code_sh & "' and {nagde_vagozari_daryafty1.code_b}='" & code_b & "' and {nagde_vagozari_daryafty1.code_da}='" & code_da & "' and {nagde_vagozari_daryafty1.code_dy}='" & code_dy & "'  "

            Form_gozaresh.CrystalReportViewer1.ReportSource = rp
        End If
        ' Runs after either branch has assigned ReportSource, so the viewer always opens with the
        ' report chosen above.
        Form_gozaresh.ShowDialog()
    End Sub

    Private Sub تنظیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تنظیماتToolStripMenuItem.Click
        Form_Tanzimat1.ShowDialog()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

    End Sub

    Private Sub چاپفرمت2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپفرمت2ToolStripMenuItem.Click
        ' Val returns 0 for empty or non-numeric text as well as for "0", so each of these cases
        ' stops here.
        If Val(t3.Text) = 0 Then

            Pmsgbox.ShowMessage(1, "فرم مورد نظر ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else

            Try
                ' If CurrentCell is Nothing, reading Selected throws. The catch shows the same
                ' message, so both cases stop before printing.
                If Not DataGridView1.CurrentCell.Selected Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            Try
                ' noeprinttaki is set back to 1 both after print and in the catch, so a failed
                ' print does not leave it at 2.
                noeprinttaki = 2
                ' Uses cell 27 and cells 37 to 41 of the current row. A cell whose Value is
                ' Nothing throws on ToString, and the catch reports that through ex.Message.
                print(Val(DataGridView1.CurrentRow.Cells(27).Value.ToString), Val(DataGridView1.CurrentRow.Cells(37).Value.ToString), Val(DataGridView1.CurrentRow.Cells(38).Value.ToString), Val(DataGridView1.CurrentRow.Cells(39).Value.ToString), Val(DataGridView1.CurrentRow.Cells(40).Value.ToString), Val(DataGridView1.CurrentRow.Cells(41).Value.ToString))
                noeprinttaki = 1
            Catch ex As Exception
                noeprinttaki = 1
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

End Class
