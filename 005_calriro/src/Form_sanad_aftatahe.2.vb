' Reformats two amount boxes with thousands separators as the user types, and a toolbar button
' runs hasab.
Option Compare Text
Option Strict Off
Imports System.Data.OleDb
Imports calriro.chekadSub
Partial Public Class Form_sanad_aftatahe
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged

        ' Commas are stripped before testing, so text already grouped, such as "1,234", still
        ' counts as numeric; anything else is left as typed.
        If Not IsNumeric(Replace(TextBoxX6.Text, ",", "")) Then Exit Sub
        ' For example, "1234567" becomes "1,234,567".
        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Replacing Text moves the caret, so it is put back at the end to let typing continue.
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)


    End Sub


    Private Sub TextBoxX5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX5.TextChanged

        If Not IsNumeric(Replace(TextBoxX5.Text, ",", "")) Then Exit Sub
        TextBoxX5.Text = Format(CDec(Replace(TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX5.SelectionStart = Len(TextBoxX5.Text)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        hasab()

    End Sub

End Class
