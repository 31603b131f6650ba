' The sales invoice's cash/credit switch (chek_box_chang), as the purchase return's
' CheckBox1_CheckedChanged does it: a cash invoice (CheckBox1) has no customer account, a credit
' one takes the customer under ledger 105 (TextBox6/TextBox7, name in TextBox8). A registered
' invoice (TextBox9) keeps its fields locked.
Partial Public Class Form_factor_forosh_a

    Private Sub chek_box_chang()
        If CheckBox1.Checked Then
            TextBox6.Enabled = False
            TextBox7.Enabled = False
            TextBox8.Clear()
            TextBox7.BackColor = Color.White
        ElseIf Val(TextBox9.Text) = 0 Then
            TextBox6.Enabled = True
            TextBox7.Enabled = True
            If Trim(TextBox6.Text) = "" Then TextBox6.Text = "105"
        End If
    End Sub
End Class
