Option Compare Text
Imports Janus.Windows.GridEX
Partial Public Class Form_Show_Taraz2
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxX7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        ' Example: "1234567" becomes "1,234,567", and 1234.56 rounds to "1,235". Setting Text
        ' raises this event again, but stripping the commas first gives the same string on that
        ' second pass. Val reads empty text (a cleared box, or zero, which formats as an empty
        ' string) as 0, so clearing the box leaves it empty.
        TextBoxX7.Text = Format(Val(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Replacing Text moves the caret to the start, so it is put back at the end.
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub
    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        ' Same formatting as TextBoxX7: commas are stripped before Val so already-grouped text
        ' converts, and digits are regrouped in threes.
        TextBoxX2.Text = Format(Val(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes the window just as Button1 does.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' One handler serves all four total boxes, not only TextBoxX7.
    ''' </summary>
    Private Sub TextBoxX7_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX7.Enter, TextBox4.Enter, TextBox7.Enter, TextBoxX2.Enter
        ' Any total box that gets focus passes it to Button1, so the boxes can't be edited from
        ' the keyboard.
        Me.ActiveControl = Button1
    End Sub
End Class
