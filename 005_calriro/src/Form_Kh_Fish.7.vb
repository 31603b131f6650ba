' Handles this form's grid, combo box and toolbar events. Grid edits are committed on key or mouse
' release. Changing the combo box calls reset, then saves the selected index to the Vorod_mali row
' matching set_data's code and ramz. Toolbar and menu items open dialogs or close the form.
Imports Janus.Windows.GridEX
Partial Public Class Form_Kh_Fish
    Inherits System.Windows.Forms.Form

    Private Sub GridEX1_CurrentCellChanging(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.CurrentCellChangingEventArgs) Handles GridEX1.CurrentCellChanging

        Try

        Catch ex As Exception
        End Try
    End Sub

    Private Sub c1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged
        reset()
        ' Single quotes in code and ramz are doubled so they stay inside the SQL string literals;
        ' the index is written as text.
        modPublic.objDbfunctions.FunQry_sys(" update Vorod_mali set NomayeshFish='" & c1.SelectedIndex & "' where code='" & Replace(set_data.code, "'", "''") & "'  and ramze='" & Replace(set_data.ramz, "'", "''") & "'", ClsFunction.DataType.DataTable)
    End Sub

    Private Sub GridEX1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridEX1.KeyUp
        Try
            ' UpdateData runs only when Row is zero or more; any exception is swallowed.
            If GridEX1.Row > -1 Then GridEX1.UpdateData()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridEX1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridEX1.MouseUp
        Try

            If GridEX1.Row > -1 Then GridEX1.UpdateData()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click


        ' Val gives 0 for non-numeric text, so the dialog opens only for a positive number in
        ' TSanad.
        If Val(TSanad.Text) > 0 Then
            If Form_sanad_ha1a.Visible = False Then
                ' FrmName is set before ShowDialog so the dialog has it when it opens.
                Form_sanad_ha1a.FrmName = "Form_Kh_Fish"
                Form_sanad_ha1a.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub مروردرآمدToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مروردرآمدToolStripMenuItem.Click
        Try
            Form_Kh_moro_Daramad1.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TId_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TId.Click

    End Sub
End Class
