''' <summary>
''' Edits one row of p_Ep_sayer. The row is chosen by the code_p typed on C_Frm_Etlate_persnel12
''' together with code_a, code_sh, code_b, code_da and code_dy. keyCommand and keyQuery add this
''' same six-column filter to every statement that reads, deletes or unlocks the row. On load, reset
''' copies the row, or default values, into the controls and then calls set_sabt, which locks or
''' unlocks the controls from the row's sabt flag. sabt inserts or updates the row with sabt = 1,
''' and edit writes sabt = 0 to unlock it. The form refuses to close while a stored row has sabt
''' false.
''' </summary>
Public Class C_Frm_Ep_Sayer1
    ''' <summary>
    ''' Scratch table shared by sabt, delete, reset, set_sabt and FormClosing. Each of them
    ''' overwrites it, and reset even replaces it with the country lookup partway through, so its
    ''' contents are never valid across calls.
    ''' </summary>
    Private dt As New DataTable
    ''' <summary>
    ''' Country code for the current row; 0 means no country, and sabt then stores NULL. Inside this
    ''' class it is only loaded from the stored row in reset or cleared to 0. Any other nonzero
    ''' value must be assigned through this public field.
    ''' </summary>
    Public code_keshvar As Integer
    Private Const key_where As String = " where code_p =@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
    ''' <summary>
    ''' Builds a command on ClsFunction.setcon and fills all six key placeholders. code_p is read,
    ''' trimmed, from the other form's TextBox1 at call time, so whatever that box holds at that
    ''' moment decides which row is affected. The caller runs the command.
    ''' </summary>
    Private Function keyCommand(ByVal sql As String) As SqlClient.SqlCommand
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon
        cmd.CommandText = sql & key_where
        cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
        cmd.Parameters.AddWithValue("@code_a", code_a)
        cmd.Parameters.AddWithValue("@code_sh", code_sh)
        cmd.Parameters.AddWithValue("@code_b", code_b)
        cmd.Parameters.AddWithValue("@code_da", code_da)
        cmd.Parameters.AddWithValue("@code_dy", code_dy)
        Return cmd
    End Function
    ''' <summary>
    ''' Runs the keyed SELECT through a data adapter into a new table. Zero rows means no row exists
    ''' for the current key; callers use this to choose insert or update, clear or delete, and
    ''' locked or unlocked.
    ''' </summary>
    Private Function keyQuery(ByVal sql As String) As DataTable
        Dim table As New DataTable
        Dim adapter As New SqlClient.SqlDataAdapter(keyCommand(sql))
        adapter.Fill(table)
        Return table
    End Function
    ''' <summary>
    ''' Index 0 means no country: the country box is disabled and emptied, and code_keshvar is reset
    ''' to 0 so that a save writes NULL. Any other index only enables the box and leaves
    ''' code_keshvar to be set elsewhere.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If ComboBox2.SelectedIndex = 0 Then
            Me.TextBoxX1.Enabled = False : TextBoxX1.Clear() : code_keshvar = 0
        Else
            Me.TextBoxX1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Reformats the end date as the user types. Slashes are stripped, the digits go through Val,
    ''' and the result is formatted with "####/##/##"; for example "14020512" becomes "1402/05/12".
    ''' When every digit is deleted, Val gives 0, which formats to "//", and the else branch then
    ''' empties the box.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If Not Trim(TextBox4.Text) = "//" And Not Trim(TextBox4.Text) = "" Then
            TextBox4.Text = Format(Val(Replace(TextBox4.Text, "/", "")), "####/##/##")
            ' Assigning Text moves the caret, so it is put back at the end to let typing continue.
            TextBox4.SelectionStart = Len(TextBox4.Text)
        Else
            TextBox4.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Same reformatting as TextBox4_TextChanged, applied to the dispatch date.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If Not Trim(TextBox3.Text) = "//" And Not Trim(TextBox3.Text) = "" Then
            TextBox3.Text = Format(Val(Replace(TextBox3.Text, "/", "")), "####/##/##")
            TextBox3.SelectionStart = Len(TextBox3.Text)
        Else
            TextBox3.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Validates the fields, asks for confirmation, then inserts or updates the keyed row. The
    ''' Enabled check stops the F4 shortcut from saving while set_sabt has the form locked.
    ''' </summary>
    Private Sub sabt()
        If SaveToolStripButton.Enabled = False Then Exit Sub
        Dim cmd As SqlClient.SqlCommand
        If Me.ComboBox1.SelectedIndex.ToString = -1 Then
            Pmsgbox.ShowMessage(1, "لطفا وضعیت را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox1.Text = ""
            ComboBox1.Focus()
            Exit Sub
        End If
        ' A date is checked only when it is neither blank nor the "//" left by the formatter. A
        ' blank date passes and is stored as empty text.
        If Not IsDate(tabdil(TextBox3.Text)) And Not TextBox3.Text = "//" And Not Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ اعزام را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus()
            Exit Sub
        End If
        If Not IsDate(tabdil(TextBox4.Text)) And Not TextBox4.Text = "//" And Not Trim(TextBox4.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ پایان را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox4.Focus()
            Exit Sub
        End If
        ' Compares the trimmed date strings. With the "####/##/##" shape, two full dates of the
        ' same length sort in date order, for example "1402/05/12" < "1402/06/01". The check is
        ' skipped when the status has disabled the end date. An empty end date next to a filled
        ' dispatch date also fails here while TextBox4 is enabled.
        If Trim(TextBox4.Text) < Trim(TextBox3.Text) And TextBox4.Enabled = True Then
            Pmsgbox.ShowMessage(1, "تاریخ پایان از تاریخ اعزام کوچکتر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox4.Focus()
            Exit Sub
        End If
        If Me.ComboBox2.SelectedIndex.ToString = -1 Then
            Pmsgbox.ShowMessage(1, "لطفا ملیت را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox2.Text = ""
            ComboBox2.Focus()
            Exit Sub
        End If

        ' Only ComboBox2 index 1 demands a country. code_keshvar must already be nonzero, because
        ' the text in TextBoxX1 alone is not checked.
        If Me.ComboBox2.SelectedIndex = 1 And code_keshvar = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا کشور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            ' The key lookup decides the statement: no matching row leads to an insert, and an
            ' existing row leads to an update.
            dt = keyQuery("SELECT code_p  from p_Ep_sayer")

            ' A plain command is used instead of keyCommand because the insert has no WHERE
            ' clause. Both SQL texts use the same parameter names, so the one parameter list below
            ' serves either.
            cmd = New SqlClient.SqlCommand
            cmd.Connection = ClsFunction.setcon
            If dt.Rows.Count < 1 Then
                cmd.CommandText = "insert into p_Ep_sayer(code_p, vazhiet_nazam, date_az, date_kh, alate_moafiat, din, mazhab, meliat, code_keshvar, sh_govahiname, sh_pasport, sabt,  code_a, code_sh, code_b, code_da, code_dy)values(@code_p, @vazhiet_nazam, @date_az, @date_kh, @alate_moafiat, @din, @mazhab, @meliat, @code_keshvar, @sh_govahiname, @sh_pasport, @sabt,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            Else
                cmd.CommandText = " update p_Ep_sayer set vazhiet_nazam=@vazhiet_nazam,date_az=@date_az,date_kh=@date_kh,alate_moafiat=@alate_moafiat,din=@din,mazhab=@mazhab,meliat=@meliat,code_keshvar=@code_keshvar,sh_govahiname=@sh_govahiname,sh_pasport=@sh_pasport,sabt=@sabt where code_p =@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
            End If
            ' Same key sources as keyCommand. The other form's TextBox1 must still hold the same
            ' code between the lookup above and this write.
            cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)
            ' Status and nationality are stored as combo indices, and reset restores them by
            ' index. Reordering the combo items would change the meaning of rows already stored.
            cmd.Parameters.AddWithValue("@vazhiet_nazam", Val(ComboBox1.SelectedIndex))
            cmd.Parameters.AddWithValue("@date_az", Trim(TextBox3.Text))
            cmd.Parameters.AddWithValue("@date_kh", Trim(TextBox4.Text))
            cmd.Parameters.AddWithValue("@alate_moafiat", Trim(TextBox5.Text))
            cmd.Parameters.AddWithValue("@din", Trim(TextBox6.Text))
            cmd.Parameters.AddWithValue("@mazhab", Trim(TextBox7.Text))
            cmd.Parameters.AddWithValue("@meliat", Val(ComboBox2.SelectedIndex))
            ' A code of 0 means no country and is written as NULL, never as 0.
            If code_keshvar > 0 Then
                cmd.Parameters.AddWithValue("@code_keshvar", code_keshvar)
            Else
                cmd.Parameters.AddWithValue("@code_keshvar", DBNull.Value)

            End If
            cmd.Parameters.AddWithValue("@sh_govahiname", Trim(TextBox9.Text))
            cmd.Parameters.AddWithValue("@sh_pasport", Trim(TextBox10.Text))
            ' Marks the row as saved. set_sabt then locks the form, and FormClosing lets it close.
            cmd.Parameters.AddWithValue("@sabt", 1)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As SqlClient.SqlException
                ' Recognised by the exact server message text of the country foreign key. The user
                ' is told the country is gone and the country picker is reopened. Nothing is saved
                ' and no retry is made. If the wording differs, the generic branch below is used
                ' instead.
                If InStr(ex.Message, "statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_Ep_sayer_p_keshvar'. The conflict occurred in database 'Fensaro'") Then
                    Pmsgbox.ShowMessage(1, "کشور فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX1.Focus()
                    F1_Frm_keshva1.frm_name = "form_ep_sayer"
                    F1_Frm_keshva1.ShowDialog()
                    F1_Frm_keshva1.Dispose()
                    Exit Sub
                End If
                ' Any other SQL error is shown as is and the controls are left unchanged.
                ' Exceptions that are not SqlException are not caught here.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try


            ' Reloads the lock state from the row just written.
            set_sabt()

        Else : Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' When no row is stored, confirming only resets the controls to their defaults. Otherwise the
    ''' keyed row is deleted and reset reloads the form. The Enabled check guards the F5 shortcut.
    ''' </summary>
    Private Sub delete()
        If deleteToolStripButton.Enabled = False Then Exit Sub
        ' Every column is read, but only the row count is used.
        dt = keyQuery("select * from p_Ep_sayer")

        If dt.Rows.Count < 1 Then

            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else

                ' These defaults match reset's empty-row branch, including the preset religion
                ' texts, and the two should be kept the same.
                code_keshvar = 0
                Me.TextBoxX1.Clear()

                TextBox3.Text = "" : TextBox4.Text = "" : TextBox5.Text = "" : TextBox6.Text = "اسلام" : TextBox7.Text = "شیعه" : TextBox9.Text = "" : TextBox10.Text = ""
                ComboBox1.SelectedIndex = 0 : ComboBox2.SelectedIndex = 0
                Me.TextBoxX1.Enabled = False
            End If
        Else
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟ ", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                Try
                    ' Any exception, whatever its cause, is reported with the same fixed message.
                    keyCommand("delete from p_Ep_sayer").ExecuteNonQuery()
                    reset()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "  اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the keyed row into the controls, or defaults when none exists, and finishes with
    ''' set_sabt.
    ''' </summary>
    Private Sub reset()
        ComboBox2.Text = ""
        dt = keyQuery("SELECT vazhiet_nazam, date_az, date_kh, alate_moafiat, din, mazhab, meliat, code_keshvar, sh_govahiname, sh_pasport from p_Ep_sayer")
        If dt.Rows.Count > 0 Then
            ' Order matters here. Setting ComboBox1.SelectedIndex runs
            ' ComboBox1_SelectedIndexChanged, which clears and disables date and exemption boxes,
            ' so the text boxes are filled only after it. Setting ComboBox2's index at index 0
            ' clears code_keshvar, so code_keshvar is assigned after that too. A NULL column gives
            ' "" and Val turns it into 0.
            Me.ComboBox1.SelectedIndex = Val(dt.Rows(0).Item(0).ToString)
            Me.TextBox3.Text = Trim(dt.Rows(0).Item(1).ToString)
            Me.TextBox4.Text = Trim(dt.Rows(0).Item(2).ToString)
            Me.TextBox5.Text = Trim(dt.Rows(0).Item(3).ToString)
            Me.TextBox6.Text = Trim(dt.Rows(0).Item(4).ToString)
            Me.TextBox7.Text = Trim(dt.Rows(0).Item(5).ToString)
            Me.ComboBox2.SelectedIndex = Val(dt.Rows(0).Item(6).ToString)
            code_keshvar = Val(dt.Rows(0).Item(7).ToString)
            Me.TextBox9.Text = Trim(dt.Rows(0).Item(8).ToString)
            Me.TextBox10.Text = Trim(dt.Rows(0).Item(9).ToString)
            ' Looks up the country name for display. dt is replaced by this result, and TextBoxX1
            ' is filled only when a match is found.
            dt = objDbfunctions.FunQry("SELECT name_keshvar from p_keshvar where code_keshvar ='" & code_keshvar & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX1.Text = Trim(dt.Rows(0).Item(0).ToString)
            End If
        Else
            ' With no stored row, the same defaults as in delete apply and the country box is left
            ' disabled.
            code_keshvar = 0
            Me.TextBoxX1.Clear()
            TextBox3.Text = "" : TextBox4.Text = "" : TextBox5.Text = "" : TextBox6.Text = "اسلام" : TextBox7.Text = "شیعه" : TextBox9.Text = "" : TextBox10.Text = ""
            ComboBox1.SelectedIndex = 0 : ComboBox2.SelectedIndex = 0
            Me.TextBoxX1.Enabled = False

        End If

        ' ComboBox1 is enabled here and disabled again by set_sabt when the row is saved.
        Me.ComboBox1.Enabled = True
        Call set_sabt()

    End Sub
    ''' <summary>
    ''' A saved row (sabt true) makes the form read-only with only Edit enabled. No row, or an
    ''' unsaved row, enables Save, Delete and the fields.
    ''' </summary>
    Private Sub set_sabt()
        Dim st As Integer
        dt = keyQuery("SELECT sabt  from p_Ep_sayer")
        If dt.Rows.Count > 0 Then

            If dt.Rows(0).Item(0) = True Then
                Me.editToolStripButton.Enabled = True
                Me.SaveToolStripButton.Enabled = False
                Me.deleteToolStripButton.Enabled = False
                ' The dates and exemption are disabled here. The unlocked branches do not enable
                ' them directly; the ComboBox1 reselect below restores them from the status.
                Me.TextBox3.Enabled = False
                Me.TextBox4.Enabled = False
                Me.TextBox5.Enabled = False
                Me.TextBox6.Enabled = False
                Me.TextBox7.Enabled = False
                Me.TextBoxX1.Enabled = False
                Me.TextBox9.Enabled = False
                Me.TextBox10.Enabled = False
                Me.ComboBox1.Enabled = False
                Me.ComboBox2.Enabled = False

            Else
                Me.SaveToolStripButton.Enabled = True
                Me.deleteToolStripButton.Enabled = True
                Me.editToolStripButton.Enabled = False
                Me.TextBox6.Enabled = True
                Me.TextBox7.Enabled = True
                Me.TextBox9.Enabled = True
                Me.TextBox10.Enabled = True
                Me.ComboBox1.Enabled = True
                Me.ComboBox2.Enabled = True
                ' The country box follows the same rule as ComboBox2_SelectedIndexChanged: enabled
                ' for any index other than 0.
                If ComboBox2.SelectedIndex <> 0 Then Me.TextBoxX1.Enabled = True Else Me.TextBoxX1.Enabled = False
                ' Clearing and restoring the selection makes ComboBox1_SelectedIndexChanged run
                ' again, passing through -1, which matches no Case, then back to the status. This
                ' re-enables the date and exemption boxes that status allows and clears the ones
                ' it does not.
                st = ComboBox1.SelectedIndex
                ComboBox1.SelectedItem = Nothing
                ComboBox1.SelectedIndex = st
            End If

        Else
            Me.SaveToolStripButton.Enabled = True
            Me.deleteToolStripButton.Enabled = True
            Me.editToolStripButton.Enabled = False
            Me.TextBox6.Enabled = True
            Me.TextBox7.Enabled = True
            Me.TextBox9.Enabled = True
            Me.TextBox10.Enabled = True
            Me.ComboBox1.Enabled = True
            Me.ComboBox2.Enabled = True
            If ComboBox2.SelectedIndex <> 0 Then Me.TextBoxX1.Enabled = True Else Me.TextBoxX1.Enabled = False
            ' Same reselect as in the unlocked branch above, for the case where no row is stored
            ' yet.
            st = ComboBox1.SelectedIndex
            ComboBox1.SelectedItem = Nothing
            ComboBox1.SelectedIndex = st
        End If
    End Sub
    ''' <summary>
    ''' Closing is cancelled while a stored row has sabt false, that is after Edit and before a new
    ''' Save. With no row, or a saved row, the form closes.
    ''' </summary>
    Private Sub Form_Ep_Sayer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        dt = keyQuery("SELECT sabt  from p_Ep_sayer")
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0).ToString = False Then
                Pmsgbox.ShowMessage(1, " اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Initial population and lock state both come from reset.
    ''' </summary>
    Private Sub Form_Ep_Sayer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        reset()
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit()
    End Sub
    ''' <summary>
    ''' Unlocks a saved row by writing sabt = 0 through the key filter, then lets set_sabt enable
    ''' the fields. The Enabled check guards the F8 shortcut, and the No answer leaves the row
    ''' untouched.
    ''' </summary>
    Private Sub edit()
        If editToolStripButton.Enabled = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        keyCommand("update p_Ep_sayer set sabt = '0'").ExecuteNonQuery()
        set_sabt()
        ComboBox1.Focus()
    End Sub
    ''' <summary>
    ''' Closing by either button still goes through the FormClosing check for unsaved edits.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Me.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub Form_Ep_Sayer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ComboBox1.Focus()
    End Sub
    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete()
    End Sub
    ''' <summary>
    ''' The status decides which detail boxes apply. Index 1 allows both dates, 5 only the dispatch
    ''' date, 3 and 4 only the exemption text, and 0, 2 and 6 none. Disabled boxes are emptied so
    ''' that sabt never stores a hidden value. Index -1 changes nothing.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Select Case Me.ComboBox1.SelectedIndex
            Case 0
                TextBox3.Clear() : TextBox3.Enabled = False : TextBox4.Clear() : TextBox4.Enabled = False : TextBox5.Clear() : TextBox5.Enabled = False
            Case 1
                TextBox3.Enabled = True : TextBox4.Enabled = True : TextBox5.Clear() : TextBox5.Enabled = False
            Case 2
                TextBox3.Clear() : TextBox3.Enabled = False : TextBox4.Clear() : TextBox4.Enabled = False : TextBox5.Clear() : TextBox5.Enabled = False

            Case 3
                TextBox3.Clear() : TextBox3.Enabled = False : TextBox4.Clear() : TextBox4.Enabled = False : TextBox5.Enabled = True
            Case 4
                TextBox3.Clear() : TextBox3.Enabled = False : TextBox4.Clear() : TextBox4.Enabled = False : TextBox5.Enabled = True
            Case 5
                TextBox3.Enabled = True : TextBox4.Clear() : TextBox4.Enabled = False : TextBox5.Clear() : TextBox5.Enabled = False
            Case 6
                TextBox3.Clear() : TextBox3.Enabled = False : TextBox4.Clear() : TextBox4.Enabled = False : TextBox5.Clear() : TextBox5.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Suppresses F10 and maps F8, F4 and F5 to edit, sabt and delete, each of which checks its own
    ''' button's Enabled state.
    ''' </summary>
    Private Sub Form_Ep_Sayer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        If Not e.KeyCode = Keys.Enter Then
            ' And binds tighter than Or, so this reads (ComboBox1 focused and closed) or
            ' (ComboBox2 focused and closed). Arrow keys on a closed combo therefore move focus
            ' instead of changing the selection: Right sends Shift+Tab and Left sends Tab.
            If ComboBox1.Focused And Not ComboBox1.DroppedDown Or ComboBox2.Focused And Not ComboBox2.DroppedDown Then
                e.Handled = True
                If e.KeyCode = Keys.Right Then
                    SendKeys.Send("+{tab}")
                    SendKeys.Send("{End}")
                End If
                If e.KeyCode = Keys.Left Then
                    SendKeys.Send("{tab}")
                    SendKeys.Send("{End}")
                End If

            End If
        End If

        Select Case e.KeyCode
            Case Keys.F8
                edit()
            Case Keys.F4
                sabt()
            Case Keys.F5
                delete()
        End Select
    End Sub

    ''' <summary>
    ''' Right is swallowed. Left or Enter jumps to the first enabled box among TextBox3, TextBox4,
    ''' TextBox5 and TextBox6, skipping fields the status disabled.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
        End If
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            If Me.TextBox3.Enabled = True Then
                TextBox3.Focus()
            ElseIf Me.TextBox4.Enabled = True Then
                TextBox4.Focus()
            ElseIf Me.TextBox5.Enabled = True Then
                TextBox5.Focus()
            ElseIf Me.TextBox6.Enabled = True Then
                TextBox6.Focus()
            End If
        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ComboBox1.Focus()
        End If
        ' A filled date that fails the IsDate check on tabdil keeps focus here. Otherwise focus
        ' moves to the next enabled box.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Not Trim(TextBox3.Text) = "" And Not Trim(TextBox3.Text) = "//" And Not IsDate(tabdil(Trim(TextBox3.Text))) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ اعزام را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If TextBox4.Enabled = True Then
                TextBox4.Focus()
            ElseIf Me.TextBox5.Enabled = True Then
                TextBox5.Focus()
            ElseIf Me.TextBox6.Enabled = True Then
                TextBox6.Focus()
            End If
        End If
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown

        ' Up moves back through the tab order with Shift+Tab, so it depends on the form's TabIndex
        ' sequence.
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.Send("+{tab}")
            SendKeys.Send("{End}")

        End If
        ' Same rule as TextBox3: an invalid filled end date keeps focus, and blank or "//" passes.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Not Trim(TextBox4.Text) = "" And Not Trim(TextBox4.Text) = "//" And Not IsDate(tabdil(TextBox4.Text)) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ پایان را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Me.TextBox5.Enabled = True Then
                TextBox5.Focus()
            ElseIf Me.TextBox6.Enabled = True Then
                TextBox6.Focus()
            End If
        End If
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown

        ' Up steps back through the tab order; Down and Enter always go on to TextBox6.
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.Send("+{tab}")
            SendKeys.Send("{End}")

        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox6.Focus()
        End If
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown

        ' Up steps back through the tab order, and Down or Enter moves on to TextBox7.
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.Send("+{tab}")
            SendKeys.Send("{End}")

        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox7.Focus()
        End If
    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown

        If e.KeyCode = Keys.Up Then
            TextBox6.Focus()
        End If
        ' Moves on to the nationality combo; the key is marked handled so it does not also act on
        ' TextBox7.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            ComboBox2.Focus()
        End If
    End Sub
    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        ' When a country is required and none is shown, focus goes to the country box and the
        ' picker opens at once. Otherwise the country is skipped and focus goes to TextBox9.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            If Me.TextBoxX1.Enabled = True Then
                TextBoxX1.Focus()
                If Trim(TextBoxX1.Text) = "" Then
                    F1_Frm_keshva1.frm_name = "form_ep_sayer"
                    F1_Frm_keshva1.ShowDialog()
                    F1_Frm_keshva1.Dispose()
                End If
            Else
                TextBox9.Focus()
            End If
        End If
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBox7.Focus()
        End If

    End Sub
    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        ' Enter or Down on an empty box shows the error, and the next If then also opens the
        ' picker. F1 opens the picker at any time.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Not Trim(TextBoxX1.Text) = "" Then TextBox9.Focus() Else Pmsgbox.ShowMessage(1, "لطفا کشور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        If e.KeyCode = Keys.F1 Or (Trim(TextBoxX1.Text) = "" And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down)) Then
            F1_Frm_keshva1.frm_name = "form_ep_sayer"
            F1_Frm_keshva1.ShowDialog()
            F1_Frm_keshva1.Dispose()
        End If

        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ComboBox2.Focus()
        End If


    End Sub
    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown

        ' Up steps back through the tab order, and Down or Enter moves on to TextBox10.
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.Send("+{tab}")
            SendKeys.Send("{End}")

        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox10.Focus()
        End If
    End Sub

    Private Sub TextBox10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown
        ' The navigator strip is made the active control before its Save item is selected, so the
        ' next Enter can trigger a save.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox9.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens A_Frm_Shahr modally and disposes it after it closes.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        A_Frm_Shahr.ShowDialog()
        A_Frm_Shahr.Dispose()
    End Sub
End Class
