Option Compare Text
' Load, voucher, grid, list-filter and operation-type handlers of Form_Kh_PardakhtAmaliyat, calling the form's own
' insert, db_show, endedit, enter_moshkhat and print, as on its twin Form_Kh_Vosol1 and on Form_Kh_Nagd.
Partial Public Class Form_Kh_PardakhtAmaliyat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load (بارگذاری): creates the document when t1 is still empty and lists its cheques; refused
    ''' while another user has the document open.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        If Trim(t1.Text) = "" Then insert()
        db_show()
    End Sub

    ''' <summary>
    ''' Opens the voucher of the document (t3) when it has one.
    ''' </summary>
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        If Val(t3.Text) > 0 Then
            If Form_sanad_ha1a.Visible = False Then Form_sanad_ha1a.ShowDialog()
        End If
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        enter_moshkhat()
    End Sub

    ''' <summary>
    ''' A click on the tick column (6) commits the tick at once, so endedit runs for it.
    ''' </summary>
    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 6 Then DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' After a sort the row numbers (column 0) follow the new order.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        For index As Integer = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(index).Cells(0).Value = index + 1
        Next
    End Sub

    ''' <summary>
    ''' The account boxes under the grid only show the current cheque; focus passes on to the
    ''' navigator.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter, ListBox2.Enter, ListBox3.Enter, ListBox5.Enter, ListBox6.Enter
        Me.ActiveControl = BindingNavigator1
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    ''' <summary>
    ''' Remove filter (حذف فیلتر): drops the condition of Form_Kh_Vosol_Filter and lists again.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Form_Kh_Vosol_Filter.shart = ""
        db_show()
    End Sub

    ''' <summary>
    ''' All / selected / not selected cheques (c1) and the operation type (r1-r3) decide which
    ''' cheques db_show lists.
    ''' </summary>
    Private Sub c1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged
        db_show()
    End Sub

    Private Sub r1_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles r1.MouseUp, r2.MouseUp, r3.MouseUp
        db_show()
    End Sub

    Private Sub r1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles r1.KeyUp, r2.KeyUp, r3.KeyUp
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Space Then db_show()
    End Sub

    ''' <summary>
    ''' Leaving a typed document number warns when another user holds it; otherwise it creates
    ''' the document if new.
    ''' </summary>
    Private Sub t1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Leave
        If Not test_shabake() Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        If Trim(t1.Text) <> "" Then insert()
    End Sub
End Class
