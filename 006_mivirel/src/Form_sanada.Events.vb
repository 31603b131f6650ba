Imports System.Data.SqlClient
' Handlers of Form_sanada's toolbar that nothing joined: each button runs what its key does in
' me_KeyUp (F2 new, F3 search, F4 register, F5 delete, F6 print, F8 unregister), as the same
' toolbar does on the sibling voucher form (SelbeTo's Form_sanad_h); the moves go to the first,
' previous, next and last voucher of the year.
Partial Public Class Form_sanada

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_sanad()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        bargasht_sabt()
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print2()
    End Sub

    ''' <summary>Print preview: the report window (print).</summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        print()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If karbar = 1 Then Exit Sub
        Form_search_sanad_a.ShowDialog()
    End Sub

    ''' <summary>Copy and paste: the line copy and paste of the grid's menu.</summary>
    Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click
        کپیسطرToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click
        جایگذاریسطرToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        min()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        max()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        go_to("min")
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        go_to("max")
    End Sub

    ''' <summary>Shows the year's first ("min") or last ("max") voucher, as min() and max() show the
    ''' one before and after.</summary>
    Private Sub go_to(ByVal fn As String)
        Dim da As New SqlDataAdapter("SELECT " & fn & "(code_s) FROM sanad1 where salmali=@salmali", Form_voroda.con)
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        Dim dt As New DataTable
        da.Fill(dt)
        If Not IsDBNull(dt.Rows(0).Item(0)) Then TextBox1.Text = dt.Rows(0).Item(0)
    End Sub
End Class
