' When NoeMali is 1, a click passes the first four characters of TextBoxX3 and TextBoxX1's number
' to InsertCodingKh7, once or twice depending on the system flag.
Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs)
        If NoeMali = 1 And Fensaro.set_narmafzar.SystemKh7 Then
            Call InsertCodingKh7(Mid(TextBoxX3.Text, 1, 4), True, CInt(Val(TextBoxX1.Text)), "7", "0         ")
            MessageBox.Show("OK")
        End If
        ' A separate If, not ElseIf, so if both flags are set, both blocks run and OK shows twice.
        If NoeMali = 1 And Fensaro.set_narmafzar.SystemKh Then
            Call InsertCodingKh7(Mid(TextBoxX3.Text, 1, 4), True, CInt(Val(TextBoxX1.Text)), "", "0         ")
            Call InsertCodingKh7(Mid(TextBoxX3.Text, 1, 4), True, CInt(Val(TextBoxX1.Text)), "", "1")
            MessageBox.Show("OK")
        End If
    End Sub

End Class
