' Maintains the issue-date records of table p_av_Sanavat_khososiat, each keyed by code_makhfi
' (held in TextboxX_chekadAll1), the name in TextBoxX9 and the code_estekhdam in the first cell of
' the current DataGridView3 row. sabt_khososiat checks the entered year and month, rejects
' duplicates and dates earlier than the latest stored record, then inserts or updates with sabt=1.
' edit_khososiat sets sabt to 0 on the loaded row and hands it to set_sabt_khososiat.
' delete_khososiat removes the loaded row. Each of the three returns at once when its toolbar
' button is disabled, so button state decides which actions can run.
Imports System.Data.SqlClient
Partial Public Class D_Frm_Av_Sanavat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks run in a fixed order and each failure shows a message, moves focus and leaves; the
    ''' write happens only when every check and the confirmation dialog pass.
    ''' </summary>
    Private Function sabt_khososiat() As Boolean
        If SaveToolStripButton.Enabled = False Then Exit Function

        ' When an existing record is loaded but the year box is empty, the stored year for that
        ' key is read back into the box so the checks below have a value.
        If (TextboxX_chekadAll1.Text <> "") And Trim(TextBoxX10.Text) = "" Then
            TextBoxX10.Text = Trim(objDbfunctions.FunQry("select sale_sodor FROM p_av_Sanavat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_Sanavat = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'", ClsFunction.DataType.string).ToString)
        End If


        Dim dt As New DataTable

        ' A name is required because every query below filters on it.
        If Trim(TextBoxX9.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سنوات را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TabControl2.SelectedTab = TabItem1
            Exit Function
        End If


        ' Both tests are needed: "123" fails on length, "0999" passes the length test but Val
        ' gives 999 and fails. Only a minimum is enforced, so "12345" passes.
        If Len(Trim(TextBoxX10.Text)) < 4 Or Val(TextBoxX10.Text) < 1000 Then
            Pmsgbox.ShowMessage(1, "لطفا سال صدور را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX10.Focus()
            Exit Function
        End If


        If ComboBox6.SelectedItem Is Nothing Then
            Pmsgbox.ShowMessage(1, "لطفا ماه صدور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox6.Focus()
            Exit Function

        End If

        Dim sal As Integer = Val(TextBoxX10.Text)
        ' Months come from the combo position: index 0 becomes month 1 and index 11 becomes month
        ' 12.
        Dim mah As Integer = Val(ComboBox6.SelectedIndex) + 1
        ' The date helper checks the year and month against "<=now", so a date after the current
        ' one stops the save.
        If DateFunction.controle_tarikh_rooz(sal, mah, "صدور", "<=now") = False Then
            TextBoxX10.Focus()
            Exit Function
        End If

        ' These two combos are required only while enabled; when disabled, Val of their text is
        ' written later and is 0 for empty text.
        If ComboBox2.SelectedItem Is Nothing And ComboBox2.Enabled = True Then
            Pmsgbox.ShowMessage(1, "لطفا روزهای سال را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox2.Focus()
            Exit Function
        End If

        If ComboBox8.SelectedItem Is Nothing And ComboBox8.Enabled = True Then
            Pmsgbox.ShowMessage(1, "لطفا ذخیره برای هر سال را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox8.Focus()
            Exit Function
        End If

        ' Duplicate test on year, month, name and code_estekhdam; when editing, the loaded row is
        ' excluded through code_makhfi <> so it does not collide with itself.
        If Trim(TextboxX_chekadAll1.Text) = "" Then
            dt = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_Sanavat_khososiat where mahe_sodor ='" & Val(ComboBox6.SelectedIndex + 1) & "' and sale_sodor = '" & Val(TextBoxX10.Text) & "' and name_Sanavat = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_Sanavat_khososiat where mahe_sodor ='" & Val(ComboBox6.SelectedIndex + 1) & "' and sale_sodor = '" & Val(TextBoxX10.Text) & "' and name_Sanavat = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and  code_makhfi <> '" & Val(TextboxX_chekadAll1.Text) & "' ", ClsFunction.DataType.DataTable)
        End If


        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ صدور فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX10.Focus()
            Exit Function
        End If


        ' For a new record, the latest stored date for the name and code_estekhdam is fetched.
        ' When editing, only rows with a smaller code_makhfi are considered, so later records do
        ' not block changes to an earlier one.
        If Val(TextboxX_chekadAll1.Text) < 1 Then
            dt = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor  FROM  p_av_Sanavat_khososiat where  name_Sanavat = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "'  and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor  FROM  p_av_Sanavat_khososiat where  code_makhfi<'" & Val(TextboxX_chekadAll1.Text) & "' and  name_Sanavat = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "'  and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)
        End If


        If dt.Rows.Count > 0 Then
            ' Year and month are compared numerically. Example: latest stored 1400/7; entering
            ' 1400/5 is rejected and 1401/1 is accepted.
            If Val(dt.Rows(0).Item(0).ToString) > Val(TextBoxX10.Text) Or (Val(dt.Rows(0).Item(0).ToString) = Val(TextBoxX10.Text) And Val(dt.Rows(0).Item(1).ToString) > Val(ComboBox6.SelectedIndex + 1)) Then
                Pmsgbox.ShowMessage(1, "تاریخ صدور نمی تواند کمتر از تاریخ صدور آخرین خصوصیت ثبت شده باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX10.Focus()
                Exit Function
            End If
        End If

        ' Nothing has been written up to here, so answering No leaves the database unchanged.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Function
        Dim com As SqlClient.SqlCommand
        Dim ex As System.Data.SqlClient.SqlException

        ' Whether a row exists for the current key decides between insert and update. Val turns an
        ' empty key into 0, and when no row matches, an insert is built.
        dt = objDbfunctions.FunQry("SELECT mahe_sodor FROM p_av_Sanavat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_Sanavat = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
        com = New SqlClient.SqlCommand

        com.Connection = ClsFunction.Setcon
        If dt.Rows.Count < 1 Then
            com.CommandText = "insert into p_av_Sanavat_khososiat( name_Sanavat, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor,roozhaye_sal,zakhire_har_sal, tasire_kabise, sabt, geyre_faal)values( @name_Sanavat, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor,@roozhaye_sal,@zakhire_har_sal, @tasire_kabise, @sabt, @geyre_faal)"
            ' Key columns are bound only for an insert. The new code_makhfi comes from
            ' max_code_makhfi_khososiat, while the name and code_estekhdam are taken from the
            ' form.
            com.Parameters.AddWithValue("@code_makhfi", max_code_makhfi_khososiat())
            com.Parameters.AddWithValue("@name_Sanavat", Trim(TextBoxX9.Text))
            com.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView3.CurrentRow.Cells(0).Value.ToString))
        Else
            ' The update leaves the key columns unchanged and locates the row by the same three
            ' values used in the existence check.
            com.CommandText = " update p_av_Sanavat_khososiat set sale_sodor=@sale_sodor, mahe_sodor=@mahe_sodor,roozhaye_sal=@roozhaye_sal,zakhire_har_sal=@zakhire_har_sal, tasire_kabise=@tasire_kabise, sabt=@sabt, geyre_faal=@geyre_faal where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_Sanavat = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  "
        End If

        ' These parameters are added after the branch so that both the insert and the update
        ' statements receive them. The year goes in as trimmed text and the month as a number.
        com.Parameters.AddWithValue("@sale_sodor", Trim(TextBoxX10.Text))
        com.Parameters.AddWithValue("@mahe_sodor", Val(ComboBox6.SelectedIndex + 1))
        com.Parameters.AddWithValue("@roozhaye_sal", Val(ComboBox2.Text))
        com.Parameters.AddWithValue("@zakhire_har_sal", Val(ComboBox8.Text))
        com.Parameters.AddWithValue("@tasire_kabise", CheckBoxX1.Checked)
        com.Parameters.AddWithValue("@geyre_faal", CheckBoxX4.Checked)
        ' sabt is set to 1 on every save. edit_khososiat sets it back to 0 when a record is opened
        ' for change.
        com.Parameters.AddWithValue("@sabt", 1)
        Try
            com.ExecuteNonQuery()


        Catch ex
            ' Foreign-key failures are recognised only by matching the exact server message text.
            ' Any change to that wording or to the constraint names sends them to the plain
            ' message of the error.
            If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_Sanavat_khososiat_p_av_moarefi_Sanavat'. The conflict occurred in database 'Chekad', table 'p_av_moarefi_Sanavat', column 'name_Sanavat'.") <> 0 Then

                Pmsgbox.ShowMessage(1, "سنوات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            Else
                If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_Sanavat_khososiat_p_estekhdam1'. The conflict occurred in database 'Chekad', table 'p_estekhdam', column 'code_estekhdam'.") <> 0 Then

                    Pmsgbox.ShowMessage(1, "نوع استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Function
                End If
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End Try


        ' This runs only after a successful write.
        reset_khososiat()
        Try
            ' After the reset, the current cell moves to the first cell of the last row of
            ' DataGridView4 and its highlight is cleared. Any error, such as an empty grid where
            ' Rows.Count - 1 is -1, is swallowed.
            DataGridView4.CurrentCell = DataGridView4.Rows(DataGridView4.Rows.Count - 1).Cells(0)
            DataGridView4.CurrentCell.Selected = False
        Catch ex1 As Exception
        End Try

    End Function

    Private Sub DataGridView3_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        ' Leaves only when no row is selected and saving is disabled; in every other case
        ' sabt_jozi_2 runs.
        If DataGridView3.SelectedRows.Count = 0 And SaveToolStripButton.Enabled = False Then
            Exit Sub
        Else
            Call sabt_jozi_2()
        End If
    End Sub


    ''' <summary>
    ''' Deletes the loaded record after checking that it still exists and getting the user's
    ''' confirmation.
    ''' </summary>
    Private Sub delete_khososiat()
        If deleteToolStripButton.Enabled = False Then Exit Sub


        ' The existence check runs before the dialog, so a row already removed by someone else
        ' produces a message instead of a confirmation prompt.
        dt = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_Sanavat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_Sanavat = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " تاریخ صدور فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub

        Try
            ' The delete goes through FunQry, and the form is reset only when the query does not
            ' throw.
            objDbfunctions.FunQry("delete from p_av_Sanavat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_Sanavat = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
            reset_khososiat()
        Catch ex As Exception
            ' Every exception from the delete, whatever its cause, shows this same message that
            ' the date is in use and cannot be deleted.
            Pmsgbox.ShowMessage(1, " تاریخ صدور فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    ''' <summary>
    ''' Prepares the loaded record for change: it checks that the row exists, passes the Edit_Enable
    ''' check twice, clears sabt and hands over to set_sabt_khososiat.
    ''' </summary>
    Private Sub edit_khososiat()
        If EditToolStripButton.Enabled = False Then Exit Sub

        ' If the row is gone, the form is reset so it no longer shows a record that has been
        ' removed.
        dt = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_Sanavat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_Sanavat = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_khososiat()
            Exit Sub
        End If

        ' The record is identified to Edit_Enable as name~code_estekhdam~code_makhfi, and a False
        ' result stops the edit before the dialog appears.
        If MyRecord.Edit_Enable("p_av_Sanavat_khososiat", Trim(TextBoxX9.Text) & "~" & Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "~" & Trim(TextboxX_chekadAll1.Text), True) = False Then Exit Sub

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub


        ' The same check runs again after the confirmation, so a change in state while the dialog
        ' was open still stops the edit.
        If MyRecord.Edit_Enable("p_av_Sanavat_khososiat", Trim(TextBoxX9.Text) & "~" & Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "~" & Trim(TextboxX_chekadAll1.Text), True) = False Then Exit Sub


        ' sabt is cleared in the database before the form enters its edit state. sabt_khososiat
        ' sets it back to 1 on the next successful save.
        objDbfunctions.FunQry("update p_av_Sanavat_khososiat set sabt='0' where  code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_Sanavat = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
        set_sabt_khososiat()
        TextBoxX10.Focus()

    End Sub

End Class
