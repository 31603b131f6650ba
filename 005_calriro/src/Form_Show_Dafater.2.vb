' Shows figures that the user cannot type into. Six text boxes reformat their own text into
' comma-grouped whole numbers whenever it changes. A shared Enter handler sends focus from every
' listed box to DataGridView1. Button1 and ToolStripButton2 both close the form. The private reset
' detaches the grid's data and empties seven boxes, which fires the formatting handlers again.
Option Compare Text

Partial Public Class Form_Show_Dafater
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxX5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX5.TextChanged
        ' Commas are stripped before CDec so that text already formatted can be parsed again. The
        ' pattern has no decimal part, so "1234567" becomes "1,234,567" and 1234.6 rounds to
        ' "1,235". Setting Text inside its own TextChanged handler raises the event once more, and
        ' that pass formats the result again.
        TextBoxX5.Text = Format(CDec(Replace(TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Replacing Text moves the caret, so this puts it back at the end.
        TextBoxX5.SelectionStart = Len(TextBoxX5.Text)
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub


    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        TextBoxX1.Text = Format(CDec(Replace(TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub

    Private Sub TextBoxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged
        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)
    End Sub

    Private Sub TextBoxX7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub

    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub

    ''' <summary>
    ''' Focus always moves to the grid, so these boxes get their values only from code. TextBoxX4 is
    ''' listed here but has no formatting handler in this file.
    ''' </summary>
    Private Sub TextBoxX6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Enter, TextBox12.Enter, TextBox3.Enter, TextBox4.Enter, TextBox5.Enter, TextBoxX1.Enter, TextBoxX2.Enter, TextBoxX3.Enter, TextBoxX4.Enter, TextBoxX5.Enter, TextBoxX6.Enter, TextBoxX7.Enter
        Me.ActiveControl = DataGridView1
    End Sub
    ''' <summary>
    ''' Any exception from detaching the data source is ignored, so the boxes are cleared anyway.
    ''' </summary>
    Private Sub reset()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception

        End Try
        TextBoxX1.Clear()
        TextBoxX2.Clear()
        TextBoxX3.Clear()
        TextBoxX4.Clear()
        TextBoxX7.Clear()
        TextBoxX5.Clear()
        TextBoxX6.Clear()
    End Sub
End Class
