' Keeps the form's numeric text boxes formatted as the user types and moves focus into the grid.
' Each TextChanged handler strips the separators, parses the digits and writes the regrouped text
' back. That write raises TextChanged again, but the second pass produces the same string, so the
' recursion stops. TextBoxX5 also picks a caption for LabelX7 from its sign, and a key press in
' TextBoxX20 hands focus to DataGridView1.
Option Compare Text

Partial Public Class Form_Budget_Pishnahadi_Daramad99
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxX20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX20.KeyDown
        ' Any key, not only Enter, moves focus to the first row's second cell. The empty Catch
        ' absorbs the exception that Rows.Item(0) raises when the grid has no rows, leaving focus
        ' where it was.
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows.Item(0).Cells(1)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TextBoxX20_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX20.TextChanged
        ' Val ignores everything after the first non-numeric character, so slashes are removed
        ' first. For example, typing 14020101 becomes 1402/01/01.
        TextBoxX20.Text = Format(Val(Replace(TextBoxX20.Text, "/", "")), "####/##/##")
        TextBoxX20.SelectionStart = Len(TextBoxX20.Text)
        ' SelectAll overrides the caret placed on the line above, so the whole text is selected
        ' and the next keystroke replaces it.
        TextBoxX20.SelectAll()
    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        ' Commas are removed before CDec parses the value, so 1234567 is shown as 1,234,567.
        ' Moving the caret to the end keeps typing appending digits after the rewrite.
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        TextBoxX1.Text = Format(CDec(Replace(TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub

    Private Sub TextBoxX2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(Me.TextBoxX2.Text)
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        TextBoxX4.Text = Format(CDec(Replace(TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX4.SelectionStart = Len(Me.TextBoxX4.Text)
    End Sub

    Private Sub TextBoxX6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged
        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX6.SelectionStart = Len(Me.TextBoxX6.Text)
    End Sub

    Private Sub TextBoxX7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(Me.TextBoxX7.Text)
    End Sub

    Private Sub TextBoxX5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX5.TextChanged
        TextBoxX5.Text = Format(CDec(Replace(TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX5.SelectionStart = Len(Me.TextBoxX5.Text)
        ' The test reparses the text that was just formatted. A positive value selects the first
        ' caption, and zero or a negative value selects the second.
        If CDec(Replace(TextBoxX5.Text, ",", "")) > 0 Then
            LabelX7.Text = "کمک اعتبار جاری به عمرانی"
        Else
            LabelX7.Text = "اختلاف جاری"
        End If
    End Sub

    Private Sub TextBoxX9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged
        TextBoxX9.Text = Format(CDec(Replace(TextBoxX9.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX9.SelectionStart = Len(Me.TextBoxX9.Text)
    End Sub

    Private Sub TextBoxX10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX10.TextChanged
        TextBoxX10.Text = Format(CDec(Replace(TextBoxX10.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX10.SelectionStart = Len(Me.TextBoxX10.Text)
    End Sub

    Private Sub TextBoxX8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        TextBoxX8.Text = Format(CDec(Replace(TextBoxX8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX8.SelectionStart = Len(Me.TextBoxX8.Text)
    End Sub

End Class
