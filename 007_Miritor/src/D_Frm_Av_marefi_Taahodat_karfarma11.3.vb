' Manages the "taahodat" records of table p_av_moarefi_taahodat within the unit scope held in
' set_data (code_a, code_sh, code_b, code_da, code_dy). reset_taahodat clears the form, refreshes
' the grid and re-arms saving. sabt_taahodat validates the inputs, asks for confirmation, then
' inserts or updates the record for each unit in scope. While it loops it temporarily overwrites
' the shared set_data codes and restores them when it finishes. delete_chek guards deletion by
' refusing names already referenced in p_av_taahodat_khososiat.
Imports calriro.Checklist
Imports System.Data.SqlClient

Partial Public Class D_Frm_Av_marefi_Taahodat_karfarma11
    Inherits System.Windows.Forms.Form

#Region " reset"
    ''' <summary>
    ''' Returns the form to a blank new-entry state. All account code fields are zeroed, and
    ''' TextBox2.Tag is emptied so the next save is treated as an insert.
    ''' </summary>
    Private Sub reset_taahodat()

        NewToolStripButton.Visible = True
        SaveToolStripButton.Visible = True
        editToolStripButton.Visible = True
        deleteToolStripButton.Visible = True
        TextBox3.Clear()

        TextBoxX3.Clear()
        TextBoxX2.Clear()
        ComboBox3.SelectedItem = Nothing
        s1 = ""

        Ch1.Checked = False
        TextBox2.Clear()
        TextBox2.Tag = ""
        ComboBox6.SelectedItem = Nothing

        TextBoxX3.Clear()
        TextBoxX9.Clear()

        code_t = 0
        code_m = 0
        code_k = 0
        code_g = 0

        code_t2 = 0

        ' The grid is refreshed before the rows are deselected. CurrentRow can be Nothing when a
        ' grid is empty, so each deselect sits in its own Try so that one failure cannot skip the
        ' rest.
        dg_show_taahodat()
        Try
            DataGridView3.CurrentRow.Selected = False
            TextboxX_chekadAll2.Text = ""
        Catch ex As Exception

        End Try

        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        set_sabt_taahodat()


        TextBox2.Focus()

    End Sub
#End Region


#Region " sabt"
    ''' <summary>
    ''' Returns True only after every unit in scope was written. Any failed check, a "No" answer or
    ''' an SQL error returns False and leaves SaveToolStripButton enabled.
    ''' </summary>
    Private Function sabt_taahodat() As Boolean
        sabt_taahodat = False

        ' A disabled Save button means the current data was already saved, because a successful
        ' save turns it off at the end.
        If SaveToolStripButton.Enabled = False Then Exit Function

        ' TextBox2.Tag holds the name the record was loaded or last saved under. A blank name is
        ' accepted only when Tag has one, and then Text is restored from Tag.
        If Trim(TextBox2.Text) = "" And Trim(TextBox2.Tag) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام تعهدات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Function
        ElseIf Trim(TextBox2.Text) = "" And Trim(TextBox2.Tag) <> "" Then
            TextBox2.Text = Trim(TextBox2.Tag)
        End If
        If Trim(ComboBox6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نوع تعهدات را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox6.Focus()
            Exit Function
        End If
        ' An account code is needed unless Ch1 (AzHesabShaks) is checked. TextBoxX2 must also be
        ' non-empty, otherwise the entered code is reported as not existing.
        If Trim(TextBoxX3.Text) = "" And Ch1.Checked = False Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX3.Focus()
            Exit Function
        ElseIf Trim(TextBoxX2.Text) = "" And Ch1.Checked = False Then
            Pmsgbox.ShowMessage(1, "کد حساب " & Trim(TextBoxX3.Text) & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX3.Focus()
            Exit Function
        End If
        dt = objDbfunctions.FunQry("SELECT name_taahodat FROM p_av_moarefi_taahodat where name_taahodat =N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'      and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)

        ' A name match is rejected for new entries (empty Tag) and for renames. For example, with
        ' Tag "A" and Text "A", the match is the record itself and is allowed. With Tag "A" and
        ' Text "B", an existing "B" blocks the save.
        If (Trim(TextBox2.Tag) <> Trim(TextBox2.Text) Or Trim(TextBox2.Tag) = "") And dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام تعهدات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Function
        End If

        If Trim(TextBoxX10.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد سازمان فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX9.Focus()
            Exit Function
        Else
            ' Val turns blank or non-numeric input into 0. For example, "12" must exist in
            ' p_sazeman, while "0" or blank skips the check and is later stored as NULL.
            dt = objDbfunctions.FunQry("SELECT code_sazeman FROM p_sazeman where code_sazeman ='" & Val(TextBoxX9.Text) & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 And Val(TextBoxX9.Text) > 0 Then

                Pmsgbox.ShowMessage(1, "سازمان فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)



                Exit Function
            End If
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Function

        ' The duplicate check runs again after the confirmation dialog, so a matching row added
        ' while the dialog was open is still caught.
        dt = objDbfunctions.FunQry("SELECT name_taahodat FROM p_av_moarefi_taahodat where name_taahodat =N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'      and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)

        If (Trim(TextBox2.Tag) <> Trim(TextBox2.Text) Or Trim(TextBox2.Tag) = "") And dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام تعهدات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Function
        End If

        ' These locals keep the caller's scope in set_data. The loop below overwrites set_data,
        ' and the Finally block writes these values back even on Exit Function or an exception.
        Dim code_a, code_b, code_da, code_sh, code_dy As String
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        Dim dt_dehyari As New DataTable
        ' When NoeMali is 3, the record is saved once for every dehyari row with sabt='1'.
        ' Otherwise a one-row select of the current codes makes the loop run once for the current
        ' scope only.
        If set_narmafzar.NoeMali = 3 Then
            dt_dehyari = objDbfunctions.FunQry(" select code_a,code_sh,code_b,code_da,code_dy  from dehyari where sabt='1'   ", ClsFunction.DataType.DataTable)
        Else
            dt_dehyari = objDbfunctions.FunQry(" select '" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "' ", ClsFunction.DataType.DataTable)
        End If
        Try
        If dt_dehyari.Rows.Count > 0 Then
            For i = 0 To dt_dehyari.Rows.Count - 1
                set_data.code_a = dt_dehyari.Rows(i).Item(0).ToString
                set_data.code_sh = dt_dehyari.Rows(i).Item(1).ToString
                set_data.code_b = dt_dehyari.Rows(i).Item(2).ToString
                set_data.code_da = dt_dehyari.Rows(i).Item(3).ToString
                set_data.code_dy = dt_dehyari.Rows(i).Item(4).ToString

                ' The lookup uses Tag, the old name, not Text. A hit means the record is updated
                ' and renamed in that unit, while no hit in a given unit means it is inserted
                ' there.
                dt = objDbfunctions.FunQry("SELECT name_taahodat FROM p_av_moarefi_taahodat where name_taahodat=N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
                Dim cmd As New SqlCommand
                cmd.Connection = ClsFunction.setcon()

                If dt.Rows.Count < 1 Then
                    cmd.CommandText = "insert into p_av_moarefi_taahodat" &
                    "( name_taahodat, noe_taahodat, code_t, code_m, code_k, code_g, code_sazeman, sabt, flag, olaviat, parameter,sort,code_t2 , " &
                    " code_a, code_sh, code_b, code_da, code_dy,code_v1,code_v2,code_m1,code_m2,code_m3,AzHesabShaks)" &
                    "values( @name_taahodat, @noe_taahodat, @code_t, @code_m, @code_k, @code_g, @code_sazeman, @sabt, @flag, @olaviat, @parameter,@sort,@code_t2 , " &
                    " @code_a, @code_sh, @code_b, @code_da, @code_dy,@code_v1,@code_v2,@code_m1,@code_m2,@code_m3,@AzHesabShaks)"
                    ' The parameter value is "taahodat" followed by the max_olaviat result.
                    cmd.Parameters.AddWithValue("@parameter", "taahodat" & max_olaviat().ToString)
                    cmd.Parameters.AddWithValue("@olaviat", max_olaviat())
                    cmd.Parameters.AddWithValue("@sort", max_sort)
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Else
                    cmd.CommandText = " update" & " p_av_moarefi_taahodat set noe_taahodat=@noe_taahodat,name_taahodat=@name_taahodat, code_t=@code_t, code_m=@code_m, code_k=@code_k, code_g=@code_g, code_sazeman=@code_sazeman," &
                    " sabt=@sabt, flag=@flag " &
                    ", code_t2=@code_t2,code_v1=@code_v1,code_v2=@code_v2,code_m1=@code_m1,code_m2=@code_m2,code_m3=@code_m3,AzHesabShaks=@AzHesabShaks where name_taahodat=N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'     and code_a='" + set_data.code_a + "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                    ' This path expects a selected row in DataGridView2. Columns 6 to 10 hold the
                    ' stored g, k, m, t and t2 codes. If any differs from the form's values, all
                    ' account codes are copied into p_taahodat_estekhdam_hesab rows carrying the
                    ' old name.
                    If (code_g <> Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)) Or (code_k <> Val(DataGridView2.CurrentRow.Cells(7).Value.ToString)) _
                        Or (code_m <> Val(DataGridView2.CurrentRow.Cells(8).Value.ToString)) Or (code_t <> Val(DataGridView2.CurrentRow.Cells(9).Value.ToString)) Or (code_t2 <> Val(DataGridView2.CurrentRow.Cells(10).Value.ToString)) Then

                        objDbfunctions.FunQry("update p_taahodat_estekhdam_hesab set   code_m1='" & code_m1 & "',code_m2='" & code_m2 & "',code_m3='" & code_m3 & "', code_v1='" & code_v1 & "',code_v2='" & code_v2 & "',code_t2='" & code_t2 & "',code_t='" & code_t & "',code_m='" & code_m & "', code_k='" & code_k & "', code_g='" & code_g & "' where name_taahodat=N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'     and code_a='" + set_data.code_a + "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                    End If

                End If

                cmd.Parameters.AddWithValue("@noe_taahodat", Trim(ComboBox6.Text))
                cmd.Parameters.AddWithValue("@name_taahodat", Trim(TextBox2.Text))
                cmd.Parameters.AddWithValue("@code_t", code_t)
                cmd.Parameters.AddWithValue("@code_m", code_m)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_g", code_g)
                cmd.Parameters.AddWithValue("@code_t2", code_t2)
                ' A zero organisation code is stored as NULL, so an empty TextBoxX9 passes both
                ' the earlier check and the foreign key.
                If Val(TextBoxX9.Text) = 0 Then
                    cmd.Parameters.AddWithValue("@code_sazeman", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@code_sazeman", Val(TextBoxX9.Text))
                End If

                cmd.Parameters.AddWithValue("@sabt", 1)
                cmd.Parameters.AddWithValue("@flag", 0)

                cmd.Parameters.AddWithValue("@code_v1", code_v1)
                cmd.Parameters.AddWithValue("@code_v2", code_v2)
                cmd.Parameters.AddWithValue("@code_m1", code_m1)
                cmd.Parameters.AddWithValue("@code_m2", code_m2)
                cmd.Parameters.AddWithValue("@code_m3", code_m3)
                ' The checkbox is stored directly as the AzHesabShaks flag.
                cmd.Parameters.AddWithValue("@AzHesabShaks", Ch1.Checked)

                Try
                    cmd.ExecuteNonQuery()
                    ' After a successful write, the FrmFlag row matching this form's name plus
                    ' "_1", the current user, the old name, salmali 0 and the unit codes is
                    ' deleted.
                    objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar=" & set_data.code_karbar & " and code =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' and salmali='" & 0 & "' and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
                Catch exept As SqlException
                    ' A foreign key failure on code_sazeman is matched by message text. It opens
                    ' F1_Frm_Sazeman with frm_name set, then returns False.
                    If InStr(exept.Message, "statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_moarefi_taahodat_p_sazeman'. The conflict occurred in database 'Fensaro'") <> 0 Then
                        Pmsgbox.ShowMessage(1, "سازمان فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX9.Focus()
                        F1_Frm_Sazeman.frm_name = "form_av_taahodat"
                        F1_Frm_Sazeman.ShowDialog()
                        F1_Frm_Sazeman.Dispose()

                        Exit Function
                    End If
                    ' Any other SQL error is shown and stops the loop, so units later in dehyari
                    ' are not written.
                    Pmsgbox.ShowMessage(1, exept.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Function
                End Try


            Next
        End If
        Finally
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        End Try
        ' Disabling Save blocks a repeat call, and setting Tag to the saved name makes the next
        ' save update this record.
        SaveToolStripButton.Enabled = False
        TextBox2.Tag = Trim(TextBox2.Text)
        TabControl2.SelectedTab = TabItem2

        Return True
    End Function
#End Region

#Region " delete"
    ''' <summary>
    ''' Returns True only when no p_av_taahodat_khososiat row in the current unit scope uses the
    ''' name in TextBox2. It looks up the current Text, not Tag.
    ''' </summary>
    Private Function delete_chek() As Boolean
        delete_chek = False
        Dim dt As New DataTable
        Dim qry As String = ""
        qry = "SELECT name_taahodat FROM p_av_taahodat_khososiat where name_taahodat=N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'      and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  "
        If qry <> "" Then
            dt = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمي باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If
        Return True
    End Function
#End Region

End Class
