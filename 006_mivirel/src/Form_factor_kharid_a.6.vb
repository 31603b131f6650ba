' Edits one document whose grid rows are stored in factor_kharid2, keyed by code_f (taken from
' TextBox1) and salmali (codesalmali). The menu, copy and paste actions first compare TextBox1
' with TextBox22 and refuse to act when they differ. Several actions also branch on whether
' TextBox9 holds a value. Deleting a row removes it from factor_kharid2, shifts the r numbers of
' the rows after it down by one and reloads the grid with db_show, while cell edits call sabt2 and
' recompute the totals from the database. The remaining handlers open related dialogs with values
' from this form, jump to the lowest or highest code_f in factor_kharid1, or hand off to the
' class's save, undo, delete, new, print and stepping routines.
Partial Public Class Form_factor_kharid_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the forosh_ba_mojode_manfi setting, reloaded from the first row of sabt_asnad on each
    ''' row deletion. It decides whether a negative result only warns or blocks the deletion.
    ''' </summary>
    Dim mojodi As Boolean
    ''' <summary>
    ''' mojode, anbar1 and kala1 hold the current row's cells 6, 3 and 1 as they were when editing
    ''' began, so the values from before the edit stay available to the class after the cell
    ''' changes.
    ''' </summary>
    Dim mojode As Double
    Dim anbar1 As Double
    Dim kala1 As Double

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Guard shared by several handlers: when the trimmed TextBox1 and TextBox22 differ, only
        ' an error is shown and nothing is changed.
        If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' Deletion goes ahead only while TextBox9 is empty or evaluates to zero. Any other
            ' value leads to the message in the Else branch.
            If Val(Me.TextBox9.Text) = 0 Then
                If Me.DataGridView1.Rows.Count > 0 Then


                    Dim dt As New DataTable
                    dt = DirectCast(objDbfunctions.FunQry("SELECT forosh_ba_mojode_manfi FROM  sabt_asnad  ", ClsFunction.DataType.DataTable), DataTable)
                    mojodi = CBool(dt.Rows(0).Item(0))
                    ' Cell 6 of the current row minus TextBox21, with the thousands commas removed
                    ' first so that Val reads the whole number. For example, 5 and "3" give 2,
                    ' which triggers a warning; 10 and "1,200" give -1190, which does not. The
                    ' Double is stored in a Long, so fractions are rounded.
                    Dim vahad_mojodi As Long = (Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString) - Val(Replace(Me.TextBox21.Text, ",", "")))
                    ' When the setting is off, a positive difference blocks the deletion. When it
                    ' is on, the next branch only informs the user and the confirmation still
                    ' follows.
                    If vahad_mojodi > 0 And Not mojodi Then
                        Pmsgbox.ShowMessage(1, "با حذف ردیف فوق موجودی انبار منفی می شود", "خطاء ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Else
                        If vahad_mojodi > 0 And mojodi Then
                            Pmsgbox.ShowMessage(1, "با حذف ردیف فوق موجودی انبار منفی می شود", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End If
                        If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & Me.DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                            Dim com333 As New SqlClient.SqlCommand
                            com333.Connection = Form_voroda.con
                            com333.CommandText = " delete from factor_kharid2 where r=@r and code_f=@code_f and salmali=@salmali"
                            com333.CommandType = CommandType.Text
                            ' The row is matched by column r against the grid row's first cell,
                            ' within the current code_f and salmali. Only that one row is removed.
                            com333.Parameters.AddWithValue("@r", Convert.ToString(Me.DataGridView1.CurrentRow.Cells(0).Value))
                            com333.Parameters.AddWithValue("@code_f", Me.TextBox1.Text)
                            com333.Parameters.AddWithValue("@salmali", Convert.ToString(codesalmali))
                            com333.ExecuteNonQuery()


                            Dim Adapt3 As New SqlClient.SqlDataAdapter
                            Dim DS3 As New DataSet
                            Dim i As Integer
                            ' Closes the gap in r left by the deletion. The grid has not been
                            ' reloaded yet, so Rows.Count still includes the deleted row and the
                            ' loop reaches the last r. Example: deleting r=3 out of 5 runs i=4 and
                            ' 5, turning r 4→3 and then 5→4. Ascending order matters, because each
                            ' target number has just been freed.
                            For i = Me.DataGridView1.CurrentRow.Cells(0).Value + 1 To Me.DataGridView1.Rows.Count
                                Dim com222 As New SqlClient.SqlCommand
                                com222.Connection = Form_voroda.con
                                com222.CommandText = " update factor_kharid2 set r=@r  where code_f=@code_f and salmali=@salmali and r=@r_old"
                                com222.CommandType = CommandType.Text
                                com222.Parameters.AddWithValue("@code_f", Me.TextBox1.Text)
                                com222.Parameters.AddWithValue("@salmali", Convert.ToString(codesalmali))
                                com222.Parameters.AddWithValue("@r_old", CStr(i))
                                com222.Parameters.AddWithValue("@r", i - 1)
                                com222.ExecuteNonQuery()

                            Next

                            ' Chooses the grid row to select after the reload. Deleting the last
                            ' row (index 4 of 5) selects index 3. Any other index is kept, and it
                            ' now shows the row that moved up into it.
                            If Me.DataGridView1.CurrentCell.RowIndex = Me.DataGridView1.Rows.Count - 1 Then
                                k = Me.DataGridView1.CurrentCell.RowIndex - 1
                            Else
                                k = Me.DataGridView1.CurrentCell.RowIndex
                            End If
                            db_show()
                            ' When the only row was deleted, the stored index is -1 and selecting
                            ' it fails. The failure is ignored.
                            Try
                                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(k).Cells(0)
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                End If
            Else
                Pmsgbox.ShowMessage(1, "فاکتور شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            ' Runs on every path through the guarded branch: with no code in TextBox1 the grid is
            ' emptied, and errors from clearing are ignored.
            If Trim(Me.TextBox1.Text) = "" Then
                Try
                    Me.DataGridView1.Rows.Clear()
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub


    Private Sub تToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تToolStripMenuItem.Click
        If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' Opens the dialog on TabItem2. The other menu entry below opens the same form without
            ' changing its tab.
            Form_tarif_kala_a.TabControl1.SelectedTab = Form_tarif_kala_a.TabItem2
            Form_tarif_kala_a.ShowDialog()

        End If
    End Sub

    Private Sub جایگذاریسندToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جایگذاریسندToolStripMenuItem.Click
        If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Form_vahad_kala_a.ShowDialog()
        End If
    End Sub



    Private Sub TextBox23_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox23.TextChanged
        ' Reformats the text with thousands separators after each change. For example, "1234567"
        ' becomes "1,234,567". The format contains only # placeholders, so zero or non-numeric
        ' input formats as an empty string.
        Me.TextBox23.Text = Format(Val(Replace(Me.TextBox23.Text, ",", "")), "###,###,###,###,###,###")
        ' Reformatting replaces the text, so the caret is moved back to the end to let typing
        ' continue to the right.
        Me.TextBox23.SelectionStart = Len(Me.TextBox23.Text)

    End Sub


    Private Sub DataGridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        ' Passes the change to sabt2 only when the grid has rows. The totals are then read back
        ' from the database rather than added up from the grid.
        If Me.DataGridView1.Rows.Count > 0 Then
            sabt2()
        End If
        Try
            Dim adapt5 As New SqlClient.SqlDataAdapter
            Dim DS5 As New DataSet
            adapt5.SelectCommand = New SqlClient.SqlCommand
            adapt5.SelectCommand.Connection = Form_voroda.con
            ' SUM without GROUP BY returns exactly one row even when no rows match. Its NULLs
            ' become empty strings, which Val turns into 0, so both totals show 0 for an empty
            ' document.
            adapt5.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_kol) FROM  factor_kharid2 where code_f=@code_f and salmali=@salmali"
            adapt5.SelectCommand.Parameters.AddWithValue("@code_f", Me.TextBox1.Text)
            adapt5.SelectCommand.Parameters.AddWithValue("@salmali", Convert.ToString(codesalmali))
            adapt5.SelectCommand.CommandType = CommandType.Text
            adapt5.Fill(DS5, "factor_kh92")
            If DS5.Tables("factor_kh92").Rows.Count > 0 Then
                Me.TextBox5.Text = Val(DS5.Tables("factor_kh92").Rows(0).Item(0).ToString)
                Me.TextBox4.Text = Val(DS5.Tables("factor_kh92").Rows(0).Item(1).ToString)

            End If
            DS5 = Nothing

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Captures the row's values before the edit changes them. The empty numeric check that follows
    ''' has no effect.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        mojode = Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString)
        anbar1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
        kala1 = Val(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)

        If Not IsNumeric(Me.DataGridView1.CurrentCell.Value) Then

        End If
    End Sub




    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' sabt2 runs on every cell entry, and any exception it raises is ignored so that
        ' navigating the grid is not interrupted.
        Try
            sabt2()
        Catch ex As Exception

        End Try
        Try
            ' When cell 1 of the current row is empty or evaluates to zero, TextBox21 is cleared.
            ' A null cell raises an error inside the Try, which is ignored.
            If Val(Trim(Me.DataGridView1.CurrentRow.Cells(1).Value)) = 0 Then
                Me.TextBox21.Clear()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_tarif_anbar_a1.ShowDialog()


        End If
    End Sub


    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        ' While CheckBox1 is checked, any text change disables TextBox6 and TextBox7 and clears
        ' all three boxes. This keeps the account fields empty, and the copy action below needs
        ' them to be non-blank.
        If Me.CheckBox1.Checked = True Then
            Me.TextBox6.Enabled = False
            Me.TextBox7.Enabled = False
            Me.TextBox6.Clear()
            Me.TextBox7.Clear()
            Me.TextBox8.Clear()
        End If
    End Sub

    Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            ' Shown for any grid data error. CancelEdit then restores the cell's previous value,
            ' so rejected input is never committed.
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Close()
    End Sub

    Private Sub تعریفکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکالاToolStripMenuItem.Click
        If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Form_tarif_kala_a.ShowDialog()

        End If
    End Sub


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The toolbar buttons from here to the new-document button only call the class's own routines,
    ''' with no guard of their own.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_a()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        bargasht_sabt()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne1()
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click
        If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Try
                ' All three account boxes must be non-blank. TextBox6 and TextBox7 are joined with
                ' no separator, so "12" and "005" are passed as "12005", and dafatr is set to 1
                ' before the dialog opens.
                If Trim(Me.TextBox8.Text) <> "" And Trim(Me.TextBox7.Text) <> "" And Trim(Me.TextBox6.Text) <> "" Then
                    Form_dafaterhesbdari_a.TextBox49.Text = Trim(Me.TextBox6.Text) & Trim(Me.TextBox7.Text)
                    Form_dafaterhesbdari_a.dafatr = 1
                    Form_dafaterhesbdari_a.ShowDialog()

                Else
                    Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click
        If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If Trim(Me.TextBox1.Text) <> "" Then
                If Trim(Me.TextBox9.Text) <> "" Then
                    ' Counts the characters left after the commas are removed. "1,234,567,890,123"
                    ' has 13 and is rejected, while twelve or fewer are accepted.
                    If Len(Trim(Replace(Me.TextBox11.Text, ",", ""))) > 12 Then
                        Pmsgbox.ShowMessage(1, "مبلغ قابل پرداخت از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Else
                        Dim adapt As New SqlClient.SqlDataAdapter
                        Dim DS As New DataSet
                        adapt.SelectCommand = New SqlClient.SqlCommand
                        adapt.SelectCommand.Connection = Form_voroda.con


                        ' Looks up the code_p linked to this document through code_f_kh and
                        ' salmali. The result set is named factor_forosh1 inside the DataSet, and
                        ' that name is only a label.
                        adapt.SelectCommand.CommandText = "SELECT code_p FROM  pardakht1  where code_f_kh='" & Val(Me.TextBox1.Text) & "' and salmali='" & codesalmali & "'"

                        adapt.SelectCommand.CommandType = CommandType.Text
                        adapt.Fill(DS, "factor_forosh1")
                        ' Both branches reset Form_pardakhta.TextBox22. TextBox1 gets the first
                        ' code_p found, or stays empty when there is none.
                        If DS.Tables("factor_forosh1").Rows.Count > 0 Then
                            Form_pardakhta.TextBox1.Text = ""
                            Form_pardakhta.TextBox22.Text = ""
                            Form_pardakhta.TextBox1.Text = DS.Tables("factor_forosh1").Rows(0).Item(0).ToString
                        Else
                            Form_pardakhta.TextBox1.Text = ""
                            Form_pardakhta.TextBox22.Text = ""
                        End If
                        ' Any exception raised while the dialog is open is ignored, and this form
                        ' stays as it was.
                        Try
                            Form_pardakhta.ShowDialog()
                        Catch ex As Exception
                        End Try

                    End If
                Else

                    Pmsgbox.ShowMessage(1, " فاکتور  شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
            End If
        End If
    End Sub


    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        ' Stepping is allowed when TextBox9 has a value, when TextBox1 is blank, or when the grid
        ' is empty. Otherwise the user is told the document is not registered, and the current
        ' document stays on screen.
        If Trim(Me.TextBox9.Text) <> "" Or Trim(Me.TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then
            max()
        Else
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub


    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If Trim(Me.TextBox9.Text) <> "" Or Trim(Me.TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then
            min()
        Else
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Form_tarif_hasab_a.ShowDialog()
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If Val(Me.TextBox9.Text) > 0 Then
            ' The dialog opens only when TextBox9 evaluates above zero and Form_sanada is not
            ' already visible. It starts with this form's TextBox9 value selected.
            If Form_sanada.Visible = False Then
                Form_sanada.TextBox1.Clear()
                Form_sanada.TextBox1.Text = Me.TextBox9.Text
                Form_sanada.TextBox1.SelectAll()
                Form_sanada.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Uses the same condition as the stepping buttons before jumping to the lowest code_f for
        ' the current codesalmali.
        If Trim(Me.TextBox9.Text) <> "" Or Trim(Me.TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then

            Try
                ' The query result goes through Val before it is written to TextBox1. If the query
                ' fails, TextBox1 is cleared instead.
                Me.TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code_f) FROM  factor_kharid1  where  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
            Catch ex As Exception
                Me.TextBox1.Clear()

            End Try
        Else
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Uses the same condition as the stepping buttons, but jumps to the highest code_f for the
        ' current codesalmali. A failed query clears TextBox1.
        If Trim(Me.TextBox9.Text) <> "" Or Trim(Me.TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then
            Try
                Me.TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code_f) FROM  factor_kharid1  where  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
            Catch ex As Exception
                Me.TextBox1.Clear()
            End Try
        Else
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
    End Sub

End Class
