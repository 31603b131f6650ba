' Implements the delete, edit and control-state routines of a form that keeps one record per code
' in p_estekhdam, always scoped by the company keys code_a, code_sh, code_b, code_da and code_dy.
' Editing takes a per-user lock by inserting a FrmFlag row, but only after a FrmFlagShow query
' finds no other user holding the same form and code. Deleting removes the record and its linked
' rows, then drops the current user's FrmFlag row. set_sabt_estekhdam reads the sabt and flag
' columns to choose between read-only, editable and new-entry modes. set_sabt_edit_estekhdam
' applies the editable mode, in which each checkbox enables the inputs it governs.
Partial Public Class B_Frm_Estekhtam
    Inherits System.Windows.Forms.Form

    Private Sub delete_estekhdam()

        ' The routine returns at once unless the delete button is enabled, so it keeps to the mode
        ' last set by set_sabt_estekhdam or set_sabt_edit_estekhdam.
        If deleteToolStripButton.Enabled = False Then Exit Sub

        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If

        ' Val turns the text into a number before it is quoted into the query. For example,
        ' "12abc" becomes 12, so the lookup runs on code 12.
        dt = objDbfunctions.FunQry("SELECT code_estekhdam FROM p_estekhdam where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' No matching row under the current company keys means there is nothing to delete. The
        ' message shows the numeric code that was searched for.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " کد " & Val(TextBox1.Text) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' delet_chek is called here and again after the confirmation dialog, so its result is
        ' checked a second time after the user answers.
        If delet_chek() = False Then Exit Sub

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then   'پرسش از حذف
            Exit Sub
        End If
        If delet_chek() = False Then Exit Sub

        Try

            ' The linked deduction, benefit and obligation rows go first and the p_estekhdam row
            ' goes last, so the type is not removed while rows still refer to it. All four deletes
            ' run as one batch in a single transaction, so a failure leaves every row in place and
            ' lands in the catch, which reports the type as in use.
            Dim sqlDelete As String = "delete FROM p_kosorat_estekhdam_hesab where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ; "

            sqlDelete &= "delete FROM p_mazaya_estekhdam_hesab where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ; "
            sqlDelete &= "delete FROM p_taahodat_estekhdam_hesab where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ; "

            sqlDelete &= "delete from p_estekhdam where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            ' A False result from funNonQry is turned into an exception carrying strerr. The catch
            ' then shows its own fixed message rather than strerr.
            If objDbfunctions.funNonQry(sqlDelete) = False Then Throw New Exception(objDbfunctions.strerr)
            ' This removes only the current user's FrmFlag lock row for this form and code, with
            ' salmali '0'. It runs only after the deletes succeed.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            reset_estekhdam()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    Private Sub edit_estekhdam()

        ' The routine runs only while the edit button is enabled, which is the read-only mode set
        ' by set_sabt_estekhdam.
        If editToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT code_estekhdam FROM p_estekhdam where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' The record may have been deleted after the form loaded it. In that case the form is
        ' reset instead of entering edit mode.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_estekhdam()
            Exit Sub
        End If

        ' FrmFlagShow rows for this form and code that belong to a different user mean someone
        ' else has it open. The first row's NameKarbar is shown in the message.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
            Exit Sub
        End If

        ' The lock check is repeated after the confirmation dialog, because another user can open
        ' the record while the dialog is waiting.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' This inserts the current user's FrmFlag row for the same key values that
        ' delete_estekhdam later removes. Other sessions running the check above then see the
        ' record as taken.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "','" & Val(TextBox1.Text) & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)

        ' Clearing sabt and setting flag is done before the controls are unlocked. Because flag is
        ' now '1', set_sabt_estekhdam will choose its read-only branch for this code.
        objDbfunctions.FunQry("update p_estekhdam set sabt='0',flag='1' where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        set_sabt_edit_estekhdam()
        TextBox2.Focus()
    End Sub
    Private Sub set_sabt_edit_estekhdam()
        ' The code box is locked during editing so its value stays equal to the code used in the
        ' FrmFlag lock row and in the delete statements.
        TextBox1.Enabled = False

        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        TextBox2.Enabled = True
        CheckBx1.Enabled = True

        c10.Enabled = True
        C11.Enabled = True

        c1.Enabled = True
        c2.Enabled = True
        c3.Enabled = True
        c4.Enabled = True
        c5.Enabled = True
        c6.Enabled = True
        Co3.Enabled = True
        ' Each checkbox decides whether its own inputs are enabled: c1 governs t3 and t5, c2
        ' governs t7 and t9, c3 governs t10 and t12, and c4 governs t13 and t15. For example, c2
        ' unchecked leaves t7 and t9 disabled even in edit mode.
        If c1.Checked = True Then
            t3.Enabled = True
            t5.Enabled = True
        Else
            t3.Enabled = False
            t5.Enabled = False
        End If
        If c2.Checked = True Then
            t7.Enabled = True
            t9.Enabled = True
        Else
            t7.Enabled = False
            t9.Enabled = False
        End If

        If c3.Checked = True Then
            t10.Enabled = True
            t12.Enabled = True
        Else
            t10.Enabled = False
            t12.Enabled = False
        End If

        If c4.Checked = True Then
            t13.Enabled = True
            t15.Enabled = True
        Else
            t13.Enabled = False
            t15.Enabled = False
        End If

        ' c5 and c6 each govern one text box and one combo: t18 with Co1, and t21 with Co2. Co3
        ' was already enabled above without any checkbox.
        If c5.Checked = True Then
            t18.Enabled = True
            Co1.Enabled = True
        Else
            t18.Enabled = False
            Co1.Enabled = False
        End If

        If c6.Checked = True Then
            t21.Enabled = True
            Co2.Enabled = True
        Else
            t21.Enabled = False
            Co2.Enabled = False
        End If

    End Sub
    Private Sub set_sabt_estekhdam()
        ' The sabt and flag columns of the record for the typed code and company keys decide which
        ' mode the form enters.
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_estekhdam where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' If either column is true, the record is shown read-only. Only the code box, edit and
            ' new stay enabled, and every field and checkbox is disabled.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then

                TextBox1.Enabled = True
                TextBox2.Enabled = False
                CheckBx1.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True

                c1.Enabled = False
                c2.Enabled = False
                c3.Enabled = False
                c4.Enabled = False
                c5.Enabled = False
                c6.Enabled = False
                t3.Enabled = False
                t5.Enabled = False
                t7.Enabled = False
                t9.Enabled = False
                t10.Enabled = False
                t12.Enabled = False
                t13.Enabled = False
                t15.Enabled = False
                t18.Enabled = False
                t21.Enabled = False

                Co1.Enabled = False
                Co2.Enabled = False
                Co3.Enabled = False

                c10.Enabled = False
                C11.Enabled = False

            Else
                ' A record with both columns false opens directly in edit mode. No FrmFlag lock
                ' row is inserted on this path.
                set_sabt_edit_estekhdam()
            End If
        Else

            ' No row means a new code. Save is enabled while delete and edit are disabled, and t3
            ' through t15 keep whatever enabled state they already had, because this branch does
            ' not set them.
            TextBox1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True

            TextBox2.Enabled = True
            CheckBx1.Enabled = True

            c1.Enabled = True
            c2.Enabled = True
            c3.Enabled = True
            c4.Enabled = True
            c5.Enabled = True
            c6.Enabled = True

            t18.Enabled = True
            t21.Enabled = True
            Co1.Enabled = True
            Co2.Enabled = True
            Co3.Enabled = True
            c10.Enabled = True
            C11.Enabled = True

        End If

    End Sub
End Class
