Option Compare Text
' Form buttons of Form_ChapChek1a that repeat its toolbar (back, save) and the font chooser of its font group.
Partial Public Class Form_ChapChek1a
    Inherits System.Windows.Forms.Form

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Close()
    End Sub

    ''' <summary>
    ''' Save (ثبت - F4), as the toolbar's save button.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        sabt()
    End Sub

    ''' <summary>
    ''' "..." in the font group: picks a font and shows its name (نوع) and size (اندازه).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            MaskedTextBox8.Text = FontDialog1.Font.Name
            MaskedTextBox7.Text = CStr(FontDialog1.Font.Size)
        End If
    End Sub

End Class
