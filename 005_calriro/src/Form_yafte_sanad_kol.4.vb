' Event handlers for this form close it, print from the toolbar or the F6 key, keep two text boxes
' showing digit-grouped whole numbers, and open a help page. Option Compare Text makes string
' comparisons in this file ignore case.
Option Compare Text

Partial Public Class Form_yafte_sanad_kol
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox

   Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
   End Sub
   Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
   End Sub

    ''' <summary>
    ''' F6 released in either the grid or the navigator runs the same print as the toolbar button.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, BindingNavigator1.KeyUp
        If e.KeyCode = Keys.F6 Then print()
   End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Commas are removed, Val reads the leading number and the result is regrouped, so "12345"
        ' becomes "12,345". Text that does not start with a number reads as 0, which this format
        ' shows as an empty box.
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,###")
        ' Rewriting Text moves the caret, so it is put back at the end for further typing.
        TextBox5.SelectionStart = Len(TextBox5.Text)
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        ' Any failure to open the help page is swallowed, so the user sees nothing.
        Try
            ' NoeMali of 3 picks a page under a folder built from buffer and Helpe_Name; any other
            ' value picks a fixed page under buffer.
            If (NoeMali = 3) Then
                Call System.Diagnostics.Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page564.htm")
            Else
                Call System.Diagnostics.Process.Start(buffer & "\helpSh\Help_Shahrdari_files\Page3971.htm")
            End If
        Catch ex As Exception
        End Try
   End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
