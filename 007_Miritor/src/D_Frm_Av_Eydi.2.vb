' Defines bonus records in p_av_moarefi_Eydi and their per-employment settings in
' p_av_Eydi_khososiat. sabt_Eydi validates the form, repeats its database checks after the
' confirmation prompt, then inserts or updates the row named by TextBox2.Tag. delete_Eydi removes
' the row named by that Tag. reset_Eydi clears the fields, the shared code_t/code_m/code_k/code_g
' values and the s1 filter, then reloads DataGridView2 through dg_show_Eydi. ButtonX1_Click first
' stores a settings row through sabte_farii when none exists yet, then passes its code and the
' employment code to D_Frm_Av_mazaya_Mohasebat as a modal dialog.
Partial Public Class D_Frm_Av_Eydi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the highest olaviat plus one, for ordering a new definition. MAX returns one row
    ''' even on an empty table; its NULL becomes "" and Val gives 0, so the result is 1. With a
    ''' highest value of 7 the result is 8.
    ''' </summary>
    Private Function max_olaviat() As Integer
        ' Overwrites the shared dt field, so a caller must not rely on dt after calling this.
        dt = objDbfunctions.FunQry("SELECT max(olaviat) as [max] FROM p_av_moarefi_Eydi ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_olaviat = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_olaviat = 1
        End If
        If max_olaviat > Integer.MaxValue Then
            max_olaviat = 0
        End If

    End Function

    ''' <summary>
    ''' Inserts a settings row only when TextboxX_fensaroAll1 is enabled and holds zero or
    ''' non-numeric text. Otherwise it returns True without touching the database, so a record that
    ''' already has a settings code is not inserted twice.
    ''' </summary>
    Private Function sabte_farii() As Boolean
        sabte_farii = True
        If Val(Me.TextboxX_fensaroAll1.Text) = 0 And Me.TextboxX_fensaroAll1.Enabled = True Then
            Dim con As SqlClient.SqlConnection = ClsFunction.setcon()
            Dim com As New SqlClient.SqlCommand
            Dim code_makhfi As Integer
            com.Connection = con
            com.CommandText = "insert into p_av_Eydi_khososiat( name_Eydi, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat,  anbashtgar, moavage_sale_jari, moavage_na_pazir, entegal, estegrar, sabt, geyre_faal,min_eydi, max_eydi, rooze_sal, ragame_rondi)values( @name_Eydi, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @mabnaye_mohasebe,@maliat,@anbashtgar, @moavage_sale_jari, @moavage_na_pazir, @entegal, @estegrar, @sabt, @geyre_faal,@min_eydi, @max_eydi, @rooze_sal, @ragame_rondi)"
            ' The code is fetched before the insert because it is both the stored key and the
            ' value written back to TextboxX_fensaroAll1.
            code_makhfi = max_code_makhfi_khososiat()
            com.Parameters.AddWithValue("@code_makhfi", code_makhfi)
            com.Parameters.AddWithValue("@name_Eydi", Trim(TextBoxX9.Text))
            ' Needs a current row in DataGridView3. Without one this line throws, and the
            ' SqlException handler below does not catch that.
            com.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView3.CurrentRow.Cells(0).Value.ToString))
            com.Parameters.AddWithValue("@sale_sodor", Trim(TextBoxX10.Text))
            ' SelectedIndex is zero-based, so the first month is stored as 1. With nothing
            ' selected, -1 becomes 0.
            com.Parameters.AddWithValue("@mahe_sodor", Val(ComboBox6.SelectedIndex + 1))
            com.Parameters.AddWithValue("@sale_ejra", Trim(TextBoxX11.Text))
            com.Parameters.AddWithValue("@mahe_ejra", Val(ComboBox7.SelectedIndex + 1))
            com.Parameters.AddWithValue("@mabnaye_mohasebe", Trim(ComboBox8.Text))
            com.Parameters.AddWithValue("@maliat", CheckBoxX9.Checked)
            com.Parameters.AddWithValue("@anbashtgar", CheckBoxX1.Checked)
            com.Parameters.AddWithValue("@moavage_sale_jari", CheckBoxX11.Checked)
            com.Parameters.AddWithValue("@moavage_na_pazir", CheckBoxX6.Checked)
            com.Parameters.AddWithValue("@entegal", CheckBoxX10.Checked)
            com.Parameters.AddWithValue("@estegrar", CheckBoxX3.Checked)
            com.Parameters.AddWithValue("@geyre_faal", CheckBoxX4.Checked)
            ' Settings rows start with sabt 0, whereas sabt_Eydi stores definitions with sabt 1.
            com.Parameters.AddWithValue("@sabt", 0)
            ' The minimum and maximum come from the Tag of each box, not from its displayed text.
            com.Parameters.AddWithValue("@min_eydi", Val(TextBoxX7.Tag))
            com.Parameters.AddWithValue("@max_eydi", Val(TextBoxX5.Tag))
            com.Parameters.AddWithValue("@rooze_sal", Val(TextBoxX1.Text))
            com.Parameters.AddWithValue("@ragame_rondi", Val(DoubleInput1.Value))

            ' Only SqlException is caught; any other exception from the insert reaches the caller.
            Try
                com.ExecuteNonQuery()

                ' Only a SQL error returns False, after its message; the caller then stops before
                ' opening the dialog.
                Me.TextboxX_fensaroAll1.Text = code_makhfi
            Catch ex As SqlClient.SqlException
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                sabte_farii = False
                Exit Function
            End Try
        End If
        ' Reached both after a successful insert and when the insert was skipped.
        sabte_farii = True
    End Function

    ''' <summary>
    ''' Aborts when sabte_farii reports a failed insert. Otherwise it passes values to the
    ''' calculation dialog by setting them on its default instance before ShowDialog.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Dim flag As Boolean
        flag = sabte_farii()
        If flag Then
        Else
            Exit Sub
        End If
        D_Frm_Av_mazaya_Mohasebat.frm_name = "Eydi"
        D_Frm_Av_mazaya_Mohasebat.code_estakhdam = Val(Me.DataGridView3.CurrentRow.Cells(0).Value.ToString)
        ' Reads back the code sabte_farii just wrote, or the code already on the form.
        D_Frm_Av_mazaya_Mohasebat.code_khososiat = Val(Me.TextboxX_fensaroAll1.Text)
        D_Frm_Av_mazaya_Mohasebat.TextboxX_fensaroAll2.Text = Trim(Me.TextboxX_fensaroAll2.Text)
        D_Frm_Av_mazaya_Mohasebat.LabelX1.Text = "عیدی"
        D_Frm_Av_mazaya_Mohasebat.Text = "                                                                                                   روش محاسبه عیدی"
        D_Frm_Av_mazaya_Mohasebat.TextBoxX16.Text = Trim(Me.TextBoxX9.Text)
        ' After ShowDialog the instance is disposed on both branches, so the next reference to the
        ' default instance creates a fresh form.
        D_Frm_Av_mazaya_Mohasebat.ShowDialog()
        ' The string "reset_shavad" in the dialog's result field selects reset_khososiat. Any
        ' other result keeps the data and moves focus to Save when it is enabled.
        If D_Frm_Av_mazaya_Mohasebat.result = "reset_shavad" Then
            D_Frm_Av_mazaya_Mohasebat.Dispose()
            Call reset_khososiat()
        Else
            D_Frm_Av_mazaya_Mohasebat.Dispose()
            If Me.SaveToolStripButton.Enabled Then
                Me.ActiveControl = Me.BindingNavigator1
                Me.SaveToolStripButton.Select()
            End If
            ' Disabling the settings code box makes later clicks skip the insert in sabte_farii.
            If Me.TextBoxX10.Enabled Then
                Me.TextboxX_fensaroAll1.Enabled = False
            End If
        End If

    End Sub

#Region "Moafeghiathaye_Eydi"
    ''' <summary>
    ''' Binds DataGridView2 to the definitions view, limited by s1 and by the current fiscal year.
    ''' Rows whose salmali is null appear in every year.
    ''' </summary>
    Private Sub dg_show_Eydi()
        Dim dt1 As New DataTable
        Try
            Me.DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        Dim dt_salmali_shart As String
        ' s1 either already holds a WHERE clause or is empty. For example, with s1 empty the text
        ' becomes " where (salmali='…' or salmali is null) ", and with a filter it is joined by
        ' "and".
        If s1 <> "" Then
            dt_salmali_shart = " and (salmali='" & set_data.id_salmali & "' or salmali is null) "
        Else
            dt_salmali_shart = " where (salmali='" & set_data.id_salmali & "' or salmali is null) "
        End If

        dt1 = objDbfunctions.FunQry("SELECT name_Eydi,noe_Eydi,code_h,name_h from p_av_moarefi_eydi_show " & s1 & dt_salmali_shart & " ORDER BY olaviat ", ClsFunction.DataType.DataTable)
        ' Columns are not generated, so the grid's first four designer columns must exist; they
        ' are bound by position to these four fields.
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.DataSource = dt1
        Me.DataGridView2.Columns(0).DataPropertyName = "name_Eydi"
        Me.DataGridView2.Columns(1).DataPropertyName = "noe_Eydi"
        Me.DataGridView2.Columns(2).DataPropertyName = "code_h"
        Me.DataGridView2.Columns(3).DataPropertyName = "name_h"
        ' Clears the automatic selection. With no rows, CurrentRow is Nothing and the exception is
        ' swallowed.
        Try
            Me.DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Returns the form to a new-record state. The empty Tag makes the next sabt_Eydi insert rather
    ''' than update.
    ''' </summary>
    Private Sub reset_Eydi()
        Me.NewToolStripButton.Visible = True
        Me.SaveToolStripButton.Visible = True
        Me.editToolStripButton.Visible = True
        Me.deleteToolStripButton.Visible = True
        Me.TextBox3.Clear()
        Me.ComboBox3.SelectedItem = Nothing
        ' s1 is cleared before dg_show_Eydi so the reload is not filtered by an earlier search.
        s1 = ""
        Me.TextBox2.Clear()
        Me.TextBox2.Tag = ""
        Me.ComboBox4.SelectedItem = Nothing
        Me.TextBoxX3.Clear()
        Me.TextBoxX2.Clear()
        ' These shared account codes are written by sabt_Eydi, so zeroing them drops any account
        ' chosen for the previous record.
        code_t = 0
        code_m = 0
        code_k = 0
        code_g = 0
        dg_show_Eydi()
        Try
            Me.DataGridView3.CurrentRow.Selected = False
            Me.TextboxX_fensaroAll2.Text = ""
        Catch ex As Exception

        End Try
        Try
            Me.DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Call set_sabt_Eydi()
        Me.TextBox2.Focus()

    End Sub

    Private Function sabt_Eydi() As Boolean
        sabt_Eydi = False
        ' A disabled Save button means there is nothing to store.
        If Me.SaveToolStripButton.Enabled = False Then
            Exit Function
        ElseIf Trim(Me.TextBox2.Text) = "" And Trim(Me.TextBox2.Tag) <> "" Then
            Me.TextBox2.Text = Trim(Me.TextBox2.Tag)
        ElseIf Trim(Me.TextBox2.Text) = "" And Trim(Me.TextBox2.Tag) = "" Then

            Call Pmsgbox.ShowMessage(1, "لطفا نام عیدی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox2.Focus()
            Exit Function
        End If
        If Trim(Me.ComboBox4.Text) = "" Then

            Call Pmsgbox.ShowMessage(1, "لطفا نوع عیدی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.ComboBox4.Focus()
            Exit Function
        End If

        dt = objDbfunctions.FunQry("SELECT name_Eydi FROM p_av_moarefi_Eydi where name_Eydi =N'" & Replace(Trim(Me.TextBox2.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        ' Rejects a taken name only for a new record or a rename. With Tag "A" and text "A", the
        ' existing row is the record itself and passes. With Tag "A" and text "B" where B exists,
        ' the save is refused.
        If ((Trim(Me.TextBox2.Tag) <> Trim(Me.TextBox2.Text)) Or Trim(Me.TextBox2.Tag) = "") And dt.Rows.Count > 0 Then
            Call Pmsgbox.ShowMessage(1, "نام عیدی فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox2.Focus()
            Exit Function
        End If
        ' An account is required only when NoeMali is non-zero. An empty TextBoxX2 means the
        ' entered code did not resolve to an account name.
        If Trim(Me.TextBoxX3.Text) = "" And set_narmafzar.NoeMali <> 0 Then

            Call Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBoxX3.Focus()
            Exit Function
        End If
        If Trim(Me.TextBoxX2.Text) = "" And set_narmafzar.NoeMali <> 0 Then

            Call Pmsgbox.ShowMessage(1, "کد حساب " & Trim(Me.TextBoxX3.Text) & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBoxX3.Focus()
            Exit Function
        End If
        If set_narmafzar.NoeMali <> 0 Then
            ' Confirms that the account with this code and the stored code_t to code_g parts still
            ' exists in hasab_kol for the current fiscal year.
            dt = objDbfunctions.FunQry_mali(" select code_g from  hasab_kol where " & ShartCodeHesab & " salmali  =" & set_data.id_salmali & " and code_h='" & Replace(Trim(Me.TextBoxX3.Text), "'", "''") & "' and code_g='" & code_g & "' and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Call Pmsgbox.ShowMessage(1, "کد حساب " & Trim(Me.TextBoxX3.Text) & " توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextBoxX3.Focus()
                Exit Function
            End If
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Function
        End If

        ' Both checks run again after the prompt, because the data may change while the question
        ' is open.
        dt = objDbfunctions.FunQry("SELECT name_Eydi FROM p_av_moarefi_Eydi where name_Eydi =N'" & Replace(Trim(Me.TextBox2.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If ((Trim(Me.TextBox2.Tag) <> Trim(Me.TextBox2.Text)) Or Trim(Me.TextBox2.Tag) = "") And dt.Rows.Count > 0 Then

            Call Pmsgbox.ShowMessage(1, "نام عیدی فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox2.Focus()
            Exit Function
        End If


        If set_narmafzar.NoeMali <> 0 Then
            dt = objDbfunctions.FunQry_mali(" select code_g from  hasab_kol where " & ShartCodeHesab & " salmali  =" & set_data.id_salmali & " and code_h='" & Replace(Trim(Me.TextBoxX3.Text), "'", "''") & "' and code_g='" & code_g & "' and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Call Pmsgbox.ShowMessage(1, "کد حساب " & Trim(Me.TextBoxX3.Text) & " توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextBoxX3.Focus()
                Exit Function
            End If
        End If


        ' Looks up the name being edited. If no row has that name, a new row is inserted;
        ' otherwise the row named by Tag is updated, which also applies a rename.
        dt = objDbfunctions.FunQry("SELECT name_Eydi FROM p_av_moarefi_Eydi where name_Eydi =N'" & Replace(Trim(Me.TextBox2.Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
        Dim command As New SqlClient.SqlCommand
        command.Connection = ClsFunction.setcon()
        If dt.Rows.Count < 1 Then
            command.CommandText = "insert into p_av_moarefi_Eydi(name_Eydi, noe_Eydi, code_t, code_m, code_k, code_g, sabt, flag,olaviat,parameter)values(@name_Eydi, @noe_Eydi, @code_t, @code_m, @code_k, @code_g, @sabt, @flag,@olaviat,@parameter)"

            ' max_olaviat is called twice. For example, a highest olaviat of 4 gives olaviat 5 and
            ' parameter "Eydi5". olaviat and parameter are set only on insert, so an update keeps
            ' them.
            command.Parameters.AddWithValue("@parameter", "Eydi" & max_olaviat().ToString)
            command.Parameters.AddWithValue("@olaviat", max_olaviat())
        Else
            command.CommandText = " update p_av_moarefi_Eydi set name_Eydi=@name_Eydi, noe_Eydi=@noe_Eydi, code_t=@code_t, code_m=@code_m, code_k=@code_k, code_g=@code_g, sabt=@sabt, flag=@flag where name_Eydi=@name_Eydi_ghabli"
            command.Parameters.AddWithValue("@name_Eydi_ghabli", Trim(Me.TextBox2.Tag))
        End If
        command.Parameters.AddWithValue("@name_Eydi", Trim(Me.TextBox2.Text))
        command.Parameters.AddWithValue("@noe_Eydi", Trim(Me.ComboBox4.Text))
        command.Parameters.AddWithValue("@code_t", code_t)
        command.Parameters.AddWithValue("@code_m", code_m)
        command.Parameters.AddWithValue("@code_k", code_k)
        command.Parameters.AddWithValue("@code_g", code_g)
        command.Parameters.AddWithValue("@sabt", 1)
        command.Parameters.AddWithValue("@flag", 0)
        command.ExecuteNonQuery()
        ' Storing the saved name in Tag makes a later save update this row instead of inserting
        ' another.
        Me.SaveToolStripButton.Enabled = False
        Me.TextBox2.Tag = Trim(Me.TextBox2.Text)
        Me.TabControl2.SelectedTab = Me.TabItem3
        sabt_Eydi = True
    End Function

    ''' <summary>
    ''' Deletes the definition named by TextBox2.Tag after confirming that it still exists and that
    ''' the user agrees.
    ''' </summary>
    Private Sub delete_Eydi()
        If Me.deleteToolStripButton.Enabled = False Then
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT name_Eydi FROM p_av_moarefi_Eydi where name_Eydi =N'" & Replace(Trim(Me.TextBox2.Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Call Pmsgbox.ShowMessage(1, "عیدی  " & Trim(Me.TextBox2.Tag) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Any exception from the delete is reported as the record being in use. reset_Eydi runs
        ' only when the delete succeeds.
        Try
            objDbfunctions.FunQry("delete from p_av_moarefi_Eydi where name_Eydi=N'" & Replace(Trim(Me.TextBox2.Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)

            Call reset_Eydi()
        Catch ex As Exception
            Call Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
#End Region

End Class
