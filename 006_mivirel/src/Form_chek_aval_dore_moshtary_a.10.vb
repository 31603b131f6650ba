' The customers' opening cheque lists' state boxes, as TextBox10 does it for the first list: the
' registered flag of the second (TextBox2) and third (TextBox3) list locks its grid, and the totals
' of the till (TextBox12) and bank (TextBox5) lists show with thousands separators.
Partial Public Class Form_chek_aval_dore_moshtary_a

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged, TextBox3.TextChanged
        Dim grid As DataGridView = If(sender Is TextBox2, DataGridView2, DataGridView3)
        If Trim(CType(sender, TextBox).Text) = "1" Then
            grid.ReadOnly = True
        Else
            grid.ReadOnly = False
            If grid.Columns.Count > 0 Then grid.Columns(0).ReadOnly = True
        End If
    End Sub

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged, TextBox5.TextChanged
        Dim box As TextBox = CType(sender, TextBox)
        Dim formatted As String = Format(Val(Replace(box.Text, ",", "")), "###,###,###,###,###,###")
        If box.Text <> formatted Then box.Text = formatted
        box.SelectionStart = Len(box.Text)
    End Sub
End Class
