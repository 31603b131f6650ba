' Partial form code that shows figures without letting them be edited. Each numeric box regroups
' its amount with thousands separators as its text changes. Entering any text box sends focus
' straight to the grid. Both close buttons shut the form, and reset unbinds the grid and empties
' the seven TextBoxX boxes.
Option Compare Text

Imports DevComponents.DotNetBar

Partial Public Class Form_Show_Dafater_t
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxX5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX5.TextChanged
        ' Empty text leaves early because CDec cannot convert an empty string.
        If TextBoxX5.Text = "" Then Exit Sub
        ' Old commas are stripped before CDec, then the value is regrouped, so "1234567" becomes
        ' "1,234,567"; a value of 0 formats to an empty string under this all-# pattern.
        TextBoxX5.Text = Format(CDec(Replace(TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Assigning Text puts the caret back at the start, so it is moved to the end for further
        ' typing to append.
        TextBoxX5.SelectionStart = Len(TextBoxX5.Text)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        If TextBoxX3.Text = "" Then Exit Sub
        ' Same regrouping as TextBoxX5, for TextBoxX3.
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        If TextBoxX1.Text = "" Then Exit Sub
        TextBoxX1.Text = Format(CDec(Replace(TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub

    Private Sub TextBoxX6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged
        If TextBoxX6.Text = "" Then Exit Sub
        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)
    End Sub
    Private Sub TextBoxX7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        If TextBoxX7.Text = "" Then Exit Sub
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub


    Private Sub TextBoxX2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        If TextBoxX2.Text = "" Then Exit Sub
        ' Same regrouping as TextBoxX5, for TextBoxX2.
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub


    Private Sub TextBoxX6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.Enter, TextBoxX3.Enter, TextBoxX7.Enter, TextBoxX6.Enter, TextBoxX5.Enter, TextBoxX2.Enter, TextBoxX1.Enter, TextBox5.Enter, TextBox4.Enter, TextBox3.Enter, TextBox2.Enter, TextBox12.Enter, TextBox1.Enter
        ' Focus is taken away from every listed box on entry, so the user cannot type into them
        ' and they act as display-only fields.
        Me.ActiveControl = DataGridView1
    End Sub

    Private Sub reset()
        Try
            ' Any exception while unbinding the grid is swallowed so that the boxes below are
            ' still cleared.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
        End Try
        ' Only the seven TextBoxX boxes are cleared; TextBox1 to TextBox12 keep their text.
        TextBoxX1.Clear()
        TextBoxX2.Clear()
        TextBoxX3.Clear()
        TextBoxX4.Clear()
        TextBoxX7.Clear()
        TextBoxX5.Clear()
        TextBoxX6.Clear()
    End Sub
 
End Class
