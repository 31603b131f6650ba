' Edits the p_ep_tahsilat rows of one record, chosen by the code_p value read from
' C_Frm_Etlate_persnel12.TextBox1 and by the scope values code_a, code_sh, code_b, code_da and
' code_dy. Every query goes through qry_personel, which binds those six values. Typing a
' code_tahsil into TextBox3 fires TextBox3_TextChanged, which loads that row into the fields and
' form-level codes and then calls set_sabt. set_sabt locks or unlocks the controls from the row's
' sabt flag: edit writes 0 to unlock a row, and sabt saves with 1, which locks it again. After
' every save, delete or new, reset reloads the grid and returns the form to new-entry mode.
#Region "imports"
Imports System
Imports System.Reflection.Assembly
Imports DevComponents.DotNetBar
Imports System.Data
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports calriro.modPublic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
#End Region
Public Class C_Frm_Ep_tahsilat
#Region "variables"
    ''' <summary>
    ''' These three codes are saved together. All three are written as NULL when TextboxX_chekadAll1
    ''' is empty. TextBox3_TextChanged fills them from the loaded row, and the Back/Delete keys on
    ''' that field reset them to 0.
    ''' </summary>
    Public code_keshvar As Integer
    Public code_ostan As Integer
    Public code_shahr As Integer
    ''' <summary>
    ''' Code written to code_madrak on save. A value of 0 means nothing was picked, and sabt then
    ''' skips the check that the p_madrak row still exists.
    ''' </summary>
    Public code_madrak As Integer
    ''' <summary>
    ''' Code written to code_reshte on save, but only when TextBox5 has text. An empty TextBox5
    ''' stores NULL whatever this holds.
    ''' </summary>
    Public code_reshte As Integer
    ''' <summary>
    ''' Shared scratch table. Each qry_personel assignment replaces it, so a result must be read
    ''' before the next query in the same method runs.
    ''' </summary>
    Dim dt As New DataTable
#End Region
    ''' <summary>
    ''' Opens the dialog modally, then disposes the default instance so the next use builds a fresh
    ''' form.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        C_Frm_madarek.ShowDialog()
        C_Frm_madarek.Dispose()
    End Sub
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        C_Frm_Reshte_tahsili.ShowDialog()
        C_Frm_Reshte_tahsili.Dispose()
    End Sub
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        A_Frm_Shahr.ShowDialog()
        A_Frm_Shahr.Dispose()
    End Sub
    ''' <summary>
    ''' Runs any SQL text against the connection from ClsFunction.setcon. It always adds the same
    ''' six parameters, so callers may use only those names. The rest of the filter is built into
    ''' the text. It is also used for UPDATE and DELETE statements, whose returned table is simply
    ''' empty.
    ''' </summary>
    Private Function qry_personel(ByVal sql As String) As DataTable
        Dim cmd As New SqlCommand(sql, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
        cmd.Parameters.AddWithValue("@code_a", code_a)
        cmd.Parameters.AddWithValue("@code_sh", code_sh)
        cmd.Parameters.AddWithValue("@code_b", code_b)
        cmd.Parameters.AddWithValue("@code_da", code_da)
        cmd.Parameters.AddWithValue("@code_dy", code_dy)
        Dim tbl As New DataTable
        Dim adp As New SqlDataAdapter(cmd)
        adp.Fill(tbl)
        Return tbl
    End Function
    ''' <summary>
    ''' Returns the next free code_tahsil for this record. MAX over no rows yields NULL, so Val("")
    ''' gives 0 and the first code is 1. An existing maximum of 7 gives 8. Anything above 999
    ''' becomes 0, which sabt and TextBox3_TextChanged both treat as "no code available".
    ''' </summary>
    Private Function max_code() As Integer
        dt = qry_personel("SELECT max(code_tahsil) as [max] FROM p_ep_tahsilat where code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ")
        If dt.Rows.Count > 0 Then
            max_code = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max_code = 1
        End If
        If max_code > 999 Then
            max_code = 0
        End If
    End Function
    ''' <summary>
    ''' Reloads the grid from the p_ep_tahsilat_show view, ordered by code_tahsil. With
    ''' AutoGenerateColumns off, the designer's first seven columns are bound by position to the
    ''' names below. Reordering those columns therefore changes which value each one shows.
    ''' </summary>
    Sub dg_show()
        ' If the grid refuses to drop its data source, the reload is skipped entirely.
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        dt = qry_personel("SELECT code_tahsil,name_madrak,balatarin,name_reshte,tarikh_akhz,name_shahr, name_mahale_tahsil,tozihat from p_ep_tahsilat_show where code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   order by code_tahsil")
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_tahsil"
        DataGridView1.Columns(1).DataPropertyName = "name_madrak"
        DataGridView1.Columns(2).DataPropertyName = "name_reshte"
        DataGridView1.Columns(3).DataPropertyName = "name_shahr"
        DataGridView1.Columns(4).DataPropertyName = "name_mahale_tahsil"
        DataGridView1.Columns(5).DataPropertyName = "tarikh_akhz"
        DataGridView1.Columns(6).DataPropertyName = "balatarin"
        ' Clears the automatic first-row selection. CurrentRow is Nothing on an empty grid, and
        ' the exception that follows is deliberately ignored.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the form to new-entry mode. Setting a space and then clearing makes TextChanged fire
    ''' even when TextBox3 is already empty. Val(" ") is 0, so no row matches. The handler then
    ''' blanks every field, calls set_sabt with no row, and clears the box itself.
    ''' </summary>
    Private Sub reset()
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
    ''' Validates in a fixed order before writing: save allowed, TextBox4 picked, date valid, no
    ''' duplicate, referenced p_madrak and p_reshte rows still present, and user confirmation. It
    ''' then settles the balatarin flag, inserts or updates, and finally resets the form.
    ''' </summary>
    Private Sub sabt()
        If SaveToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If Trim(TextBox4.Text) = "" Then
            ShowMessage(1, "لطفا مدرک تحصیلی را انتخاب نمائید", "خطا")
            TextBox4.Focus()
            Exit Sub
        End If
        ' An empty date, or the bare "//" left by the TextBox7 formatter, is accepted as no date.
        ' Any other text must pass IsDate after conversion by tabdil.
        If Trim(TextBox7.Text) <> "" And Trim(TextBox7.Text) <> "//" And Not IsDate(tabdil(Trim(TextBox7.Text))) Then
            ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا")
            TextBox7.Focus()
            Exit Sub
        End If
        ' Rejects a second row with the same code_madrak and code_reshte under a different
        ' code_tahsil. For a new entry TextBox3 is empty, so Val gives 0 and every existing row is
        ' compared.
        dt = qry_personel("SELECT code_tahsil from p_ep_tahsilat where code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and code_tahsil <>'" & Val(TextBox3.Text) & "' and  code_madrak='" & code_madrak & "' and code_reshte='" & code_reshte & "' ")
        If dt.Rows.Count > 0 Then
            ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا")
            TextBox4.Focus()
            Exit Sub
        End If
        dt = qry_personel(" SELECT code_madrak FROM p_madrak where code_madrak ='" & code_madrak & "'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
        ' The existence check applies only when a code was actually chosen. With code_madrak = 0,
        ' the missing row does not block the save.
        If dt.Rows.Count < 1 And code_madrak > 0 Then
            ShowMessage(1, "مدرک تحصیلی فوق توسط کاربر دیگری حذف شده است ", "خطا")
            Exit Sub
        End If
        dt = qry_personel("SELECT code_reshte FROM p_reshte where code_reshte ='" & code_reshte & "' and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
        If dt.Rows.Count < 1 And code_reshte > 0 Then
            ShowMessage(1, "رشته تحصیلی فوق توسط کاربر دیگری حذف شده است ", "خطا")
            Exit Sub
        End If
        If (ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No) Then Exit Sub
        Dim clear_others As Boolean = False
        ' Keeps one row of the record marked as balatarin. If no row is marked yet, the row being
        ' saved is forced to be the one. If another row holds it and the box is ticked, the user
        ' confirms the move. If this row holds it and the box is unticked, the box is re-ticked,
        ' so the flag moves only when another row takes it. Only the first marked row returned is
        ' compared.
        dt = qry_personel("SELECT code_tahsil from p_ep_tahsilat where code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and balatarin='1' ")
        If dt.Rows.Count < 1 Then
            If CheckBox8.Checked = False Then
                CheckBox8.Checked = True
                ShowMessage(1, "اطلاعات فوق باید به عنوان بالاترین مدرک ثبت شوند", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ' For example, with row 1 marked and row 2 being saved with the box ticked, the user
            ' is asked to confirm. Answering yes sets clear_others, so row 1 is unmarked once row
            ' 2 is written.
            If CheckBox8.Checked = True And Not Val(dt.Rows(0)(0).ToString) = Val(TextBox3.Text) Then
                If (ShowMessage(1, "آیا می خواهید اطلاعات فوق به عنوان بالاترین مدرک درنظر گرفته شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No) Then
                    CheckBox8.Checked = False
                Else
                    ' The other rows are cleared after the insert or update below succeeds.
                    clear_others = True
                End If
            ElseIf CheckBox8.Checked = False And Val(dt.Rows(0)(0).ToString) = Val(TextBox3.Text) Then
                CheckBox8.Checked = True
                ShowMessage(1, "اطلاعات فوق باید به عنوان بالاترین مدرک ثبت شوند", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        ' An existing code_tahsil means update, and any other value means insert. For example, an
        ' empty TextBox3 with a highest code of 4 inserts code 5. A typed code that falls in a gap
        ' below the maximum is inserted under that number.
        Dim COD As Integer = Val(TextBox3.Text)
        dt = qry_personel("SELECT code_tahsil FROM p_ep_tahsilat where code_tahsil ='" & Val(TextBox3.Text) & "' and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ")
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        If dt.Rows.Count < 1 Then
            If Trim(TextBox3.Text) = "" Then COD = max_code()
            ' max_code returns 0 when the next code would pass 999, and no row is ever inserted
            ' with that code.
            If COD = 0 Then
                ShowMessage(1, "کد جدید قابل تخصیص نمی باشد", "خطا")
                TextBox4.Focus() : Exit Sub
            End If
            cmd.CommandText = "insert into p_ep_tahsilat(code_p,code_tahsil,code_madrak,balatarin,code_reshte,tarikh_akhz,code_keshvar,code_ostan,code_shahr,name_mahale_tahsil,tozihat,sabt    ,  code_a, code_sh, code_b, code_da, code_dy)values(@code_p,@code_tahsil,@code_madrak,@balatarin,@code_reshte,@tarikh_akhz,@code_keshvar,@code_ostan,@code_shahr,@name_mahale_tahsil,@tozihat,@sabt  ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
            cmd.Parameters.AddWithValue("@code_tahsil", COD)
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)
        Else
            cmd.CommandText = " update p_ep_tahsilat set  code_madrak=@code_madrak,balatarin=@balatarin,code_reshte=@code_reshte,tarikh_akhz=@tarikh_akhz,code_keshvar=@code_keshvar,code_ostan=@code_ostan,code_shahr=@code_shahr,name_mahale_tahsil=@name_mahale_tahsil,tozihat=@tozihat,sabt=@sabt where code_tahsil=@code_tahsil and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    "
            cmd.Parameters.AddWithValue("@code_tahsil", COD)
            cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)
        End If
        ' These parameters serve both the INSERT and the UPDATE text. Parameters are matched by
        ' name, so adding them after the branch does not matter.
        cmd.Parameters.AddWithValue("@code_madrak", code_madrak)
        cmd.Parameters.AddWithValue("@balatarin", CheckBox8.Checked)
        ' Empty TextBox5 text is the signal for no code_reshte, independent of the value left in
        ' code_reshte.
        If Trim(TextBox5.Text) = "" Then
            cmd.Parameters.AddWithValue("@code_reshte", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@code_reshte", code_reshte)
        End If
        cmd.Parameters.AddWithValue("@tarikh_akhz", Trim(TextBox7.Text))
        ' The three place codes are stored or nulled as one group, driven only by whether the
        ' place text is empty.
        If Trim(TextboxX_chekadAll1.Text) = "" Then
            cmd.Parameters.AddWithValue("@code_keshvar", DBNull.Value)
            cmd.Parameters.AddWithValue("@code_ostan", DBNull.Value)
            cmd.Parameters.AddWithValue("@code_shahr", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@code_keshvar", code_keshvar)
            cmd.Parameters.AddWithValue("@code_ostan", code_ostan)
            cmd.Parameters.AddWithValue("@code_shahr", code_shahr)
        End If
        cmd.Parameters.AddWithValue("@name_mahale_tahsil", Trim(TextBox6.Text))
        cmd.Parameters.AddWithValue("@tozihat", Trim(TextBox8.Text))
        ' Writing 1 marks the row as saved. set_sabt reads this flag to lock the fields, and edit
        ' writes 0 to unlock them again.
        cmd.Parameters.AddWithValue("@sabt", 1)
        Try
            cmd.ExecuteNonQuery()
            If clear_others Then
                ' Uses COD rather than TextBox3, so a freshly generated code is also excluded.
                ' Every other row of the record is unmarked.
                qry_personel("update p_ep_tahsilat set balatarin='0' where code_tahsil <>'" & COD & "'  and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    ")
            End If
            ' The assigned code is announced only when it was generated here, that is, when
            ' TextBox3 was empty.
            If Trim(TextBox3.Text) = "" Then
                ShowMessage(1, "اطلاعات فوق با کد " & COD & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As SqlException
            ' Each foreign-key failure is recognised by searching the server's message text for
            ' the constraint name. The matching picker dialog is then reopened so a value can be
            ' chosen again. Any other text, including the same failure worded differently, falls
            ' through to the last branch and shows the raw message. Every branch exits without
            ' calling reset, so the entered data stays on screen.
            If InStr(ex.Message, "statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_ep_tahsilat_p_madrak'. The conflict occurred in database 'Chekad'") Then
                ShowMessage(1, "مدرک فوق توسط کاربر دیگری حذف شده است", "خطا")
                TextBox4.Focus()
                F1_Frm_List0.frm_name = "form_ep_tahsilat_madrak"
                F1_Frm_List0.ShowDialog()
                F1_Frm_List0.Dispose()
                Exit Sub
            ElseIf InStr(ex.Message, "statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_ep_tahsilat_p_reshte'. The conflict occurred in database 'Chekad'") Then
                ShowMessage(1, "رشته فوق توسط کاربر دیگری حذف شده است", "خطا")
                TextBox5.Focus()
                F1_Frm_List0.frm_name = "form_ep_tahsilat_reshte"
                F1_Frm_List0.ShowDialog()
                F1_Frm_List0.Dispose()
                Exit Sub
            ElseIf InStr(ex.Message, "statement conflicted with TABLE FOREIGN KEY constraint 'FK_p_ep_tahsilat_p_shahr'. The conflict occurred in database 'Chekad'") Then
                ShowMessage(1, "شهر فوق توسط کاربر دیگری حذف شده است", "خطا")
                TextboxX_chekadAll1.Focus()
                Frm_liste_shahrha.frm_name = "form_ep_tahsilat"
                Frm_liste_shahrha.ShowDialog()
                Frm_liste_shahrha.Dispose()
                Exit Sub
            Else
                ShowMessage(1, ex.Message, "خطا")
                Exit Sub
            End If
        End Try
        ' After a successful write, the form returns to new-entry mode. The current cell then
        ' moves to the last grid row so that row is scrolled into view, and its selection is
        ' cleared. On an empty grid the index is -1, and the resulting exception is ignored.
        reset()
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the row in TextBox3. The delete button is enabled only for a row unlocked by edit. A
    ''' row marked balatarin can be deleted only when it is the record's last row; otherwise the
    ''' mark must first move to another row through sabt.
    ''' </summary>
    Private Sub delete()
        If deleteToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If Trim(TextBox3.Text) = "" Then
            ShowMessage(1, "لطفا کد را وارد نمائید", "خطا")
            TextBox3.Focus()
            Exit Sub
        End If
        dt = qry_personel("SELECT code_tahsil,balatarin FROM p_ep_tahsilat where code_tahsil ='" & Val(TextBox3.Text) & "'  and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    ")
        If dt.Rows.Count < 1 Then
            ShowMessage(1, "اطلاعات فوق موجود نمی باشد ", "خطا")
            Exit Sub
        End If
        If dt.Rows(0)(1) = True Then
            dt = qry_personel("SELECT code_tahsil FROM p_ep_tahsilat where code_tahsil <>'" & Val(TextBox3.Text) & "'  and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    ")
            If dt.Rows.Count > 0 Then
                ShowMessage(1, "لطفا بالاترین مدرک تحصیلی را تغییر دهید", "خطا")
                TextBox3.Focus()
                Exit Sub
            End If
        End If
        If (ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No) Then Exit Sub
        ' Any failure of the DELETE is reported as the row being in use. In that case reset is not
        ' reached and the form stays in edit mode.
        Try
            qry_personel("delete from p_ep_tahsilat where code_tahsil='" & Val(TextBox3.Text) & "'  and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    ")
            reset()
        Catch ex As Exception

            ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا")
        End Try
    End Sub
    ''' <summary>
    ''' Unlocking is stored in the table itself by setting sabt to 0. set_sabt then re-reads that
    ''' flag and enables the fields. The row remains unlocked until sabt writes 1 again, and
    ''' FormClosing refuses to close the form while it is in this state.
    ''' </summary>
    Private Sub edit()
        If editToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If Trim(TextBox3.Text) = "" Then
            ShowMessage(1, "لطفا کد را وارد نمائید", "خطا")
            TextBox3.Focus()
            Exit Sub
        End If
        dt = qry_personel("SELECT code_tahsil FROM p_ep_tahsilat where code_tahsil ='" & Val(TextBox3.Text) & "'  and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    ")
        If dt.Rows.Count < 1 Then
            ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا")
            reset()
            Exit Sub
        End If
        If (ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No) Then Exit Sub
        qry_personel("update p_ep_tahsilat set sabt='0' where code_tahsil='" & Val(TextBox3.Text) & "'  and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    ")
        set_sabt()
        TextBox4.Focus()
    End Sub
    ''' <summary>
    ''' Sets the controls for one of three states. A saved row (sabt true) is read-only, with only
    ''' edit and new available. An unlocked row (sabt false) has editable fields, a fixed TextBox3,
    ''' and save and delete. When no row exists, this is new entry: the code and fields are
    ''' editable, and save and new are available.
    ''' </summary>
    Private Sub set_sabt()
        dt = qry_personel("SELECT sabt FROM p_ep_tahsilat where code_tahsil ='" & Val(TextBox3.Text) & "'  and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    ")
        If dt.Rows.Count > 0 Then
            ' For a NULL sabt this comparison fails, and execution goes to the Else branch.
            If dt.Rows(0)(0) = True Then
                TextBox3.Enabled = True
                TextBox4.Enabled = False
                TextBox5.Enabled = False
                TextBox6.Enabled = False
                TextBox7.Enabled = False
                TextBox8.Enabled = False
                TextboxX_chekadAll1.Enabled = False
                CheckBox8.Enabled = False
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
                TextboxX_chekadAll1.Enabled = True
                CheckBox8.Enabled = True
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
            TextboxX_chekadAll1.Enabled = True
            CheckBox8.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Loads the row whose code is typed. The column indexes below follow the order of the SELECT
    ''' list, so the two must change together.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        dt = qry_personel("SELECT code_madrak, name_madrak, balatarin, code_reshte, name_reshte, tarikh_akhz, code_keshvar, code_ostan, code_shahr, name_shahr, name_mahale_tahsil, tozihat from p_ep_tahsilat_show where code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and code_tahsil='" & Val(TextBox3.Text) & "' ")
        If dt.Rows.Count > 0 Then
            code_madrak = Val(dt.Rows(0)(0).ToString)
            TextBox4.Text = Trim(dt.Rows(0)(1).ToString)
            CheckBox8.Checked = CType(dt.Rows(0)(2), Boolean)
            code_reshte = Val(dt.Rows(0)(3).ToString)
            TextBox5.Text = Trim(dt.Rows(0)(4).ToString)
            TextBox7.Text = Trim(dt.Rows(0)(5).ToString)
            code_keshvar = Val(dt.Rows(0)(6).ToString)
            code_ostan = Val(dt.Rows(0)(7).ToString)
            code_shahr = Val(dt.Rows(0)(8).ToString)
            TextboxX_chekadAll1.Text = Trim(dt.Rows(0)(9).ToString)
            TextBox6.Text = Trim(dt.Rows(0)(10).ToString)
            TextBox8.Text = Trim(dt.Rows(0)(11).ToString)
        ElseIf Val(TextBox3.Text) > max_code() AndAlso max_code() > 0 Then
            ShowMessage(1, "کد  " & max_code() & " هنوز ثبت نشده است", "خطا")
            TextBox3.Clear()
            TextBox3.Focus()
            Exit Sub
        Else
            code_keshvar = 0
            code_ostan = 0
            code_shahr = 0
            code_madrak = 0
            TextBox4.Text = ""
            CheckBox8.Checked = False
            code_reshte = 0
            TextBox5.Text = ""
            TextBox7.Text = ""
            TextboxX_chekadAll1.Text = ""
            TextBox6.Text = ""
            TextBox8.Text = ""
        End If
        set_sabt()
        ' Non-numeric text and values below 1 are wiped. This raises TextChanged once more with an
        ' empty box.
        If Val(TextBox3.Text) < 1 Then
            TextBox3.Clear()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Ignored while TextBox3 is disabled, so the grid cannot switch rows during an edit. The row
    ''' is re-checked in the table first. Putting its code into TextBox3 then loads it through
    ''' TextBox3_TextChanged. Failures, such as having no current row, are ignored.
    ''' </summary>
    Private Sub dg_select()
        If TextBox3.Enabled = False Then
            Exit Sub
        End If
        If DataGridView1.SelectedRows.Count < 1 Then
            Exit Sub
        End If
        Try
            dt = qry_personel("select code_tahsil FROM p_ep_tahsilat where  code_p = @code_p and code_tahsil = '" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
            If dt.Rows.Count < 1 Then
                ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا")
                reset()
                Exit Sub
            End If
            TextBox3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub
    ''' <summary>
    ''' KeyUp is used, so the row reached by arrow keys is already current when dg_select reads it.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete()
    End Sub
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub
    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A disabled TextBox3 means a row is unlocked with sabt 0. Closing is refused until it is
        ' saved or deleted.
        If TextBox3.Enabled = False Then
            ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا")
            e.Cancel = True
        Else
        End If
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts: F2 starts a new entry, F4 saves, F8 edits and F5 deletes. sabt, edit and
    ''' delete each check their own toolbar button, while F2 checks the New button here. F10 is only
    ''' marked as handled.
    ''' </summary>
    Private Sub Form__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then
                Exit Sub
            End If
            reset()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.F8 Then
            edit()
        End If
        If e.KeyCode = Keys.F5 Then
            delete()
        End If
    End Sub
    ''' <summary>
    ''' Despite its name, this handler runs on Load. reset fills the grid and puts the form in
    ''' new-entry mode before it is first shown.
    ''' </summary>
    Private Sub Form_Estekhtam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        reset()
        Dim dgvs As New DataGridViewCellStyle
        dgvs.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvs
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        ' If no TextBox4 value has been chosen yet, the picker opens straight away.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox4.Focus()
            If Trim(TextBox4.Text) = "" Then
                F1_Frm_List0.frm_name = "form_ep_tahsilat_madrak"
                F1_Frm_List0.ShowDialog()
                F1_Frm_List0.Dispose()
            End If
        End If
    End Sub
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then TextBox3.Focus()
        ' On an empty TextBox4, Enter or Down first shows the message, and the condition below
        ' then also opens the picker. F1 opens the picker at any time.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox4.Text) <> "" Then
                CheckBox8.Focus()
            Else
                ShowMessage(1, "لطفا مدرک تحصیلی را انتخاب نمائید", "خطا")
            End If
        End If
        If e.KeyCode = Keys.F1 Or (Trim(TextBox4.Text) = "" And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down)) Then
            F1_Frm_List0.frm_name = "form_ep_tahsilat_madrak"
            F1_Frm_List0.ShowDialog()
            F1_Frm_List0.Dispose()
        Else
        End If
    End Sub
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        ' F1, or Enter on an empty field, opens the picker and then moves on to the date field.
        If e.KeyCode = Keys.F1 Or (Trim(TextBox5.Text) = "" And e.KeyCode = Keys.Enter) Then
            F1_Frm_List0.frm_name = "form_ep_tahsilat_reshte"
            F1_Frm_List0.ShowDialog()
            F1_Frm_List0.Dispose()
            TextBox7.Focus()
        End If
        ' Clearing the field also zeroes code_reshte, and the empty text makes sabt store NULL for
        ' it.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then
            code_reshte = 0
            TextBox5.Clear()
        End If
        If e.KeyCode = Keys.Up Then CheckBox8.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox7.Focus()
        End If
    End Sub
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Up Then TextBox5.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Uses the same date rule as sabt, so an invalid date holds the focus here before any
            ' save is attempted.
            If Trim(TextBox7.Text) <> "" And Trim(TextBox7.Text) <> "//" And Not IsDate(tabdil(Trim(TextBox7.Text))) Then
                ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا")
                TextBox7.Focus()
                Exit Sub
            End If
            TextboxX_chekadAll1.Focus()
            ' Moving on to an empty place field opens the city picker, and focus then goes to
            ' TextBox6.
            If Trim(TextboxX_chekadAll1.Text) = "" Then
                Frm_liste_shahrha.frm_name = "form_ep_tahsilat"
                Frm_liste_shahrha.ShowDialog()
                Frm_liste_shahrha.Dispose()
                TextBox6.Focus()
            End If
        End If
    End Sub
    Private Sub TextboxX_chekadAll1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll1.KeyDown
        ' F1, or Enter on an empty field, opens the city picker. Otherwise the arrow keys and
        ' Enter just move the focus.
        If e.KeyCode = Keys.F1 Or (Trim(TextboxX_chekadAll1.Text) = "" And e.KeyCode = Keys.Enter) Then
            Frm_liste_shahrha.frm_name = "form_ep_tahsilat"
            Frm_liste_shahrha.ShowDialog()
            Frm_liste_shahrha.Dispose()
            TextBox6.Focus()
        Else
            If e.KeyCode = Keys.Up Then TextBox7.Focus()
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                TextBox6.Focus()
            End If
        End If
    End Sub
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX_chekadAll1.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox8.Focus()
        End If
    End Sub
    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then TextBox6.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Ends the entry sequence by moving focus into BindingNavigator1 and onto its save
            ' button.
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the date from its digits on each change. For example, 13990512 becomes 1399/05/12.
    ''' Setting the text moves the caret to the start, hence the reset to the end. A value of zero
    ''' formats to just the slashes, which the next TextChanged then clears.
    ''' </summary>
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        If Trim(TextBox7.Text) <> "//" And Trim(TextBox7.Text) <> "" Then
            TextBox7.Text = Format((Val(Replace(TextBox7.Text, "/", ""))), "####/##/##")
            TextBox7.SelectionStart = Len(TextBox7.Text)
        Else
            TextBox7.Clear()
        End If
    End Sub
    Private Sub TextboxX_chekadAll1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll1.KeyUp
        ' Erasing part of the place text drops the whole place: all three codes are zeroed so sabt
        ' writes NULL for them.
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            code_keshvar = 0
            code_ostan = 0
            code_shahr = 0
            TextboxX_chekadAll1.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Sorting leaves a stale current row. Unless a row is unlocked, TextBox3 is cleared, which
    ''' returns the form to new entry through TextChanged.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
            If TextBox3.Enabled = False Then
                Exit Sub
            Else
                TextBox3.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Removes the first-row selection the grid shows when the form first appears, then puts the
    ''' cursor in TextBox4.
    ''' </summary>
    Private Sub Frm_Ep_tahsilat_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        TextBox4.Focus()
    End Sub
    ''' <summary>
    ''' PreviewKeyDown sees Enter and Down on the checkbox before the checkbox handles them. Down
    ''' opens the picker only when TextBox5 is empty. Enter moves to TextBox5, and if it is still
    ''' empty, opens the picker and then moves on to the date.
    ''' </summary>
    Private Sub CheckBox8_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles CheckBox8.PreviewKeyDown
        If e.KeyCode = Keys.Down Then
            If Trim(TextBox5.Text) = "" Then
                F1_Frm_List0.frm_name = "form_ep_tahsilat_reshte"
                F1_Frm_List0.ShowDialog()
                F1_Frm_List0.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox5.Focus()
            If Trim(TextBox5.Text) = "" Then
                F1_Frm_List0.frm_name = "form_ep_tahsilat_reshte"
                F1_Frm_List0.ShowDialog()
                F1_Frm_List0.Dispose()
                TextBox7.Focus()
            End If
        End If
    End Sub
End Class
