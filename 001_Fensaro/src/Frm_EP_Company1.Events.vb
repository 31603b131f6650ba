' The company form's events that its designer names and no file handled: opening shows the
' companies and a blank entry, the toolbar's new/close, the address and picture buttons, and Enter
' moving on from one box to the next as in the suite's other entry forms.
Partial Public Class Frm_EP_Company1
    Private Sub Frm_EP_Company1_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        db_show()
        reset()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    Private Sub CloseToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseToolStripButton.Click
        Close()
    End Sub

    Private Sub Address_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Address.Click
        Frm_EP_Address.ShowDialog()
    End Sub

    Private Sub Select_picture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Select_picture.Click
        Using d As New OpenFileDialog With {.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif"}
            If d.ShowDialog() = DialogResult.OK Then PictureBox1.Image = Image.FromFile(d.FileName)
        End Using
    End Sub

    Private Sub Remove_picture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Remove_picture.Click
        PictureBox1.Image = Nothing
    End Sub

    Private Sub Entry_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles t1.KeyDown, t2.KeyDown, t3.KeyDown, t4.KeyDown, t5.KeyDown, t6.KeyDown, t7.KeyDown, t8.KeyDown, c1.KeyDown, c2.KeyDown
        If e.KeyCode = Keys.Enter Then SelectNextControl(CType(sender, Control), True, True, True, True)
    End Sub
End Class
