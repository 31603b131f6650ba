' Edits the p_khadamat_darmani table from this form. TextboxX_chekadAll5 holds the code_makhfi of
' the loaded record, TextBoxX27 holds the tarikh_ejra date, and the module-level dt is reused as
' scratch space by each query. sabt_khadamat_darmani checks the date, its uniqueness and
' ComboBox1, asks for confirmation, and then inserts or updates one row from the form's text
' boxes. delete_khadamat_darmani checks that the row exists and asks before deleting it. Both
' methods call reset_khadamat_darmani after a successful write.
Partial Public Class A_Frm_Etelaate_Bime
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the form as one p_khadamat_darmani row. TextboxX_chekadAll5 holds the code_makhfi of
    ''' the loaded record; when it is empty, a new row is inserted.
    ''' </summary>
    Private Sub sabt_khadamat_darmani()

        ' When an existing record is loaded but the date box was cleared, the stored tarikh_ejra
        ' is read back first, so the date check below tests the saved value rather than an empty
        ' string.
        If TextboxX_chekadAll5.Text <> "" And TextBoxX27.Text = "" Then
            TextBoxX27.Text = Trim(objDbfunctions.FunQry("select tarikh_ejra FROM p_khadamat_darmani where code_makhfi ='" + Replace(Trim(TextboxX_chekadAll5.Text), "'", "''") + "'", ClsFunction.DataType.[string]).ToString)
        End If
        ' controle_tarikh_system returning False stops the save with focus on the date box. Its
        ' second argument is only the label it is given.
        If DateFunction.controle_tarikh_system(Trim(TextBoxX27.Text), "اجرا") = False Then
            TextBoxX27.Focus()
            Exit Sub
        End If

        ' tarikh_ejra must be unique in the table. For a new record any row with the same date
        ' blocks the save. When editing, the record's own row is excluded. Val turns an empty key
        ' into 0, giving code_makhfi <> '0'.
        If Trim(TextboxX_chekadAll5.Text) = "" Then
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_khadamat_darmani where tarikh_ejra ='" + Replace(Trim(TextBoxX27.Text), "'", "''") + "'  ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_khadamat_darmani where tarikh_ejra ='" + Replace(Trim(TextBoxX27.Text), "'", "''") + "' and code_makhfi <> '" & Val(TextboxX_chekadAll5.Text) & "' ", ClsFunction.DataType.DataTable)
        End If
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرای فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX27.Focus()
            Exit Sub
        End If
        ' The year and month are cut from fixed positions of the date text, for example
        ' "1402/05/17" gives 1402 and 5. A True result from in_Etelate_mahane ends the save
        ' without writing anything.
        If MyRecord.in_Etelate_mahane(0, Val(Mid(TextBoxX27.Text, 1, 4)), Val(Mid(TextBoxX27.Text, 6, 2)), True, "") = True Then
            Exit Sub
        End If
        ' The office type is required. An empty ComboBox1 stops the save here, before the
        ' confirmation prompt.
        If Trim(ComboBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نوع اداره را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox1.Focus()

        Else

            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' The month check and the duplicate-date check run again after the Yes answer, so the
            ' write is based on the table as it stands at that moment.
            If MyRecord.in_Etelate_mahane(0, Val(Mid(TextBoxX27.Text, 1, 4)), Val(Mid(TextBoxX27.Text, 6, 2)), True, "") = True Then
                Exit Sub
            End If
            If Trim(TextboxX_chekadAll5.Text) = "" Then
                dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_khadamat_darmani where tarikh_ejra ='" + Replace(Trim(TextBoxX27.Text), "'", "''") + "'  ", ClsFunction.DataType.DataTable)
            Else
                dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_khadamat_darmani where tarikh_ejra ='" + Replace(Trim(TextBoxX27.Text), "'", "''") + "' and code_makhfi <> '" & Val(TextboxX_chekadAll5.Text) & "' ", ClsFunction.DataType.DataTable)
            End If
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "تاریخ اجرای فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX27.Focus()
                Exit Sub
            Else
                Dim maxId As Integer
                maxId = Val(TextboxX_chekadAll5.Text)
                ' Whether the key already has a row decides between insert and update. An empty
                ' key is looked up as '0'.
                dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_khadamat_darmani where code_makhfi ='" & Val(TextboxX_chekadAll5.Text) & "'", ClsFunction.DataType.DataTable)
                Dim cmd = New SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon()
                ' No matching row means an insert. A blank key gets a new value from
                ' max_code_darmani. A non-blank key whose row no longer exists is inserted again
                ' under that same key.
                If dt.Rows.Count < 1 Then
                    If Trim(TextboxX_chekadAll5.Text) = "" Then
                        maxId = max_code_darmani()
                    End If

                    cmd.CommandText = "insert into p_khadamat_darmani( tarikh_ejra, code_shenasai, noe_edare, mablag_a1, mablag_a2, darsad_a1, darsad_a2, mablag_b1, mablag_b2, darsad_b1, darsad_b2, mablag_c1,mablag_c2, darsad_c1, darsad_c2, mablag_d1, mablag_d2, darsad_d1, darsad_d2, sabt,flag,code_makhfi)values( @tarikh_ejra, @code_shenasai, @noe_edare, @mablag_a1, @mablag_a2, @darsad_a1, @darsad_a2, @mablag_b1, @mablag_b2, @darsad_b1, @darsad_b2, @mablag_c1,@mablag_c2, @darsad_c1, @darsad_c2, @mablag_d1, @mablag_d2, @darsad_d1, @darsad_d2, @sabt,@flag,@code_makhfi)"
                    ' Only the insert binds @code_makhfi. The update puts the key into its WHERE
                    ' clause and never changes it.
                    cmd.Parameters.AddWithValue("@code_makhfi", maxId)
                Else
                    cmd.CommandText = " update p_khadamat_darmani set  tarikh_ejra=@tarikh_ejra,code_shenasai=@code_shenasai, noe_edare=@noe_edare, mablag_a1=@mablag_a1, mablag_a2=@mablag_a2, darsad_a1=@darsad_a1, darsad_a2=@darsad_a2, mablag_b1=@mablag_b1, mablag_b2=@mablag_b2, darsad_b1=@darsad_b1, darsad_b2=@darsad_b2, mablag_c1=@mablag_c1,mablag_c2=@mablag_c2, darsad_c1=@darsad_c1, darsad_c2=@darsad_c2, mablag_d1=@mablag_d1, mablag_d2=@mablag_d2, darsad_d1=@darsad_d1, darsad_d2=@darsad_d2, sabt=@sabt,flag=@flag where code_makhfi ='" & Val(TextboxX_chekadAll5.Text) & "' "
                End If

                cmd.Parameters.AddWithValue("@tarikh_ejra", Trim(TextBoxX27.Text))
                ' A zero result from Val means NULL. This covers blank text and text that does not
                ' start with a number, for example "abc".
                If Val(TextBoxX19.Text) = 0 Then
                    cmd.Parameters.AddWithValue("@code_shenasai", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@code_shenasai", Val(TextBoxX19.Text))
                End If
                cmd.Parameters.AddWithValue("@noe_edare", Trim(ComboBox1.Text))
                ' Each percentage is stored as NULL when its box is blank, and otherwise rounded
                ' to two places, for example "7.456" becomes 7.46. Non-blank text that Val cannot
                ' read is stored as 0, not NULL.
                If Trim(TextBoxX18.Text) = "" Then
                    cmd.Parameters.AddWithValue("@darsad_a1", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@darsad_a1", Math.Round(Val(TextBoxX18.Text), 2))
                End If
                If Trim(TextBoxX11.Text) = "" Then
                    cmd.Parameters.AddWithValue("@darsad_a2", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@darsad_a2", Math.Round(Val(TextBoxX11.Text), 2))
                End If
                If Trim(TextBoxX9.Text) = "" Then
                    cmd.Parameters.AddWithValue("@darsad_b1", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@darsad_b1", Math.Round(Val(TextBoxX9.Text), 2))
                End If
                If Trim(TextBoxX10.Text) = "" Then
                    cmd.Parameters.AddWithValue("@darsad_b2", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@darsad_b2", Math.Round(Val(TextBoxX10.Text), 2))
                End If
                If Trim(TextBoxX14.Text) = "" Then
                    cmd.Parameters.AddWithValue("@darsad_c1", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@darsad_c1", Math.Round(Val(TextBoxX14.Text), 2))
                End If
                If Trim(TextBoxX15.Text) = "" Then
                    cmd.Parameters.AddWithValue("@darsad_c2", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@darsad_c2", Math.Round(Val(TextBoxX15.Text), 2))
                End If
                If Trim(TextBoxX20.Text) = "" Then
                    cmd.Parameters.AddWithValue("@darsad_d1", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@darsad_d1", Math.Round(Val(TextBoxX20.Text), 2))
                End If
                If Trim(TextBoxX23.Text) = "" Then
                    cmd.Parameters.AddWithValue("@darsad_d2", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@darsad_d2", Math.Round(Val(TextBoxX23.Text), 2))
                End If
                ' Thousands separators must be removed before Val, because Val stops at the first
                ' comma. "1,250,000" would read as 1 instead of 1250000. Blank amounts are stored
                ' as NULL.
                If Trim(TextBoxX21.Text) = "" Then
                    cmd.Parameters.AddWithValue("@mablag_a1", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@mablag_a1", Val(Replace(TextBoxX21.Text, ",", "")))
                End If
                If Trim(TextBoxX22.Text) = "" Then
                    cmd.Parameters.AddWithValue("@mablag_a2", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@mablag_a2", Val(Replace(TextBoxX22.Text, ",", "")))
                End If

                If Trim(TextBoxX12.Text) = "" Then
                    cmd.Parameters.AddWithValue("@mablag_b1", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@mablag_b1", Val(Replace(TextBoxX12.Text, ",", "")))
                End If
                If Trim(TextBoxX13.Text) = "" Then
                    cmd.Parameters.AddWithValue("@mablag_b2", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@mablag_b2", Val(Replace(TextBoxX13.Text, ",", "")))
                End If

                If Trim(TextBoxX16.Text) = "" Then
                    cmd.Parameters.AddWithValue("@mablag_c1", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@mablag_c1", Val(Replace(TextBoxX16.Text, ",", "")))
                End If
                If Trim(TextBoxX17.Text) = "" Then
                    cmd.Parameters.AddWithValue("@mablag_c2", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@mablag_c2", Val(Replace(TextBoxX17.Text, ",", "")))
                End If
                If Trim(TextBoxX24.Text) = "" Then
                    cmd.Parameters.AddWithValue("@mablag_d1", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@mablag_d1", Val(Replace(TextBoxX24.Text, ",", "")))
                End If
                If Trim(TextBoxX25.Text) = "" Then
                    cmd.Parameters.AddWithValue("@mablag_d2", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@mablag_d2", Val(Replace(TextBoxX25.Text, ",", "")))
                End If

                ' Every save, update included, writes sabt = 1 and flag = 0, so an update also
                ' resets flag to 0.
                cmd.Parameters.AddWithValue("@sabt", 1)
                cmd.Parameters.AddWithValue("@flag", 0)
                cmd.ExecuteNonQuery()
                ' After the reset, the grid moves to its last row and then clears the highlight.
                ' On an empty grid the index becomes -1 and the exception is silently ignored.
                reset_khadamat_darmani()
                Try
                    DataGridView4.CurrentCell = DataGridView4.Rows(DataGridView4.Rows.Count - 1).Cells(0)
                    DataGridView4.CurrentCell.Selected = False
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the row whose code_makhfi is in TextboxX_chekadAll5, but only if that row exists
    ''' and the user confirms.
    ''' </summary>
    Private Sub delete_khadamat_darmani()
        ' The row is looked up by code_makhfi. An empty key is queried as '0'. The error message
        ' quotes the date box text, not the key.
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_khadamat_darmani where code_makhfi ='" & Val(TextboxX_chekadAll5.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " تاریخ اجرای " & Trim(TextBoxX27.Text) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            ' Any exception raised by the delete shows the message that the record is in use and
            ' cannot be deleted. In that case the form is not reset and keeps its values.
            objDbfunctions.FunQry("delete from p_khadamat_darmani where code_makhfi='" & Val(TextboxX_chekadAll5.Text) & "'", ClsFunction.DataType.DataTable)
            reset_khadamat_darmani()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try

    End Sub
End Class
