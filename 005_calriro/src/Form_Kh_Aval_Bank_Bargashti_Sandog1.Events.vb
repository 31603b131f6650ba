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

End Class
