' Edits the date_system column of the shercat row whose id is id_shercat, which callers set before
' saving. Typed digits are reformatted as year/month/day, and sabt validates the text, asks for
' confirmation, runs the update and closes the form.
Option Compare Text
Public Class Frm_Sabt_date_system
    Public id_shercat As Integer
    Private Sub reset()
        t1.Clear()
        t1.Focus()
    End Sub
    Private Sub H_Frm_Pishfarz1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator3
            ToolStripButton10.Select()
        End If
    End Sub

    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        ' Slashes are stripped and the digits reformatted, so 14020115 becomes 1402/01/15; setting
        ' Text re-raises this event, but the already-slashed text reformats to the same string.
        t1.Text = Format(Val(Replace(t1.Text, "/", "")), "####/##/##")
        ' Setting Text moves the caret, so it is put back at the end for further typing.
        t1.SelectionStart = Len(t1.Text)
    End Sub
    Private Sub sabt()
        ' The date is accepted only if the result of shamsi_to_miliadi.tabdil passes IsDate.
        If IsDate(shamsi_to_miliadi.tabdil(Trim(t1.Text))) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            ' The slashed text is stored as typed, not the converted value, with single quotes
            ' doubled.
            objDbfunctions.FunQry_Sys(" update shercat set date_system='" & Replace(Trim(t1.Text), "'", "''") & "' where id ='" & id_shercat & "'", ClsFunction.DataType.DataTable)
            Me.Close()
        End If
    End Sub
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        sabt()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    Private Sub Frm_Sabt_date_system_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' F4 saves the same way as the toolbar button.
        If e.KeyCode = Keys.F4 Then sabt()
    End Sub
End Class
