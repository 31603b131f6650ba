Imports System.Data.SqlClient

' The asset issue's toolbar buttons that nothing ran: new, previous and next (first and last are
' ToolStripButton7_Click and ToolStripButton5_Click).
Partial Public Class Form_Havale_Anbar_riyali_amval

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    ' The issue numbered just before (ToolStripButton8, "قبلی") or after (ToolStripButton6, "بعدی")
    ' the open one in this warehouse, while the open one is registered, empty or unnumbered.
    Private Sub ghabli_badi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click, ToolStripButton6.Click
        If Not (Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1) Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim ghabli As Boolean = sender Is ToolStripButton8
        Dim cmd As SqlCommand = havale_cmd("SELECT " & If(ghabli, "max", "min") & "(cast(code_h as int)) FROM havale_a1", False)
        cmd.CommandText &= " and cast(code_h as int)" & If(ghabli, "<", ">") & "@code"
        cmd.Parameters.AddWithValue("@code", If(Trim(TextBox1.Text) = "", If(ghabli, max_code(), 0), CInt(Val(TextBox1.Text))))
        Dim v As Object = cmd.ExecuteScalar()
        If v IsNot Nothing AndAlso Not IsDBNull(v) Then TextBox1.Text = CStr(Val(v.ToString))
    End Sub
End Class
