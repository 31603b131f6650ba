Option Compare Text

Partial Public Class Form_Budget_Pishnahadi_Hazine_JariShora

    Private Sub ComboBoxEx1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEx1.SelectedIndexChanged
        dg_show()
        set_jammablag()
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        jostajo = False
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
    End Sub

    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        sabt2(e.RowIndex)
        set_jammablag()
    End Sub

    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        BudgetGrid.LockCells(DataGridView1, sabt_form, 2, 3, 4, 5, 6, 7)
    End Sub

    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        BudgetGrid.DataError(DataGridView1, e)
    End Sub

    Private Sub DataGridView1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        BudgetGrid.EditingControl(DataGridView1, e, 2, 3, 4, 5, 6, 7)
    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        ' Up from the first row goes back to the search boxes.
        If e.KeyCode = Keys.Up AndAlso DataGridView1.CurrentCell IsNot Nothing AndAlso DataGridView1.CurrentCell.RowIndex = 0 Then
            e.Handled = True
            TextBoxX11.Focus()
        End If
    End Sub

    Private Sub HelpToolStripButton_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton.Click
        BudgetMenu.Help("pi")
    End Sub

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F4 Then SaveToolStripButton.PerformClick()
        If e.KeyCode = Keys.F5 Or e.KeyCode = Keys.F7 Then ToolStripButton3.PerformClick()
        If e.KeyCode = Keys.F8 Then ToolStripButton1.PerformClick()
    End Sub

    Private Sub TextBoxX11_Enter(sender As Object, e As EventArgs) Handles TextBoxX11.Enter
        ' While searching, reloading the grid leaves the focus in the search box.
        jostajo = True
    End Sub

    Private Sub TextBoxX11_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX11.TextChanged
        BudgetGrid.Filter(DataGridView1, TextBoxX11.Text, TextBoxX12.Text)
    End Sub

    Private Sub TextBoxX12_Enter(sender As Object, e As EventArgs) Handles TextBoxX12.Enter
        ' While searching, reloading the grid leaves the focus in the search box.
        jostajo = True
    End Sub

    Private Sub TextBoxX12_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX12.TextChanged
        BudgetGrid.Filter(DataGridView1, TextBoxX11.Text, TextBoxX12.Text)
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        ExportToExcelKoli(DataGridView1, "")
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        BudgetMenu.OpenTarifHasab()
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        dg_show()
    End Sub

    Private Sub برآوردهزینههایجاریToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles برآوردهزینههایجاریToolStripMenuItem.Click
        BudgetMenu.OpenDaramad("pi")
    End Sub

    Private Sub برآوردهزینههایعمرانیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles برآوردهزینههایعمرانیToolStripMenuItem.Click
        BudgetMenu.OpenOmrani("pi")
    End Sub

    Private Sub ثبتبودجهپیشنهادیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ثبتبودجهپیشنهادیToolStripMenuItem.Click
        BudgetMenu.OpenSabt("pi")
    End Sub

    Private Sub SaveToolStripButton_Click(sender As Object, e As EventArgs) Handles SaveToolStripButton.Click
        If SaveToolStripButton.Enabled = False Then Exit Sub
        If IsDate(shamsi_to_miliadi.tabdil(TextBoxX20.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        Try
            DataGridView1.EndEdit()
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
        BudgetGrid.Register("sabt_hazinejari_pishnahadi", "date_pishnahadi", TextBoxX20.Text, 1)
        sabt_form = True
        SaveToolStripButton.Enabled = False
        ToolStripButton1.Enabled = True
        ToolStripButton3.Enabled = False
        PrintToolStripButton.Enabled = True
        ToolStripButton5.Enabled = False
        TextBoxX20.Enabled = False
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        If ToolStripButton1.Enabled = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق برگشت ثبت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
        BudgetGrid.Register("sabt_hazinejari_pishnahadi", "", "", 0)
        sabt_form = False
        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True
        PrintToolStripButton.Enabled = False
        ToolStripButton5.Enabled = True
    End Sub

    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LabelX28.Text = ArgaBe
        dg_show()
        Dim tarikh As String = ""
        sabt_form = BudgetGrid.Registered("sabt_hazinejari_pishnahadi", "date_pishnahadi", tarikh)
        TextBoxX20.Text = tarikh
        TextBoxX20.Enabled = False
        SaveToolStripButton.Enabled = Not sabt_form
        ToolStripButton1.Enabled = sabt_form
        ToolStripButton3.Enabled = Not sabt_form
        PrintToolStripButton.Enabled = sabt_form
        ToolStripButton5.Enabled = Not sabt_form
        set_jammablag()
    End Sub

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        set_data.SetCodeBodje()
        If set_narmafzar.NoeMali = 3 Then
            Me.Text = "بودجه پیشنهادی _ برآورد مصارف - دهیاری " & name_dy & "_سال" & set_data.salmali
        Else
            Me.Text = "بودجه پیشنهادی _ برآورد مصارف_سال" & set_data.salmali
        End If
    End Sub

    ''' <summary>
    ''' Delete (F5/F7): after the user agrees, the amounts typed on the current line (the editable
    ''' columns 2, 3, 4, 5, 6, 7) are cleared, and the line saved (sabt2); refused once the budget is registered
    ''' and on the totals row.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        If ToolStripButton3.Enabled = False Or sabt_form = True Then Exit Sub
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Dim r As DataGridViewRow = DataGridView1.CurrentRow
        If r Is Nothing OrElse r.Index = DataGridView1.Rows.Count - 1 Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
        For Each c As Integer In New Integer() {2, 3, 4, 5, 6, 7}
            r.Cells(c).Value = 0
        Next
        sabt2(r.Index)
        set_jammablag()
    End Sub

End Class
