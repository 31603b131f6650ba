' Validates, saves and deletes rows of p_av_moarefi_mazaya, each keyed by name_mazaya plus the
' five unit codes held in set_data. sabt_mazaya checks the form's inputs, then inserts or updates
' the row either for the current unit or, when set_narmafzar.NoeMali is 3, for each dehyari row
' with sabt='1'. While it loops it overwrites set_data's codes, and it restores them afterwards.
' TextBox2.Tag holds the name of the loaded row and is the key for lookups, updates and deletes,
' while TextBox2.Text holds the name being edited. delete_mazaya removes a name from
' p_av_moarefi_mazaya and p_mazaya_estekhdam_hesab only after delete_chek finds it unused, and
' both paths then delete the matching FrmFlag row for the current user.
Imports System.Data.SqlClient
Imports fensaro
Imports CheckBx
Imports DevComponents.DotNetBar
Imports CrystalDecisions.Shared.ParameterFieldDiscreteValue
Imports calriro.modPublic
Imports function_sys
Imports combobox_fensaro
Partial Public Class D_Frm_Av_Marefi_Mazaya1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the rows of p_av_moarefi_mazaya whose name equals the given name in the unit
    ''' currently held in set_data, where all five codes must match. An empty table means the name
    ''' is free in that unit. sabt_mazaya calls it inside its loop after overwriting set_data, so
    ''' the result follows whichever unit is current at call time.
    ''' </summary>
    Private Function FindMazaya(ByVal name As String) As DataTable
        Dim cmd As New SqlCommand("SELECT name_mazaya FROM p_av_moarefi_mazaya where name_mazaya =@name_mazaya    and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", setcon())
        cmd.Parameters.AddWithValue("@name_mazaya", name)
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim table As New DataTable
        Using da As New SqlDataAdapter(cmd)
            da.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>
    ''' Makes a value usable inside a quoted SQL string literal by doubling each single quote, so
    ''' a'b becomes a''b. Nothing yields an empty string. It is applied to the name embedded in the
    ''' FrmFlag delete text.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Validates the form and writes the record. It returns True only when the save runs to the
    ''' end; each validation failure, or a No at the confirmation, exits with the default False.
    ''' When the Save button is disabled it does nothing and returns False, and a successful save
    ''' disables that button.
    ''' </summary>
    Private Function sabt_mazaya() As Boolean
        Dim ret As Boolean = False

        If SaveToolStripButton.Enabled = True Then


            ' If the name is blank but a record is loaded, the loaded name (Tag) is put back. If
            ' the name is blank and nothing is loaded, the save is rejected.
            If Trim(TextBox2.Text) = "" And Trim(TextBox2.Tag) <> "" Then
                TextBox2.Text = Trim(TextBox2.Tag)
            ElseIf Trim(TextBox2.Text) = "" And Trim(TextBox2.Tag) = "" Then
                ShowMessage(1, "لطفا نام مزایا را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()
                Exit Function
            End If
            If Trim(ComboBox4.Text) = "" Then

                ShowMessage(1, "لطفا نوع مزایا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox4.Focus()
                Exit Function
            End If

            dt = FindMazaya(Trim(TextBox2.Text))

            ' A duplicate is an error only for a new record (Tag empty) or a rename (Text differs
            ' from Tag), so saving an existing record under its own name finds itself and passes.
            ' Example: Tag "A", Text "A", one row found → allowed; Tag "A", Text "B", a row "B"
            ' exists → rejected.
            If (Trim(TextBox2.Tag) <> Trim(TextBox2.Text) Or Trim(TextBox2.Tag) = "") And dt.Rows.Count > 0 Then


                ShowMessage(1, "نام مزایای فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()

                Exit Function
            End If

            ' Account codes are required unless Ch1 is checked. If TextBoxX3 is filled but
            ' TextBoxX2 is empty, the entered code is reported as not existing.
            If Trim(TextBoxX3.Text) = "" And Ch1.Checked = False Then
                ShowMessage(1, "لطفا کد حساب را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX3.Focus()

                Exit Function

            End If
            If Trim(TextBoxX2.Text) = "" And Ch1.Checked = False Then
                ShowMessage(1, "کد حساب " & Trim(TextBoxX3.Text) & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX3.Focus()

                Exit Function
            End If
            If set_narmafzar.NoeMali <> 0 Then

            End If

            If ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then

                Exit Function
            End If


            ' The duplicate check runs again after the confirmation dialog, so a row with the same
            ' name that appeared while the dialog was open still blocks the save.
            dt = FindMazaya(Trim(TextBox2.Text))

            If (Trim(TextBox2.Tag) <> Trim(TextBox2.Text) Or Trim(TextBox2.Tag) = "") And dt.Rows.Count > 0 Then


                ShowMessage(1, "نام مزایای فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()

                Exit Function
            End If
            If set_narmafzar.NoeMali <> 0 Then

            End If
            ' The user's own unit codes are kept here because the loop below overwrites set_data
            ' for each target unit. They are written back after the loop.
            Dim code_a, code_sh, code_b, code_da, code_dy As String
            code_a = set_data.code_a
            code_sh = set_data.code_sh
            code_b = set_data.code_b
            code_da = set_data.code_da
            code_dy = set_data.code_dy

            Dim dt11 As New DataTable
            ' NoeMali 3 targets every dehyari row with sabt='1'. Any other value builds a one-row
            ' table from the current codes, so the same loop body serves both cases. Columns are
            ' read by position 0 to 4, so the select order must stay code_a, code_sh, code_b,
            ' code_da, code_dy.
            If set_narmafzar.NoeMali = 3 Then

                dt11 = objDbfunctions.FunQry(" select code_a,code_sh,code_b,code_da,code_dy  from dehyari where sabt='1'   ", DataType.DataTable)
            Else
                dt11 = objDbfunctions.FunQry(" select '" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "' ", DataType.DataTable)


            End If
            If dt11.Rows.Count > 0 Then
                For i = 0 To dt11.Rows.Count - 1

                    set_data.code_a = dt11.Rows(i)(0).ToString
                    set_data.code_sh = dt11.Rows(i)(1).ToString
                    set_data.code_b = dt11.Rows(i)(2).ToString
                    set_data.code_da = dt11.Rows(i)(3).ToString
                    set_data.code_dy = dt11.Rows(i)(4).ToString

                    ' The row is looked up by the loaded name (Tag), not the edited text. No row
                    ' in this unit means insert; an existing row means update that row, which also
                    ' renames it when Text differs from Tag.
                    dt = FindMazaya(Trim(TextBox2.Tag))


                    Dim sql As New SqlCommand

                    sql.Connection = setcon()


                    If dt.Rows.Count < 1 Then

                        sql.CommandText = "insert into p_av_moarefi_mazaya(name_mazaya, noe_mazaya, code_t, code_m, code_k, code_g, sabt, flag,olaviat,parameter,sort,code_t2    ,  code_a, code_sh, code_b, code_da, code_dy,code_v1,code_v2,code_m1,code_m2,code_m3,AzHesabShaks)values(@name_mazaya, @noe_mazaya, @code_t, @code_m, @code_k, @code_g, @sabt, @flag,@olaviat,@parameter,@sort,@code_t2    ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@code_v1,@code_v2,@code_m1,@code_m2,@code_m3,@AzHesabShaks)"


                        ' These values are set only on insert. parameter is "Mazaya" followed by
                        ' max_olaviat(), e.g. "Mazaya7" when it returns 7. olaviat and sort come
                        ' from max_olaviat and max_sort.
                        sql.Parameters.AddWithValue("@parameter", "Mazaya" & max_olaviat().ToString)


                        sql.Parameters.AddWithValue("@olaviat", max_olaviat())
                        sql.Parameters.AddWithValue("@sort", max_sort())


                        sql.Parameters.AddWithValue("@code_a", set_data.code_a)
                        sql.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        sql.Parameters.AddWithValue("@code_b", set_data.code_b)
                        sql.Parameters.AddWithValue("@code_da", set_data.code_da)
                        sql.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                    Else

                        ' The WHERE clause uses @name_old (Tag) while SET uses @name_mazaya
                        ' (Text), so a rename changes the existing row instead of adding a new
                        ' one.
                        sql.CommandText = " update p_av_moarefi_mazaya set name_mazaya=@name_mazaya, noe_mazaya=@noe_mazaya, code_t=@code_t, code_m=@code_m, code_k=@code_k, code_g=@code_g, sabt=@sabt, flag=@flag, code_t2=@code_t2,code_v1=@code_v1,code_v2=@code_v2,code_m1=@code_m1,code_m2=@code_m2,code_m3=@code_m3,AzHesabShaks=@AzHesabShaks where name_mazaya=@name_old    and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                        sql.Parameters.AddWithValue("@name_old", Trim(TextBox2.Tag))
                        sql.Parameters.AddWithValue("@code_a", set_data.code_a)
                        sql.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        sql.Parameters.AddWithValue("@code_b", set_data.code_b)
                        sql.Parameters.AddWithValue("@code_da", set_data.code_da)
                        sql.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        ' Linked account rows are rewritten only when the name was changed or one
                        ' of code_g, code_k, code_m, code_t or code_t2 differs from grid cells 5 to
                        ' 9 of the current row. A change in code_v1, code_v2 or code_m1 to code_m3 alone is not
                        ' pushed to p_mazaya_estekhdam_hesab. This branch reads
                        ' DataGridView2.CurrentRow.
                        If Trim(TextBox2.Tag) <> Trim(TextBox2.Text) Or code_g <> Val(DataGridView2.CurrentRow.Cells(5).Value.ToString) Or code_k <> Val(DataGridView2.CurrentRow.Cells(6).Value.ToString) Or code_m <> Val(DataGridView2.CurrentRow.Cells(7).Value.ToString) Or code_t <> Val(DataGridView2.CurrentRow.Cells(8).Value.ToString) Or code_t2 <> Val(DataGridView2.CurrentRow.Cells(9).Value.ToString) Then
                            ' This linked update executes at once, before the main update of
                            ' p_av_moarefi_mazaya runs below, and matches rows by the old name
                            ' within the same unit.
                            Dim upd As New SqlCommand("update p_mazaya_estekhdam_hesab set name_mazaya=@name_new, code_m1=@code_m1,code_m2=@code_m2,code_m3=@code_m3, code_v1=@code_v1,code_v2=@code_v2,code_t2=@code_t2,code_t=@code_t,code_m=@code_m, code_k=@code_k, code_g=@code_g where name_mazaya=@name_mazaya    and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", setcon())
                            upd.Parameters.AddWithValue("@name_new", Trim(TextBox2.Text))
                            upd.Parameters.AddWithValue("@code_m1", code_m1)
                            upd.Parameters.AddWithValue("@code_m2", code_m2)
                            upd.Parameters.AddWithValue("@code_m3", code_m3)
                            upd.Parameters.AddWithValue("@code_v1", code_v1)
                            upd.Parameters.AddWithValue("@code_v2", code_v2)
                            upd.Parameters.AddWithValue("@code_t2", code_t2)
                            upd.Parameters.AddWithValue("@code_t", code_t)
                            upd.Parameters.AddWithValue("@code_m", code_m)
                            upd.Parameters.AddWithValue("@code_k", code_k)
                            upd.Parameters.AddWithValue("@code_g", code_g)
                            upd.Parameters.AddWithValue("@name_mazaya", Trim(TextBox2.Tag))
                            upd.Parameters.AddWithValue("@code_a", set_data.code_a)
                            upd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            upd.Parameters.AddWithValue("@code_b", set_data.code_b)
                            upd.Parameters.AddWithValue("@code_da", set_data.code_da)
                            upd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            upd.ExecuteNonQuery()


                        End If
                    End If


                    ' Parameters shared by both statements are added after the branch, so
                    ' whichever CommandText was chosen finds them. sabt is always 1 and flag 0,
                    ' and AzHesabShaks stores whether Ch1 is checked.
                    sql.Parameters.AddWithValue("@name_mazaya", Trim(TextBox2.Text))
                    sql.Parameters.AddWithValue("@noe_mazaya", Trim(ComboBox4.Text))
                    sql.Parameters.AddWithValue("@code_t", code_t)
                    sql.Parameters.AddWithValue("@code_m", code_m)
                    sql.Parameters.AddWithValue("@code_k", code_k)
                    sql.Parameters.AddWithValue("@code_g", code_g)
                    sql.Parameters.AddWithValue("@sabt", 1)
                    sql.Parameters.AddWithValue("@flag", 0)
                    sql.Parameters.AddWithValue("@code_t2", code_t2)
                    sql.Parameters.AddWithValue("@code_v1", code_v1)
                    sql.Parameters.AddWithValue("@code_v2", code_v2)
                    sql.Parameters.AddWithValue("@code_m1", code_m1)
                    sql.Parameters.AddWithValue("@code_m2", code_m2)
                    sql.Parameters.AddWithValue("@code_m3", code_m3)
                    sql.Parameters.AddWithValue("@AzHesabShaks", Ch1.Checked)
                    ' One insert or update runs per target unit. An exception here propagates out,
                    ' leaving the units already processed written and skipping the restore of
                    ' set_data below.
                    sql.ExecuteNonQuery()
                Next
            End If
            ' Puts the user's unit back so the FrmFlag delete and later lookups use it rather than
            ' the last unit the loop visited. The FrmFlag delete removes this user's row keyed by
            ' the form name with "_1" appended and the loaded name, with quotes escaped by
            ' SqlLiteral.
            set_data.code_a = code_a
            set_data.code_sh = code_sh
            set_data.code_b = code_b
            set_data.code_da = code_da
            set_data.code_dy = code_dy
            ''غیرفعال کردن کلید ها

            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar =" & set_data.code_karbar & " and code =N'" & SqlLiteral(Trim(TextBox2.Tag)) & "' and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)

            ' Setting Tag to the saved name marks the record as loaded, so the next save updates
            ' it and the duplicate check accepts its own name. If the saved name equals the single
            ' literal tested next, the form is reset; any other name switches to TabItem3.
            SaveToolStripButton.Enabled = False
            TextBox2.Tag = Trim(TextBox2.Text)
            If TextBox2.Text.Trim <> "رند کردن حقوق" Then
                TabControl2.SelectedTab = TabItem3

            Else
                reset_mazaya()
            End If


            ret = True


        End If


        Return ret
    End Function

    ''' <summary>
    ''' Blocks deletion when the loaded name (Tag) appears in p_av_mazaya_khososiat. That lookup
    ''' is not limited to any unit.
    ''' </summary>
    Private Function delete_chek() As Boolean
        ' Starts False so the early exit reports the name as in use. True is set only after the
        ' lookup finds no row.
        delete_chek = False
        Dim dt As New DataTable
        Dim sql As String = ""
        sql = "SELECT name_mazaya FROM p_av_mazaya_khososiat where name_mazaya=@name_mazaya   "
        If sql <> "" Then
            Dim cmd As New SqlCommand(sql, setcon())
            cmd.Parameters.AddWithValue("@name_mazaya", Trim(TextBox2.Tag))
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            If dt.Rows.Count > 0 Then
                ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمي باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If


        delete_chek = True
    End Function

    ''' <summary>
    ''' Deletes the loaded record (Tag) once it is found in the current unit, delete_chek finds it
    ''' unused, and the user confirms. delete_chek runs again after the dialog, so a use added
    ''' meanwhile still blocks the delete.
    ''' </summary>
    Private Sub delete_mazaya()

        If deleteToolStripButton.Enabled = False Then Exit Sub

        dt = FindMazaya(Trim(TextBox2.Tag))
        If dt.Rows.Count < 1 Then

            ShowMessage(1, "مزایای  " & Trim(TextBox2.Tag) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' delete_chek returns Boolean, and comparing it with 0 treats False as 0, so a False
        ' result stops the delete.
        If delete_chek() = 0 Then Exit Sub

        If ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then

            Exit Sub
        End If


        If delete_chek() = 0 Then Exit Sub
        Try


            ' Both deletes match on name_mazaya only, without the unit codes FindMazaya uses, so
            ' rows with this name are removed in every unit. An exception from either delete, the
            ' FrmFlag delete or reset_mazaya shows the in-use message.
            Dim delMazaya As New SqlCommand("delete from p_av_moarefi_mazaya where name_mazaya=@name_mazaya    ", setcon())
            delMazaya.Parameters.AddWithValue("@name_mazaya", Trim(TextBox2.Tag))
            delMazaya.ExecuteNonQuery()
            Dim delHesab As New SqlCommand("delete from p_mazaya_estekhdam_hesab where name_mazaya=@name_mazaya    ", setcon())
            delHesab.Parameters.AddWithValue("@name_mazaya", Trim(TextBox2.Tag))
            delHesab.ExecuteNonQuery()

            ''''' غیرفعال کردن کلید ها
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar=" & set_data.code_karbar & " and code =N'" & SqlLiteral(Trim(TextBox2.Tag)) & "' and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)


            ' The form is cleared only after all the deletes have run without an exception.
            reset_mazaya()
        Catch ex As Exception
            ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try
    End Sub
End Class
