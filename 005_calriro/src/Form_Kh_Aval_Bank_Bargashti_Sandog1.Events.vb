Option Compare Text
Imports System.Data.SqlClient
' Grid, row-menu and toolbar handlers of Form_Kh_Aval_Bank_Bargashti_Sandog1 (opening cheques at
' the cashbox, at the bank or returned), calling the form's own db_show, insert1, sabt2,
' enter_moshkhat, test_code_hasab_bank, insert_code_bank and test_h_v_1/2.
Partial Public Class Form_Kh_Aval_Bank_Bargashti_Sandog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the bank account of the row (8, 34-38) that test_code_hasab_bank puts back when the
    ''' edit is refused, and marks a linked-account edit for test_h_v_1/2.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Try
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            code_hbr = Trim(row.Cells(8).Value & "")
            codegbr = Val(row.Cells(34).Value & "")
            codekbr = Val(row.Cells(35).Value & "")
            codembr = Val(row.Cells(36).Value & "")
            codetbr = Val(row.Cells(37).Value & "")
            codet2br = Val(row.Cells(38).Value & "")
        Catch ex As Exception
        End Try
        edite_vabste = True
    End Sub

    ''' <summary>
    ''' An edited bank code (8) is checked and, when it names one bank account, kept with its bank
    ''' row (test_code_hasab_bank with edit_conterol on), a linked code (10, 12) is checked
    ''' against its account, then the row is saved.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try
            Select Case e.ColumnIndex
                Case 8
                    edit_conterol = True
                    test_code_hasab_bank()
                    edit_conterol = False
                Case 10
                    test_h_v_1()
                Case 12
                    test_h_v_2()
            End Select
        Catch ex As Exception
        End Try
        edite_vabste = False
        sabt2()
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        enter_moshkhat()
    End Sub

    ''' <summary>
    ''' A value the column cannot take (text in an amount) is refused with a message and undone.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Try
            DataGridView1.CancelEdit()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The totals grid under the list scrolls with it.
    ''' </summary>
    Private Sub DataGridView1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView1.Scroll
        DataGridView2.HorizontalScrollingOffset = DataGridView1.HorizontalScrollingOffset
    End Sub

    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter, ListBox2.Enter, ListBox3.Enter, ListBox5.Enter, ListBox6.Enter, ListBox7.Enter
        Me.ActiveControl = BindingNavigator1
    End Sub

    ''' <summary>
    ''' Row menu: add a row (ایجاد سطر), delete the current row (حذف سطر, also the toolbar's delete)
    ''' while the openings are not posted (t4).
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        insert1()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click, ToolStripButton1.Click
        If Trim(t4.Text) <> "" OrElse DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim id As Integer = CInt(Val(DataGridView1.CurrentRow.Cells(39).Value & ""))
        If Pmsgbox.ShowMessage(1, "آیا می خواهید سطر " & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Dim cmd As SqlCommand = AvalCommand("delete from daryaft_daramad where Id=@id and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
        cmd.Parameters.AddWithValue("@id", id)
        cmd.ExecuteNonQuery()
        cmd.CommandText = "delete from " & AvalTable() & " where id=@id and " & AvalKeys
        cmd.ExecuteNonQuery()
        db_show()
    End Sub

    Private Sub تToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تToolStripMenuItem.Click
        Form_tarif_hasab.ShowDialog()
        Form_tarif_hasab.Dispose()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Form_tarif_hasab_Vabaste.ShowDialog()
        Form_tarif_hasab_Vabaste.Dispose()
    End Sub

    ''' <summary>
    ''' Filter (F3) opens the cheque filter, which lists this form again; remove filter lists again.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Form_Kh_Odat_Filter.ShowDialog()
        Form_Kh_Odat_Filter.Dispose()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        db_show()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub

    ''' <summary>
    ''' Sets this kind's opening cheques registered (sabt 1) or open again (0), the flag Shown reads
    ''' into t4.
    ''' </summary>
    Private Sub AvalRegister(ByVal value As String)
        Dim cmd As SqlCommand = AvalCommand("update " & AvalTable() & " set sabt=@sabt where " & AvalKeys)
        cmd.Parameters.AddWithValue("@sabt", value)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>Save (F4): after the user agrees, the openings are registered and locked.</summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        If SaveToolStripButton.Enabled = False Or Trim(t4.Text) <> "" Then Exit Sub
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        AvalRegister("1")
        t4.Text = 1
    End Sub

    ''' <summary>Undo registration (F8): the openings may be edited again.</summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If ToolStripButton3.Enabled = False Or Trim(t4.Text) = "" Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق برگشت ثبت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        AvalRegister("0")
        t4.Clear()
    End Sub

    ''' <summary>
    ''' Registered (t4 set): the list is read-only, Save and delete are off and undo is on; open:
    ''' the other way round.
    ''' </summary>
    Private Sub t4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        Dim sabt As Boolean = Trim(t4.Text) <> ""
        DataGridView1.ReadOnly = sabt
        SaveToolStripButton.Enabled = Not sabt
        ToolStripButton1.Enabled = Not sabt
        ToolStripButton3.Enabled = sabt
    End Sub

    ''' <summary>
    ''' F1 in an account column opens the account picker for it, which fills the row and saves it
    ''' (Form_entakhab_hasab_asli: noe 6 bank account, column 7; noe 3 income, 8; noe 4 payer, 9;
    ''' noe 5 other party, 11).
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode <> Keys.F1 OrElse DataGridView1.CurrentCell Is Nothing OrElse Trim(t4.Text) <> "" Then Exit Sub
        Dim noe_picker As Integer
        Select Case DataGridView1.CurrentCell.ColumnIndex
            Case 7 : noe_picker = 6
            Case 8 : noe_picker = 3
            Case 9 : noe_picker = 4
            Case 11 : noe_picker = 5
            Case Else : Exit Sub
        End Select
        e.Handled = True
        Form_sanad_ha1a.s3 = ""
        Form_entakhab_hasab_asli.noe = noe_picker
        Form_entakhab_hasab_asli.ShowDialog()
        Form_entakhab_hasab_asli.noe = 0
    End Sub

    ''' <summary>The cheque amount (column 2) takes digits only.</summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        BudgetGrid.EditingControl(DataGridView1, e, 2)
    End Sub

    ''' <summary>
    ''' "Changes of the agreed date" of the current cheque, as on the receipt and payment forms:
    ''' a row with a due date (column 4) must be chosen.
    ''' </summary>
    Private Sub تغییراتتاریختوافقشدهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تغییراتتاریختوافقشدهToolStripMenuItem.Click
        If DataGridView1.Rows.Count < 1 Then Exit Sub
        If DataGridView1.CurrentRow Is Nothing Then
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(DataGridView1.CurrentRow.Cells(4).Value & "") = "" Then
            Pmsgbox.ShowMessage(1, "تاریخ چک وارد نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            Form_Kh_Takhertarikhdaryafy.ShowDialog()
            Form_Kh_Takhertarikhdaryafy.Dispose()
        Catch ex As Exception
        End Try
    End Sub

End Class
