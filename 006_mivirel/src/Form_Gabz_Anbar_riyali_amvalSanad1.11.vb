Imports System.Data.SqlClient

' The asset receipt's toolbar buttons that nothing ran: print, attachments (kind 15, as its delete
' clears them and its twin the handover minutes opens them), and the first, previous, next and last
' receipt of the warehouse.
Partial Public Class Form_Gabz_Anbar_riyali_amvalSanad1

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If Trim(TextBox10.Text) = "" Or Trim(TextBox10.Text) = "-1" Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_zamayemD1.code_sform = Val(TextBox1.Text)
        Form_zamayemD1.Noe = "15"
        Form_zamayemD1.ShowDialog()
        Form_zamayemD1.Dispose()
        Form_zamayemD1.code_sform = "0"
        Form_zamayemD1.Noe = "0"
    End Sub

    ' First (ToolStripButton7), previous (8), next (6) and last (5) asset receipt of this
    ' warehouse, while the open one is registered, empty or unnumbered.
    Private Sub boro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click, ToolStripButton8.Click, ToolStripButton6.Click, ToolStripButton5.Click
        If Not (Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1) Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim sql As String = "SELECT max(code_g) FROM g_anbar1 where noe='b' and " & shartsalmalideh & " code_a=@code_a"
        If sender Is ToolStripButton7 Then sql = Replace(sql, "max(", "min(")
        If sender Is ToolStripButton8 And Trim(TextBox1.Text) <> "" Then sql &= " and code_g<@code"
        If sender Is ToolStripButton6 Then sql = Replace(sql, "max(", "min(") & " and code_g>@code"
        Dim cmd As New SqlCommand(sql, Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
        cmd.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        Dim v As Object = cmd.ExecuteScalar()
        If v IsNot Nothing AndAlso Not IsDBNull(v) Then TextBox1.Text = CStr(Val(v.ToString))
    End Sub
End Class
