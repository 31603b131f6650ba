' Saves and deletes one employee's rows in p_ep_bime_darmani for this form, keyed by execution
' date, the employee code in C_Frm_Etlate_persnel12.TextBox1 and the five set_data codes.
' TextBoxX17 holds the date being entered, and its Tag holds the date of the row loaded for
' editing: an empty Tag means a new row, otherwise the row under the Tag date is updated or
' deleted. sabt_darmani validates the input, calls Me.sabt, checks for date clashes, writes the
' row, resets the editor, and then clears the sabt flag on the matching p_ep_bime_sarbarg row.
' delete_darmani confirms with the user before removing the Tag-dated row.
Imports System.Data.SqlClient
Partial Public Class C_Frm_Ep_Bime
    Inherits System.Windows.Forms.Form


    Private Sub sabt_darmani()
        ' The method does nothing while the save button is disabled, so any caller follows the
        ' same enabled state as the button.
        If ToolStripButton31.Enabled = False Then Exit Sub
        ' If the date box was emptied while a row is loaded, the loaded row's date is put back so
        ' the save still targets that row.
        If Trim(TextBoxX17.Text) = "" And Trim(TextBoxX17.Tag) <> "" Then TextBoxX17.Text = TextBoxX17.Tag
        If DateFunction.controle_tarikh_system(Trim(TextBoxX17.Text), "اجرا") = False Then TextBoxX17.Focus() : Exit Sub

        '---------------عدم پرداخت حق بیمه در مرخصی بدون حقوق
        If MyRecord.in_Etelate_mahane(0, Val(Mid(TextBoxX17.Text, 1, 4)), Val(Mid(TextBoxX17.Text, 6, 2)), True, Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) = True Then Exit Sub
        '-------------------------
        If Trim(ComboBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا وضعیت بیمه شده را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox1.Focus()
            Exit Sub
        End If
        ' A False from Me.sabt stops the method before any p_ep_bime_darmani query runs.
        If Me.sabt() = False Then Exit Sub
        '--------------------------------
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_ep_bime_Ejtemai where tarikh_ejra ='" & SqlText(Trim(TextBoxX17.Text)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
        ' A date already stored in p_ep_bime_Ejtemai for the same employee and codes blocks the
        ' save here, whichever ComboBox2 choice is made.
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ فوق قبلا در بیمه تامین اجتماعی ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX17.Focus()
            Exit Sub
        End If
        '-----------
        Dim cmd As SqlCommand
        ' Rows are written to p_ep_bime_darmani only when the second ComboBox2 entry is selected.
        ' Any other index skips straight to re-enabling ComboBox2 and clearing the header flag.
        If ComboBox2.SelectedIndex = 1 Then
            cmd = New SqlCommand
            cmd.Connection = ClsFunction.setcon
            ' An empty Tag means no existing row is loaded, so this branch inserts after
            ' confirming the date is still free.
            If Trim(TextBoxX17.Tag) = "" Then
                dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_ep_bime_darmani where tarikh_ejra ='" & SqlText(Trim(TextBoxX17.Text)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    cmd.CommandText = "insert into p_ep_bime_darmani(TedadF, MabT2,MabT3,code_p,tarikh_ejra,tabai1,tabai2,tabai3,moafiat_janbazi,vaziat_bime_shode,sabt" & " ," & " " & " code_a, code_sh, code_b, code_da, code_dy,NoeMafiyatKarfarma,NoeMafiyatKarmand)values(@TedadF,@MabT2,@MabT3,@code_p,@tarikh_ejra,@tabai1,@tabai2,@tabai3,@moafiat_janbazi,@vaziat_bime_shode,@sabt" & " ," & " " & " @code_a, @code_sh, @code_b, @code_da, @code_dy,@NoeMafiyatKarfarma,@NoeMafiyatKarmand)"
                    cmd.Parameters.AddWithValue("@TedadF", Val(t1.Text))
                    ' Both separator forms are stripped before Val, because Val stops at the first
                    ' comma: "1,250,000" would give 1, but after removal it gives 1250000.
                    cmd.Parameters.AddWithValue("@MabT2", Val(t2.Text.Replace(",", "").Replace("،", "")))
                    cmd.Parameters.AddWithValue("@MabT3", Val(t3.Text.Replace(",", "").Replace("،", "")))
                    cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
                    cmd.Parameters.AddWithValue("@tarikh_ejra", Trim(TextBoxX17.Text))
                    cmd.Parameters.AddWithValue("@tabai1", Val(TextBoxX12.Text))
                    cmd.Parameters.AddWithValue("@tabai2", Val(TextBoxX14.Text))
                    cmd.Parameters.AddWithValue("@tabai3", Val(TextBoxX9.Text))
                    cmd.Parameters.AddWithValue("@moafiat_janbazi", CheckBox4.Checked)
                    cmd.Parameters.AddWithValue("@vaziat_bime_shode", ComboBox1.Text)
                    ' Every saved row is written with sabt = 1.
                    cmd.Parameters.AddWithValue("@sabt", 1)
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                    ' The two combo indexes are stored rather than their texts, so -1 is stored
                    ' when nothing is selected.
                    cmd.Parameters.AddWithValue("@NoeMafiyatKarfarma", Combobox_chekad4.SelectedIndex)
                    cmd.Parameters.AddWithValue("@NoeMafiyatKarmand", Combobox_chekad2.SelectedIndex)

                    cmd.ExecuteNonQuery()

                Else
                    Pmsgbox.ShowMessage(1, "تاریخ فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX17.Focus()
                    Exit Sub
                End If
            Else
                ' The clash check leaves out the row's own old date. When the date is unchanged,
                ' Tag equals Text, so no row can match both conditions and saving goes ahead; a
                ' changed date is refused if another row already has it.
                dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_ep_bime_darmani where tarikh_ejra <>'" & SqlText(Trim(TextBoxX17.Tag)) & "' and  tarikh_ejra ='" & SqlText(Trim(TextBoxX17.Text)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "تاریخ فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX17.Focus()
                    Exit Sub
                End If
                '-------------------
                cmd.CommandText = " update p_ep_bime_darmani set TedadF=@TedadF,MabT2=@MabT2,MabT3=@MabT3,tarikh_ejra=@tarikh_ejra,tabai1=@tabai1,tabai2=@tabai2,tabai3=@tabai3,moafiat_janbazi=@moafiat_janbazi,vaziat_bime_shode=@vaziat_bime_shode,sabt=@sabt,NoeMafiyatKarfarma=@NoeMafiyatKarfarma,NoeMafiyatKarmand=@NoeMafiyatKarmand where tarikh_ejra=@old_tarikh_ejra and code_p =@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    "
                cmd.Parameters.AddWithValue("@TedadF", Val(t1.Text))
                cmd.Parameters.AddWithValue("@MabT2", Val(t2.Text.Replace(",", "").Replace("،", "")))
                cmd.Parameters.AddWithValue("@MabT3", Val(t3.Text.Replace(",", "").Replace("،", "")))
                cmd.Parameters.AddWithValue("@tarikh_ejra", Trim(TextBoxX17.Text))
                cmd.Parameters.AddWithValue("@tabai1", Val(TextBoxX12.Text))
                cmd.Parameters.AddWithValue("@tabai2", Val(TextBoxX14.Text))
                cmd.Parameters.AddWithValue("@tabai3", Val(TextBoxX9.Text))
                cmd.Parameters.AddWithValue("@moafiat_janbazi", CheckBox4.Checked)
                cmd.Parameters.AddWithValue("@vaziat_bime_shode", ComboBox1.Text)
                cmd.Parameters.AddWithValue("@sabt", 1)

                cmd.Parameters.AddWithValue("@NoeMafiyatKarfarma", Combobox_chekad4.SelectedIndex)
                cmd.Parameters.AddWithValue("@NoeMafiyatKarmand", Combobox_chekad2.SelectedIndex)

                ' SqlClient binds parameters by name, so adding them in a different order from the
                ' SQL text has no effect.
                cmd.Parameters.AddWithValue("@old_tarikh_ejra", Trim(TextBoxX17.Tag))
                cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                cmd.ExecuteNonQuery()
            End If
            ' After an insert or update, the editor is reset so the next save starts as a new
            ' entry unless another row is loaded.
            Me.reset_darmani()
            '------------
            Try
                ' The last grid row becomes current and is then deselected. With an empty grid the
                ' index is -1, and the exception is ignored.
                DataGridView3.CurrentCell = DataGridView3.Rows(DataGridView3.Rows.Count - 1).Cells(0)
                DataGridView3.CurrentCell.Selected = False
            Catch ex As Exception

            End Try
            '----------------
        End If
        ' These two steps run after every pass that gets this far, including when ComboBox2
        ' skipped the write.
        ComboBox2.Enabled = True
        ' The sabt flag of this employee's p_ep_bime_sarbarg row is set to '0' for the same five
        ' set_data codes.
        objDbfunctions.FunQry(" update p_ep_bime_sarbarg set sabt='0' where code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
    End Sub

    Private Sub delete_darmani()
        If ToolStripButton33.Enabled = False Then Exit Sub
        ' Deletion targets the date in Tag, the row loaded for editing, not whatever is typed in
        ' TextBoxX17.
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_ep_bime_darmani where tarikh_ejra='" & SqlText(Trim(TextBoxX17.Tag)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Only a No answer cancels; any other dialog result goes on to delete.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
        Try
            ' The delete, the reset and the clearing of the two text boxes share one Try, so if
            ' the delete throws, the editor keeps its contents.
            objDbfunctions.FunQry("delete from p_ep_bime_darmani where tarikh_ejra='" & SqlText(Trim(TextBoxX17.Tag)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
            Me.reset_darmani()
            TextBoxX20.Clear()
            TextBoxX21.Clear()
        Catch ex As Exception
            ' Any exception from the delete shows the same message saying the data is in use and
            ' cannot be deleted.
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the form without saving anything entered.
        Me.Close()
    End Sub
End Class
