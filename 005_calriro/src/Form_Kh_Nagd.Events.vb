Option Compare Text
' Toolbar, grid and operation-type handlers of Form_Kh_Nagd, calling the form's own sabt, b_sabt,
' endedit, enter_moshkhat and set_sabt.
Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Save (ثبت - F4), as the F4 key.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    ''' <summary>
    ''' Take the posting back (برگشت ثبت - F8), as the F8 key.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        b_sabt()
    End Sub

    ''' <summary>
    ''' Opens the voucher of the document (t3) when it has one, as on the sibling treasury forms.
    ''' </summary>
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        If Val(t3.Text) > 0 Then
            If Form_sanad_ha1a.Visible = False Then Form_sanad_ha1a.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' A tick changed in the grid joins or drops the cheque (endedit).
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        endedit()
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        enter_moshkhat()
    End Sub

    ''' <summary>
    ''' Choosing "cash the cheque" (r1) or "deposit to the bank" (r2) sets the operation type the
    ''' load (ButtonX1) and the save use, and the toolbar that goes with it.
    ''' </summary>
    Private Sub r1_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles r1.MouseUp, r2.MouseUp
        nagde = r1.Checked
        set_sabt()
    End Sub

    Private Sub r1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles r1.KeyUp, r2.KeyUp
        nagde = r1.Checked
        set_sabt()
    End Sub

End Class
