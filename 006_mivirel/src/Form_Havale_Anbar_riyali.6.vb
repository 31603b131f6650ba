' Handlers of the goods issue's controls, after its twin the asset issue
' (Form_Havale_Anbar_riyali_amval: تعریفحساب, کاردکس کالا) and its own TextBox3_KeyDown (Up goes
' back to tt3).
Partial Public Class Form_Havale_Anbar_riyali

    ' Receiver, branch and place (tt1, tt2, tt3) sit between the date and the description: Enter
    ' or Down goes on, Up goes back.
    Private Sub tt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt1.KeyDown, tt2.KeyDown, tt3.KeyDown
        Dim order() As Control = {TextBox2, tt1, tt2, tt3, TextBox3}
        Dim i As Integer = Array.IndexOf(order, sender)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then Me.ActiveControl = order(i + 1)
        If e.KeyCode = Keys.Up Then Me.ActiveControl = order(i - 1)
    End Sub

    Private Sub تعریفحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفحسابToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_tarif_hasab_a.ShowDialog()
    End Sub

    ' The stock card of the current line's goods (item code in column 3, group/item in 13 and 14)
    ' in this issue's warehouse.
    Private Sub کاردکسکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کاردکسکالاToolStripMenuItem.Click
        Try
            Form_kardaks_kalaa1.new1()
            Form_kardaks_kalaa1.NoeKalaAsli = 0
            Form_kardaks_kalaa1.TextBox6.Text = TextBox7.Text
            Form_kardaks_kalaa1.TextBox7.Text = DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim
            Form_kardaks_kalaa1.c_g_k = CInt(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim)
            Form_kardaks_kalaa1.c_m_k = CInt(DataGridView1.CurrentRow.Cells(14).Value.ToString.Trim)
            Form_kardaks_kalaa1.BazsaziKala()
            Form_kardaks_kalaa1.showprint = True
            Form_kardaks_kalaa1.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub
End Class
