' Keeps the date and number fields of a filter form formatted and mirrored. Typing in t23 or t24
' reformats their digits as ####/##/##. Text in t23 and t21 is copied into t24 and t22, and the
' toolbar button passes control to nomayesh.
Option Compare Text
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Partial Public Class Form_Kh_Nagd_Filter
    Inherits System.Windows.Forms.Form

    Friend WithEvents t22 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t23 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t24 As DevComponents.DotNetBar.Controls.TextBoxX

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Call nomayesh()
    End Sub
    Private Sub t23_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t23.TextChanged
        ' Slashes are stripped and the digits reformatted, so 14020115 becomes 1402/01/15;
        ' assigning Text raises this event again, which settles once the text no longer changes.
        CType(t23, TextBox).Text = Format(Val(Replace(CType(t23, TextBox).Text, "/", "")), "####/##/##")
        ' Moves the caret to the end so typing continues after the reformatted text.
        CType(t23, TextBoxBase).SelectionStart = Len(CType(t23, TextBox).Text)
        ' Setting t24 also runs t24_TextChanged, which reformats the copied text again.
        CType(t24, TextBox).Text = CType(t23, TextBox).Text
    End Sub
    Private Sub t24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t24.TextChanged
        CType(t24, TextBox).Text = Format(Val(Replace(CType(t24, TextBox).Text, "/", "")), "####/##/##")
        CType(t24, TextBoxBase).SelectionStart = Len(CType(t24, TextBox).Text)
    End Sub
    Private Sub t21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t21.TextChanged
        CType(t22, TextBox).Text = CType(t21, TextBox).Text
    End Sub
    Private Sub t21_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t21.KeyPress
        ' Only digits and backspace (Chr(8)) pass; any other key is swallowed by replacing it with
        ' Chr(0).
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = Chr(8) Then e.KeyChar = Chr(0)
    End Sub

End Class
