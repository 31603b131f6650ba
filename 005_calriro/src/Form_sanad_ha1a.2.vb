' Opens search dialogs modally from toolbar and menu clicks, and regroups three amount boxes with
' thousands separators as they change; TextBox11's value also sets CheckBox1 and its own colour.
Option Compare Text

Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Form_search_sanad.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Form_Search_Hesab.ShowDialog()
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Commas are stripped so CDec can parse the regrouped text; empty or non-numeric text
        ' makes CDec raise an exception.
        TextBox5.Text = Format(CDec(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBox5.SelectionStart = Len(TextBox5.Text)
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = Format(CDec(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        TextBox11.Text = Format(CDec(Replace(TextBox11.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBox11.SelectionStart = Len(TextBox11.Text)
        ' Val stops at the first comma, so "1,200" reads as 1, but only zero versus non-zero
        ' matters here.
        If Val(TextBox11.Text) = 0 And Val(TextBox5.Text) <> 0 And Val(TextBox4.Text) <> 0 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
        ' Comparing the full parsed amount, -1,500 turns red.
        If CDec(Replace((TextBox11.Text), ",", "")) < 0 Then
            TextBox11.ForeColor = Color.Red
        Else
            TextBox11.ForeColor = Color.Black

        End If
    End Sub

End Class
