Imports System.Data.SqlClient

' The goods issue's toolbar buttons, as its twin the asset issue wires its own (Button11_Click,
' Button12_Click, Button18_Click, Button9_Click, ToolStripButton7/5_Click): register, delete,
' unregister, print, back, and the first, previous, next and last issue of the warehouse.
Partial Public Class Form_Havale_Anbar_riyali

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_a()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ' First (ToolStripButton7), previous (8), next (6) and last (5) issue of this warehouse and
    ' year, while the open one is registered, empty or unnumbered.
    Private Sub boro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click, ToolStripButton8.Click, ToolStripButton6.Click, ToolStripButton5.Click
        If Not (Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1) Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim code As Integer = If(Trim(TextBox1.Text) = "", max_code(), CInt(Val(TextBox1.Text)))
        Dim sql As String = "SELECT max(cast(code_h as int)) FROM havale_a1 where noe='a' and salmali=@salmali and code_a=@code_a"
        If sender Is ToolStripButton7 Then sql = Replace(sql, "max(", "min(")
        If sender Is ToolStripButton8 Then sql &= " and cast(code_h as int)<@code"
        If sender Is ToolStripButton6 Then sql = Replace(sql, "max(", "min(") & " and cast(code_h as int)>@code"
        Dim cmd As New SqlCommand(sql, Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
        cmd.Parameters.AddWithValue("@code", code)
        Dim v As Object = cmd.ExecuteScalar()
        If v IsNot Nothing AndAlso Not IsDBNull(v) Then TextBox1.Text = CStr(Val(v.ToString))
    End Sub
End Class
