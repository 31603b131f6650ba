Public Class C_Frm_Ep_sabege_kar
    ''' <summary>
    ''' Post id of the entry being edited; 0 means no post and is saved as NULL. It is set when a
    ''' row loads, zeroed when TextBox5 is cleared or a foreign key save fails, and it is public, so
    ''' code outside the form can assign it.
    ''' </summary>
    Public id_poste_sazmani As Integer

    ''' <summary>
    ''' Shared result table that most queries overwrite, so its contents are valid only right after
    ''' the call that filled it.
    ''' </summary>
    Dim dt As New DataTable

    ''' <summary>
    ''' Opens B_Frm_Poste_sazemani modally and disposes it once the dialog closes.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        B_Frm_Poste_sazemani.ShowDialog()
        B_Frm_Poste_sazemani.Dispose()
    End Sub

    ''' <summary>
    ''' Reformats the start date on each keystroke: slashes are stripped, the digits go through Val
    ''' and are re-masked, so "14020512" becomes "1402/05/12". With no digits, Val gives 0, which
    ''' the mask renders as "//"; that is why "//" and blank are both treated as empty and cleared.
    ''' The caret is moved to the end because assigning Text resets it.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        If Not Trim(TextBox6.Text) = "//" And Not Trim(TextBox6.Text) = "" Then
            TextBox6.Text = Format(Val(Replace(TextBox6.Text, "/", "")), "####/##/##")
            TextBox6.SelectionStart = Len(TextBox6.Text)
        Else
            TextBox6.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Same masking as TextBox6, applied to the end date.
    ''' </summary>
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        If Not Trim(TextBox7.Text) = "//" And Not Trim(TextBox7.Text) = "" Then
            TextBox7.Text = Format(Val(Replace(TextBox7.Text, "/", "")), "####/##/##")
            TextBox7.SelectionStart = Len(TextBox7.Text)
        Else
            TextBox7.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Runs any statement against the ClsFunction.setcon() connection and returns what the adapter
    ''' fills. Selects, updates and deletes all use it; a non-query statement still executes and
    ''' yields an empty table. SQL passed in must use the parameter names bound here. The person
    ''' code is read from the other form's TextBox1 at call time.
    ''' </summary>
    Private Function qry_sabege(ByVal sql As String) As DataTable
        Dim cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim result As New DataTable
        Using da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(result)
        End Using
        Return result
    End Function

    ''' <summary>
    ''' Returns the next free record code for the current person and scope, as the stored maximum
    ''' plus one. Any result above 999 becomes 0, which callers treat as "no code available". For
    ''' example, a stored maximum of 999 gives 1000, and the method returns 0.
    ''' </summary>
    Private Function max_code() As Integer
        dt = qry_sabege("SELECT max(code_sabege) as [max] FROM p_ep_sabege where code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ")

        ' MAX over no matching rows still returns one NULL row; ToString gives "", Val gives 0,
        ' and the first code is 1.
        If dt.Rows.Count > 0 Then
            max_code = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_code = 1
        End If
        If max_code > 999 Then
            max_code = 0
        End If
    End Function

    ''' <summary>
    ''' Rebinds the grid to the current person's records ordered by code. If the grid cannot be
    ''' detached from its old source, the method stops without reloading.
    ''' </summary>
    Public Sub dg_show()

        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        dt = qry_sabege("SELECT code_sabege, mahale_kar, name_post, tarikh_shoro, tarikh_khateme, elate_khateme, sabege_kar, sabege_bime from p_ep_sabege_datagrid_show where code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   order by code_sabege")
        ' With auto-generation off only the designer's columns show, and they are mapped by index,
        ' so the designer column order must match these eight fields.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt

        DataGridView1.Columns(0).DataPropertyName = "code_sabege"
        DataGridView1.Columns(1).DataPropertyName = "mahale_kar"
        DataGridView1.Columns(2).DataPropertyName = "name_post"
        DataGridView1.Columns(3).DataPropertyName = "tarikh_shoro"
        DataGridView1.Columns(4).DataPropertyName = "tarikh_khateme"
        DataGridView1.Columns(5).DataPropertyName = "elate_khateme"
        DataGridView1.Columns(6).DataPropertyName = "sabege_kar"
        DataGridView1.Columns(7).DataPropertyName = "sabege_bime"

        ' Styles the last grid row gray and blanks its code cell. dg_select treats a click on the
        ' last row as "no record" and clears TextBox3 instead of loading a row.
        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = Color.LightGray
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.SelectionForeColor = Color.Black

            DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0).Value = DBNull.Value
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(5).Style.Alignment = DataGridViewContentAlignment.MiddleRight
        End If

        ' Leaves no row selected, so dg_select's Selected check does not load a record until the
        ' user picks one. The error raised when there is no current row is ignored.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prepares the form for a new entry.
    ''' </summary>
    Private Sub reset()
        ' Assigning a space first guarantees a TextChanged event even when TextBox3 is already
        ' empty. That event runs the field-blanking path, zeroes id_poste_sazmani and sets the
        ' new-entry control state; Val(" ") is 0, so the handler then clears the box itself.
        TextBox3.Text = " "
        TextBox3.Clear()
        dg_show()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        TextBox4.Focus()
    End Sub

    ''' <summary>
    ''' Saves the form as an insert or an update. The steps run in order: required fields, a check
    ''' that the chosen post still exists, user confirmation, then a lookup of the TextBox3 code to
    ''' choose between insert and update. The method does nothing while the save button is disabled,
    ''' so the F4 shortcut follows the same state as the toolbar.
    ''' </summary>
    Private Sub sabt()
        If SaveToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextBox4.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا محل کار را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox4.Focus()
            Exit Sub
        End If

        If Trim(TextBox11.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سابقه کار را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox11.Focus()
            Exit Sub
        End If

        If Trim(TextBox12.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سابقه بیمه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox12.Focus()
            Exit Sub
        End If

        ' A post is checked only when one is chosen; id 0 skips the check and is later stored as
        ' NULL.
        If id_poste_sazmani > 0 Then
            dt = objDbfunctions.FunQry("SELECT code_post FROM p_poste_sazemani where code_post ='" & id_poste_sazmani & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " پست فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
        ' An empty or non-numeric TextBox3 gives 0 here.
        Dim code_n As Integer = Val(TextBox3.Text)
        dt = qry_sabege("SELECT code_sabege FROM p_ep_sabege where code_sabege ='" & Val(TextBox3.Text) & "' and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ")
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' No stored row with this code: an empty TextBox3 takes the next code from max_code, while
        ' a typed code that does not exist yet is inserted as typed.
        If dt.Rows.Count < 1 Then
            If Trim(TextBox3.Text) = "" Then code_n = max_code()
            ' 0 can only come from max_code when the next code would exceed 999.
            If code_n = 0 Then
                Pmsgbox.ShowMessage(1, "کد جدید قابل تخصیص نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox4.Focus() : Exit Sub
            End If
            cmd.CommandText = "insert into p_ep_sabege( code_p, code_sabege, mahale_kar, id_post, tarikh_shoro, tarikh_khateme, elate_khateme, tel1, tel2, adres, sabege_kar, sabege_bime, sabt  ,  code_a, code_sh, code_b, code_da, code_dy)values( @code_p, @code_sabege, @mahale_kar, @id_post, @tarikh_shoro, @tarikh_khateme, @elate_khateme, @tel1, @tel2, @adres, @sabege_kar, @sabege_bime, @sabt ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
            cmd.Parameters.AddWithValue("@code_sabege", code_n)
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Else
            ' The code exists, so the row is updated in place; its key columns stay as they are.
            cmd.CommandText = " update p_ep_sabege set  mahale_kar=@mahale_kar, id_post=@id_post, tarikh_shoro=@tarikh_shoro, tarikh_khateme=@tarikh_khateme, elate_khateme=@elate_khateme, tel1=@tel1, tel2=@tel2, adres=@adres, sabege_kar=@sabege_kar, sabege_bime=@sabege_bime, sabt=@sabt where code_sabege=@code_sabege and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    "
            cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
            cmd.Parameters.AddWithValue("@code_sabege", code_n)
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        End If
        ' The data parameters are shared by both statements and are bound after the branch.
        cmd.Parameters.AddWithValue("@mahale_kar", Trim(TextBox4.Text))
        If id_poste_sazmani > 0 Then
            cmd.Parameters.AddWithValue("@id_post", id_poste_sazmani)
        Else
            cmd.Parameters.AddWithValue("@id_post", DBNull.Value)
        End If
        cmd.Parameters.AddWithValue("@tarikh_shoro", Trim(TextBox6.Text))
        cmd.Parameters.AddWithValue("@tarikh_khateme", Trim(TextBox7.Text))
        cmd.Parameters.AddWithValue("@elate_khateme", Trim(TextBox8.Text))
        cmd.Parameters.AddWithValue("@tel1", Trim(TextBox13.Text))
        cmd.Parameters.AddWithValue("@tel2", Trim(TextBox14.Text))
        cmd.Parameters.AddWithValue("@adres", Trim(TextBox15.Text))
        ' Val keeps only the leading number, so "12abc" saves 12 and non-numeric text saves 0.
        cmd.Parameters.AddWithValue("@sabege_kar", Val(TextBox11.Text))
        cmd.Parameters.AddWithValue("@sabege_bime", Val(TextBox12.Text))
        ' sabt=1 marks the row as saved, so when set_sabt next loads it the fields come back
        ' locked.
        cmd.Parameters.AddWithValue("@sabt", 1)
        Try
            cmd.ExecuteNonQuery()
            ' The code is reported only for new rows that were given an auto-assigned code.
            If Trim(TextBox3.Text) = "" Then Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & code_n & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Catch ex As SqlClient.SqlException
            ' A foreign key conflict is detected by message text and taken to mean the post was
            ' removed. The post is cleared and the post picker reopens so the user can choose
            ' again before saving.
            If InStr(ex.Message, "statement conflicted with COLUMN FOREIGN KEY ") <> 0 Then
                Pmsgbox.ShowMessage(1, "پست فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox5.Focus()
                id_poste_sazmani = 0
                TextBox5.Clear()
                F1_Frm_poste_sazemani.frm_name = "form_ep_sabege_kar"
                F1_Frm_poste_sazemani.ShowDialog()
                F1_Frm_poste_sazemani.Dispose()
                Exit Sub
            End If
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' Reloads the grid and blanks the form, then moves the current cell to the last row and
        ' deselects it.
        reset()
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes the record whose code is in TextBox3 after confirming that it still exists and that
    ''' the user agrees. The method does nothing while the delete button is disabled.
    ''' </summary>
    Private Sub delete()
        If deleteToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus()
            Exit Sub
        End If
        dt = qry_sabege("SELECT code_sabege FROM p_ep_sabege where code_sabege ='" & Val(TextBox3.Text) & "'  and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    ")
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
        ' Any failure of the delete, not only a reference conflict, produces the same fixed error
        ' message, and the form is left unchanged.
        Try
            qry_sabege("delete from p_ep_sabege where code_sabege='" & Val(TextBox3.Text) & "'  and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    ")
            reset()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Unlocks a saved record for changes by writing sabt=0 to the database, then lets set_sabt
    ''' switch the controls to edit mode. The method does nothing while the edit button is disabled.
    ''' </summary>
    Private Sub edit()
        If editToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus()
            Exit Sub
        End If

        dt = qry_sabege("SELECT code_sabege FROM p_ep_sabege where code_sabege ='" & Val(TextBox3.Text) & "'  and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    ")
        ' The row vanished since it was loaded, so the form is reset to a new entry.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset()
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
        qry_sabege("update p_ep_sabege set sabt='0' where code_sabege='" & Val(TextBox3.Text) & "'  and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    ")
        set_sabt()
        TextBox4.Focus()
    End Sub

    ''' <summary>
    ''' Sets which controls are enabled from the stored sabt flag of the TextBox3 code, giving three
    ''' states. sabt true means the record is locked: the fields are read-only, and only edit and
    ''' new are allowed. sabt false means the record is being edited. No row means a new entry.
    ''' </summary>
    Private Sub set_sabt()
        dt = qry_sabege("SELECT sabt FROM p_ep_sabege where code_sabege ='" & Val(TextBox3.Text) & "'  and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    ")
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                TextBox3.Enabled = True
                TextBox4.Enabled = False
                TextBox5.Enabled = False
                TextBox6.Enabled = False
                TextBox7.Enabled = False
                TextBox8.Enabled = False
                TextBox11.Enabled = False
                TextBox12.Enabled = False
                TextBox13.Enabled = False
                TextBox14.Enabled = False
                TextBox15.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                TextBox3.Enabled = False
                SaveToolStripButton.Enabled = True
                deleteToolStripButton.Enabled = True
                editToolStripButton.Enabled = False
                NewToolStripButton.Enabled = False
                TextBox4.Enabled = True
                TextBox5.Enabled = True
                TextBox6.Enabled = True
                TextBox7.Enabled = True
                TextBox8.Enabled = True
                TextBox11.Enabled = True
                TextBox12.Enabled = True
                TextBox13.Enabled = True
                TextBox14.Enabled = True
                TextBox15.Enabled = True
            End If
        Else
            TextBox3.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBox4.Enabled = True
            TextBox5.Enabled = True
            TextBox6.Enabled = True
            TextBox7.Enabled = True
            TextBox8.Enabled = True
            TextBox11.Enabled = True
            TextBox12.Enabled = True
            TextBox13.Enabled = True
            TextBox14.Enabled = True
            TextBox15.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the record whose code is in TextBox3, or blanks the fields when there is none, then
    ''' applies the control state. Field values are read by position, so this SELECT's column order
    ''' must match the indexes below.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

        dt = qry_sabege("SELECT  mahale_kar, id_post, name_post, tarikh_shoro, tarikh_khateme, elate_khateme, tel1, tel2, adres, sabege_kar, sabege_bime from p_ep_sabege_datagrid_show where code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and code_sabege='" & Val(TextBox3.Text) & "' ")
        If dt.Rows.Count > 0 Then
            TextBox4.Text = Trim(dt.Rows(0).Item(0).ToString)
            ' A NULL id_post becomes "" and then 0, meaning no post.
            id_poste_sazmani = Val(dt.Rows(0).Item(1).ToString)
            TextBox5.Text = Trim(dt.Rows(0).Item(2).ToString)
            TextBox6.Text = Trim(dt.Rows(0).Item(3).ToString)
            TextBox7.Text = Trim(dt.Rows(0).Item(4).ToString)
            TextBox8.Text = Trim(dt.Rows(0).Item(5).ToString)
            TextBox13.Text = Trim(dt.Rows(0).Item(6).ToString)
            TextBox14.Text = Trim(dt.Rows(0).Item(7).ToString)
            TextBox15.Text = Trim(dt.Rows(0).Item(8).ToString)
            TextBox11.Text = Val(dt.Rows(0).Item(9).ToString)
            TextBox12.Text = Val(dt.Rows(0).Item(10).ToString)
        Else
            ' An unknown code is refused only when it is beyond the next free code. For example,
            ' with stored codes up to 5, max_code gives 6: typing 7 is rejected, 6 starts a new
            ' row, and a gap such as a deleted 3 is allowed. A max_code of 0 skips the check.
            Dim max_code_ As Integer = max_code()
            If max_code_ > 0 And Val(TextBox3.Text) > max_code_ Then
                Pmsgbox.ShowMessage(1, "کد  " & max_code() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox3.Clear()
                TextBox3.Focus()
                Exit Sub
            End If
            TextBox4.Text = ""
            id_poste_sazmani = 0
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox13.Text = ""
            TextBox14.Text = ""
            TextBox15.Text = ""
            TextBox11.Text = ""
            TextBox12.Text = ""
        End If
        set_sabt()
        ' Codes below 1, including non-numeric text, are cleared. The Clear refires this handler
        ' with "", which runs the new-entry path.
        If Val(TextBox3.Text) < 1 Then
            TextBox3.Clear()
        End If
    End Sub


    ''' <summary>
    ''' Loads the record of the grid's current row through TextBox3. The grid is ignored while a
    ''' record is being edited, because TextBox3 is disabled then.
    ''' </summary>
    Private Sub dg_select()
        If TextBox3.Enabled = False Then Exit Sub

        Try
            ' An unselected current row or the last row means no record is picked, so TextBox3 is
            ' cleared to start a new entry. Errors here, such as having no current row, are
            ' ignored.
            If DataGridView1.CurrentRow.Selected = False Or DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                TextBox3.Clear()
                Exit Sub
            End If
        Catch ex As Exception

        End Try

        Try
            ' The database is checked again because the grid may be stale if the row was deleted
            ' since the last reload.
            dt = qry_sabege("select code_sabege FROM p_ep_sabege where  code_p = @code_p  and code_sabege  = '" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "' and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset()
                Exit Sub
            Else
                ' Assigning TextBox3 fires its TextChanged handler, which performs the actual
                ' load.
                TextBox3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub

    ''' <summary>
    ''' Handled on key up so that arrow-key moves load the row the grid has just moved to.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete()
    End Sub


    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    ''' <summary>
    ''' Refuses to close while TextBox3 is disabled, that is while an unlocked record has not been
    ''' saved again.
    ''' </summary>
    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TextBox3.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Keyboard shortcuts: F2 new, F4 save, F8 edit and F5 delete. Each target method checks its
    ''' own toolbar button, so the shortcuts obey the same enabled state; F2 checks
    ''' NewToolStripButton here. F10 is marked handled. A form receives keys from focused child
    ''' controls only when KeyPreview is set.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then Exit Sub
            reset()
        End If
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F8 Then edit()
        If e.KeyCode = Keys.F5 Then delete()
    End Sub


    ''' <summary>
    ''' Runs on Load despite its name, so reset fills the grid and sets the control state before the
    ''' form is shown.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        reset()
        Dim AlternatingCellDefaultCellStyle As New DataGridViewCellStyle
        AlternatingCellDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = AlternatingCellDefaultCellStyle
    End Sub

    ''' <summary>
    ''' Closing goes through the FormClosing guard, so an unsaved edit keeps the form open.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub


    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter or Down moves forward and Up moves back along the chain TextBox3, 4, 5, 6, 7, 8, 13,
    ''' 14, 15, 11, 12 and then the save button.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox4.Focus()
    End Sub

    ''' <summary>
    ''' An empty TextBox4 blocks moving on. Leaving it with no post chosen opens the post picker at
    ''' once, tagged with this form's frm_name, and then moves focus to the start date.
    ''' </summary>
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then TextBox3.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox4.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا محل کار را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox4.Focus()
            Else
                TextBox5.Focus()
                If Trim(TextBox5.Text) = "" Then
                    F1_Frm_poste_sazemani.frm_name = "form_ep_sabege_kar"
                    F1_Frm_poste_sazemani.ShowDialog()
                    F1_Frm_poste_sazemani.Dispose()
                    TextBox6.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' F1, or Enter/Down on an empty post field, opens the post picker. Delete or Backspace clears
    ''' the whole post and its id together rather than editing single characters.
    ''' </summary>
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Up Then TextBox4.Focus()
        If e.KeyCode = Keys.F1 Or (Trim(TextBox5.Text) = "" And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down)) Then
            F1_Frm_poste_sazemani.frm_name = "form_ep_sabege_kar"
            F1_Frm_poste_sazemani.ShowDialog()
            F1_Frm_poste_sazemani.Dispose()
            TextBox6.Focus()
        End If
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then
            id_poste_sazmani = 0
            TextBox5.Clear()
        End If
    End Sub

    ''' <summary>
    ''' A non-empty start date must give a value accepted by IsDate after passing through
    ''' shamsi_to_miliadi.tabdil, otherwise focus stays. Blank and "//" count as empty and are
    ''' allowed.
    ''' </summary>
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Up Then TextBox5.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Not Trim(TextBox6.Text) = "" And Not Trim(TextBox6.Text) = "//" And Not IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox6.Text))) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox6.Focus()
                Exit Sub
            Else
                TextBox7.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same date rule as the start date, applied to the end date.
    ''' </summary>
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Up Then TextBox6.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Not Trim(TextBox7.Text) = "" And Not Trim(TextBox7.Text) = "//" And Not IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox7.Text))) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox7.Focus()
                Exit Sub
            Else
                TextBox8.Focus()
            End If
        End If
    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then TextBox7.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox13.Focus()
        End If
    End Sub

    Private Sub TextBox13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox13.KeyDown
        If e.KeyCode = Keys.Up Then TextBox8.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox14.Focus()
        End If
    End Sub

    Private Sub TextBox14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox14.KeyDown
        If e.KeyCode = Keys.Up Then TextBox13.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox15.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The chain jumps from TextBox15 back to TextBox11, so the two required numeric fields come
    ''' last.
    ''' </summary>
    Private Sub TextBox15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        If e.KeyCode = Keys.Up Then TextBox14.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox11.Focus()
        End If
    End Sub

    ''' <summary>
    ''' TextBox11 is required, the same rule that sabt enforces on save.
    ''' </summary>
    Private Sub TextBox11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.Up Then TextBox15.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox11.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا سابقه کار را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox11.Focus()
            Else
                TextBox12.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' TextBox12 is also required; once it is filled, focus moves to the toolbar's save button so
    ''' Enter can save.
    ''' </summary>
    Private Sub TextBox12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.Up Then TextBox11.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox12.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا سابقه بیمه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox12.Focus()
            Else
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears any row selection the grid holds when the form first appears, so dg_select does not
    ''' treat it as a chosen record, and puts the cursor in TextBox4.
    ''' </summary>
    Private Sub Frm_Ep_sabege_kar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        TextBox4.Focus()
    End Sub

End Class
