' Maintains the p_av_moarefi_kosorat records edited on this form. reset_kosorat clears the inputs
' and the shared account code fields, reloads the grid, and calls set_sabt_kosorat. sabt_kosorat
' validates the inputs and asks for confirmation. It then inserts or updates the record once for
' each code set (code_a through code_dy) and restores the form's own code set afterwards.
' TextBox2.Tag carries the name the record had when it was loaded, or is empty for a new record,
' and it decides between insert and update. delete_chek blocks deletion while
' p_av_kosorat_khososiat still refers to the name in the current code set.
Imports System.Data.SqlClient
Imports System
Imports System.Runtime


Partial Public Class D_Frm_Av_marefi_Kosorat1
    Inherits System.Windows.Forms.Form

#Region "کسورات"



    ''' <summary>
    ''' Returns the form to a blank entry state and shows all four toolbar buttons. Zeroing code_t2,
    ''' code_t, code_m, code_k and code_g keeps a previously chosen account from being written by
    ''' the next sabt_kosorat.
    ''' </summary>
    Private Sub reset_kosorat()
        NewToolStripButton.Visible = True
        SaveToolStripButton.Visible = True
        editToolStripButton.Visible = True
        deleteToolStripButton.Visible = True
        CheckBx3.Checked = False
        Ch1.Checked = False
        TextBox3.Clear()
        ComboBox3.SelectedItem = Nothing
        s1 = ""
        TextBox2.Clear()
        ' An empty Tag marks a new record: sabt_kosorat then rejects any existing row with the
        ' same name and inserts instead of updating.
        TextBox2.Tag = ""
        ComboBox6.SelectedItem = Nothing

        TextBoxX3.Clear()
        TextBoxX9.Clear()
        code_t2 = 0
        code_t = 0
        code_m = 0
        code_k = 0
        code_g = 0


        ' The grid is reloaded before its selection is cleared below, so the deselection applies
        ' to the refreshed rows.
        dg_show_kosorat()

        ' CurrentRow is Nothing when the grid has no rows, and the Catch absorbs the resulting
        ' exception. In that case TextboxX_chekadAll2 is not cleared, because the exception is
        ' raised on the line before it.
        Try
            DataGridView3.CurrentRow.Selected = False
            TextboxX_chekadAll2.Text = ""
        Catch ex As Exception

        End Try
        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        ' Runs only after every field and code has been cleared, so it sees the blank state.
        set_sabt_kosorat()

        TextBox2.Focus()

    End Sub
    ''' <summary>
    ''' Returns True only when every write in the loop succeeds. It returns False when Save is
    ''' disabled, when a check fails, when the user answers No, or when a SqlException stops the
    ''' loop.
    ''' </summary>
    Private Function sabt_kosorat() As Boolean
        sabt_kosorat = False


        ' A successful save disables the Save button, so calling the function again without a
        ' change returns False without touching the database.
        If SaveToolStripButton.Enabled = False Then
            Exit Function
        End If

        ' A name counts as missing only when both Text and Tag are blank. If only Text is blank,
        ' the old name from Tag is put back, so the update keeps the record's name.
        If Trim(TextBox2.Text) = "" And Trim(TextBox2.Tag) = "" Then
            PMsgBox.ShowMessage(1, "لطفا نام کسورات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Function
        End If
        If Trim(TextBox2.Text) = "" And Trim(TextBox2.Tag) <> "" Then
            TextBox2.Text = Trim(TextBox2.Tag)
        End If
        If Trim(ComboBox6.Text) = "" Then
            PMsgBox.ShowMessage(1, "لطفا نوع کسورات را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox6.Focus()
            Exit Function
        End If
        ' This check passes when TextBoxX3 has a code, when TextBoxX10 is filled, or when Ch1 is
        ' checked. For example, with Ch1 checked and every box blank, this check and the next one
        ' both pass.
        If (Trim(TextBoxX3.Text) = "" And Trim(TextBoxX10.Text) = "" And Ch1.Checked = False) Then
            PMsgBox.ShowMessage(1, "لطفا کد حساب را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX3.Focus()
            Exit Function
        End If
        ' Tests TextBoxX2 rather than TextBoxX3, and reports the code typed in TextBoxX3 as not
        ' existing.
        If (Trim(TextBoxX2.Text) = "" And Trim(TextBoxX10.Text) = "" And Ch1.Checked = False) Then
            PMsgBox.ShowMessage(1, "کد حساب " & Trim(TextBoxX3.Text) & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX3.Focus()
            Exit Function
        End If
        ' The duplicate check is limited to the current code set. A match is rejected for a new
        ' record (Tag empty) or when the name differs from Tag. For example, Tag "A" with Text "A"
        ' finds the record itself and is allowed; Tag "A" with Text "B", where B exists, is
        ' rejected.
        dt = objDbfunctions.FunQry("SELECT name_kosorat FROM p_av_moarefi_kosorat where name_kosorat =N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If (Trim(TextBox2.Tag) <> Trim(TextBox2.Text) Or Trim(TextBox2.Tag) = "") And dt.Rows.Count > 0 Then
            PMsgBox.ShowMessage(1, "نام کسورات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Function
        End If
        If ((Trim(TextBoxX10.Text) = "" And Trim(TextBoxX2.Text) = "") And Ch1.Checked = False) Then
            PMsgBox.ShowMessage(1, "کد سازمان فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX9.Focus()
            Exit Function
        End If
        ' Val turns a blank or non-numeric TextBoxX9 into 0, and the "> 0" test then skips the
        ' check. A positive code with no p_sazeman row stops the save.
        dt = objDbfunctions.FunQry("SELECT code_sazeman FROM p_sazeman where code_sazeman ='" & Val(TextBoxX9.Text) & "'", ClsFunction.DataType.DataTable)
        If (dt.Rows.Count < 1 And Val(TextBoxX9.Text) > 0 And Ch1.Checked = False) Then
            PMsgBox.ShowMessage(1, "سازمان فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If

        ' Answering No returns False with nothing written.
        If PMsgBox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Function
        End If


        ' The duplicate check is repeated after the confirmation dialog, so a matching row saved
        ' while the question was open is still caught.
        dt = objDbfunctions.FunQry("SELECT name_kosorat FROM p_av_moarefi_kosorat where name_kosorat =N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If (Trim(TextBox2.Tag) <> Trim(TextBox2.Text) Or Trim(TextBox2.Tag) = "") And dt.Rows.Count > 0 Then
            PMsgBox.ShowMessage(1, "نام کسورات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Function
        End If

        ' The loop below overwrites the shared fields code_a through code_dy once per council, so
        ' the current council's codes are kept here and written back after the loop, also when
        ' the save stops inside it.
        Dim code_a1 As String = code_a
        Dim code_sh1 As String = code_sh
        Dim code_b1 As String = code_b
        Dim code_da1 As String = code_da
        Dim code_dy1 As String = code_dy

        Dim dt1 As New DataTable
        ' When NoeMali is 3, every dehyari row with sabt='1' receives the record; four such rows
        ' mean four writes. Otherwise a one-row select of the saved codes makes the loop run once
        ' for the current code set.
        If set_narmafzar.NoeMali = 3 Then
            dt1 = objDbfunctions.FunQry(" select code_a,code_sh,code_b,code_da,code_dy  from dehyari where sabt='1'   ", ClsFunction.DataType.DataTable)
        Else
            dt1 = objDbfunctions.FunQry(" select '" & code_a1 & "','" & code_sh1 & "','" & code_b1 & "','" & code_da1 & "','" & code_dy1 & "' ", ClsFunction.DataType.DataTable)

        End If
        Try
        If dt1.Rows.Count > 0 Then
            For i As Integer = 0 To dt1.Rows.Count - 1

                code_a = dt1.Rows(i).Item(0).ToString
                code_sh = dt1.Rows(i).Item(1).ToString
                code_b = dt1.Rows(i).Item(2).ToString
                code_da = dt1.Rows(i).Item(3).ToString
                code_dy = dt1.Rows(i).Item(4).ToString

                ' The lookup uses Tag, the old name, for this code set. No row, which includes a
                ' new record with an empty Tag, leads to an insert. A found row is updated through
                ' @name_kosorat_old, so a rename changes that row in place.
                dt = objDbfunctions.FunQry("SELECT name_kosorat FROM p_av_moarefi_kosorat where name_kosorat =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)


                Dim comand As New SqlClient.SqlCommand
                comand.Connection = ClsFunction.setcon()
                If dt.Rows.Count < 1 Then
                    comand.CommandText = "insert into p_av_moarefi_kosorat( name_kosorat, noe_kosorat, code_t, code_m, code_k, code_g, code_sazeman, sabt, flag, olaviat, parameter,sort,code_t2    ,  code_a, code_sh, code_b, code_da, code_dy,code_v1,code_v2,Vam,AzHesabShaks,code_m1,code_m2,code_m3)values( @name_kosorat, @noe_kosorat, @code_t, @code_m, @code_k, @code_g, @code_sazeman, @sabt, @flag, @olaviat, @parameter,@sort,@code_t2 ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@code_v1,@code_v2,@Vam,@AzHesabShaks,@code_m1,@code_m2,@code_m3)"
                    ' parameter is "kosorat" followed by the max_olaviat() value. If it returns 7,
                    ' parameter is "kosorat7" and olaviat is 7.
                    comand.Parameters.AddWithValue("@parameter", "kosorat" & max_olaviat().ToString)
                    comand.Parameters.AddWithValue("@olaviat", max_olaviat())
                    comand.Parameters.AddWithValue("@sort", max_sort())

                    comand.Parameters.AddWithValue("@code_a", code_a)
                    comand.Parameters.AddWithValue("@code_sh", code_sh)
                    comand.Parameters.AddWithValue("@code_b", code_b)
                    comand.Parameters.AddWithValue("@code_da", code_da)
                    comand.Parameters.AddWithValue("@code_dy", code_dy)
                Else
                    comand.CommandText = " update p_av_moarefi_kosorat set noe_kosorat=@noe_kosorat,name_kosorat=@name_kosorat, code_t=@code_t, code_m=@code_m, code_k=@code_k, code_g=@code_g, code_sazeman=@code_sazeman, sabt=@sabt, flag=@flag,code_t2=@code_t2,code_v1=@code_v1,code_v2=@code_v2,Vam=@Vam,AzHesabShaks=@AzHesabShaks,code_m1=@code_m1,code_m2=@code_m2,code_m3=@code_m3 where name_kosorat =@name_kosorat_old     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                    comand.Parameters.AddWithValue("@name_kosorat_old", Trim(TextBox2.Tag))
                    ' Compares the current account codes with cells 6 to 10 of DataGridView2's
                    ' current row. If any differ, the matching p_kosorat_estekhdam_hesab rows for
                    ' the old name in this code set also get the new codes. This relies on the
                    ' current grid row being the record under edit.
                    If (code_g <> Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)) Or (code_k <> Val(DataGridView2.CurrentRow.Cells(7).Value.ToString)) Or (code_m <> Val(DataGridView2.CurrentRow.Cells(8).Value.ToString)) Or (code_t <> Val(DataGridView2.CurrentRow.Cells(9).Value.ToString)) Or (code_t2 <> Val(DataGridView2.CurrentRow.Cells(10).Value.ToString)) Then
                        objDbfunctions.FunQry("update p_kosorat_estekhdam_hesab set   code_m1='" & CStr(code_m1) & "',code_m2='" & CStr(code_m2) & "',code_m3='" & CStr(code_m3) & "', code_v1='" & CStr(code_v1) & "',code_v2='" & CStr(code_v2) & "',code_t2='" & CStr(code_t2) & "',code_t='" & CStr(code_t) & "',code_m='" & CStr(code_m) & "', code_k='" & CStr(code_k) & "', code_g='" & CStr(code_g) & "' where name_kosorat =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                    End If
                End If

                ' The parameters shared by both statements are added after the branch. They are
                ' matched by name, so their order relative to the branch-specific ones does not
                ' matter.
                comand.Parameters.AddWithValue("@noe_kosorat", Trim(ComboBox6.Text))
                comand.Parameters.AddWithValue("@name_kosorat", Trim(TextBox2.Text))
                comand.Parameters.AddWithValue("@code_t", code_t)
                comand.Parameters.AddWithValue("@code_m", code_m)
                comand.Parameters.AddWithValue("@code_k", code_k)
                comand.Parameters.AddWithValue("@code_g", code_g)
                ' A zero from Val, meaning blank or non-numeric input, stores NULL in code_sazeman
                ' instead of 0.
                If Val(TextBoxX9.Text) = 0 Then
                    comand.Parameters.AddWithValue("@code_sazeman", DBNull.Value)
                Else
                    comand.Parameters.AddWithValue("@code_sazeman", Val(TextBoxX9.Text))
                End If

                ' Every insert and update writes sabt as 1 and flag as 0, so an update also resets
                ' flag on an existing row.
                comand.Parameters.AddWithValue("@sabt", 1)
                comand.Parameters.AddWithValue("@flag", 0)
                comand.Parameters.AddWithValue("@code_t2", code_t2)
                comand.Parameters.AddWithValue("@code_v1", code_v1)
                comand.Parameters.AddWithValue("@code_v2", code_v2)
                comand.Parameters.AddWithValue("@Vam", CheckBx3.Checked)
                comand.Parameters.AddWithValue("@AzHesabShaks", Ch1.Checked)
                comand.Parameters.AddWithValue("@code_m1", code_m1)
                comand.Parameters.AddWithValue("@code_m2", code_m2)
                comand.Parameters.AddWithValue("@code_m3", code_m3)
                Try

                    ' After each successful write, the FrmFlag row for this form name plus "_1",
                    ' the current user, the old name and this code set is removed from the system
                    ' database.
                    comand.ExecuteNonQuery()
                    objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar =" & code_karbar & " and code =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                Catch err_sql As SqlException
                    ' A foreign key failure on the organisation means it was removed after
                    ' validation. The organisation picker is opened and the save ends returning
                    ' False, leaving Save enabled. Any other error shows its own message and ends
                    ' the save the same way.
                    If InStr(err_sql.Message, "statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_moarefi_kosorat_p_sazeman'. The conflict occurred in database 'Fensaro'") Then
                        PMsgBox.ShowMessage(1, "سازمان فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX9.Focus()
                        F1_Frm_Sazeman.frm_name = "form_av_kosorat"
                        F1_Frm_Sazeman.ShowDialog()
                        F1_Frm_Sazeman.Dispose()
                        Exit Function
                    End If
                    PMsgBox.ShowMessage(1, err_sql.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    ' Leaving here skips the remaining code sets. Writes already made for earlier
                    ' code sets stay in place, Save stays enabled, and Finally still restores the
                    ' codes.
                    Exit Function
                End Try
            Next
        End If
        Finally
        code_a = code_a1
        code_sh = code_sh1
        code_b = code_b1
        code_da = code_da1
        code_dy = code_dy1
        End Try
        ' Disabling Save makes the check at the top reject an unchanged repeat. Copying the saved
        ' name into Tag makes the next save update this record instead of inserting it.
        SaveToolStripButton.Enabled = False
        TextBox2.Tag = Trim(TextBox2.Text)
        TabControl2.SelectedTab = TabItem2
        sabt_kosorat = True

    End Function

    ''' <summary>
    ''' Returns True only when no p_av_kosorat_khososiat row in the current code set uses the name
    ''' now in TextBox2. It checks Text, not Tag, so an unsaved rename is checked under the new
    ''' name.
    ''' </summary>
    Private Function delete_chek() As Boolean
        delete_chek = False
        Dim dt As New DataTable
        Dim qry As String = ""
        qry = "SELECT name_kosorat FROM p_av_kosorat_khososiat where name_kosorat=N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
        If qry <> "" Then
            dt = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                PMsgBox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمي باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If
        delete_chek = True
    End Function

#End Region
End Class
