' Handles this form's key navigation, its reset to the current period and its save. Arrow and
' Enter keys move focus through t6, t3, c1, c2 and the effective-year box, and the year is checked
' on the way. reset fills the year and month from dRemoteDate and reloads the grid through c2.
' sabt commits the grid and inserts missing rows whose column-2 name matches a fixed label. It
' then checks that the month has data and a work calendar, asks for confirmation and marks all of
' the person's rows for that month as registered.
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the effective year; sabt stores its Val as sal_moaser and refuses to save when it is
    ''' zero.
    ''' </summary>
    Friend WithEvents TextboxX_fensaroAll1 As fensaro.TextboxX_fensaroAll
    ''' <summary>
    ''' Holds the effective month as a zero-based index; sabt stores SelectedIndex + 1 as
    ''' mah_moaser, so index 0 is month 1.
    ''' </summary>
    Friend WithEvents Combobox_fensaro1 As combobox_fensaro.combobox_fensaro

    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        ' Key codes are numeric: 38 (Up) returns to t6, while 13 (Enter) and 40 (Down) move
        ' forward only after the year check.
        If e.KeyCode = 38 Then
            t6.Focus()
        End If
        If e.KeyCode = 13 Or e.KeyCode = 40 Then
            ' Val gives 0 for empty or non-numeric text, so such input also fails; a year of 1299
            ' keeps focus in t3 instead of moving to c1.
            If Val(t3.Text) < 1300 Then
                Pmsgbox.ShowMessage(1, "لطفا سال جاری را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t3.Focus()
                Exit Sub
            End If
            c1.Focus()
        End If
    End Sub

    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        ' Right arrow (39) goes back and Left (37) or Enter goes forward, matching a right-to-left
        ' layout; Handled stops the combo box from also changing its selection on these keys.
        If e.KeyCode = 39 Then
            e.Handled = True
            t3.Focus()
        End If
        If e.KeyCode = 13 Or e.KeyCode = 37 Then
            e.Handled = True
            c2.Focus()
        End If
    End Sub

    Private Sub c2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2.KeyDown
        ' Uses the same right-to-left order as c1: Right returns to c1.
        If e.KeyCode = 39 Then
            e.Handled = True
            c1.Focus()
        End If
        ' e.Handled is set here, so the key does not reach c2 after focus moves to
        ' TextboxX_fensaroAll1.
        If e.KeyCode = 13 Or e.KeyCode = 37 Then
            e.Handled = True
            Me.TextboxX_fensaroAll1.Focus()
        End If
    End Sub

    Private Sub c2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2.SelectedIndexChanged
        ' Errors from the grid reload are swallowed, so the button state below is still updated.
        Try
            dg_show()
        Catch ex As Exception

        End Try
        ' ButtonX5 is usable only for list choices 0 and 4, and then only while the edit button is
        ' disabled.
        If c2.SelectedIndex = 0 Or c2.SelectedIndex = 4 Then
            ButtonX5.Enabled = Not EditToolStripButton.Enabled
        Else
            ButtonX5.Enabled = False
        End If
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''     '' Delete Function    ''    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Private Sub delete()

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''' Reset Function ''''''''''''''''''''''''''''''''''''''''''''''

    Private Sub reset()
        ' Nothing is cleared when the New button is disabled, unless the form is in edit mode.
        If NewToolStripButton.Enabled = False And edit_mode = False Then
            Exit Sub
        End If
        t7.Clear()
        t6.Clear()
        t2.Clear()
        t1.Clear()
        t1.Focus()
        ' The converted date string is read by position: characters 1-4 are the year and 6-7 the
        ' month, so a month part of 07 gives month index 6.
        t3.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        c1.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
        ' The effective year and month start out equal to the current year and month.
        TextboxX_fensaroAll1.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        Combobox_fensaro1.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
        '''''''''''''' dg
        c2.SelectedIndex = 4
        ' Setting c2 to 4 above fires c2_SelectedIndexChanged only if the index actually changed,
        ' so this explicit call reloads the grid either way.
        dg_show()
        set_sabt()
        edit_mode = False

    End Sub

    ''' <summary>
    ''' Bound to NewToolStripButton, despite its name.
    ''' </summary>
    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub
    Private Sub sabt()
        ' The save does nothing while the save button is disabled, so this guard also covers calls
        ' made from outside its click.
        If ToolStripButton4.Enabled = False Then Exit Sub
        Try
            ' Commits any cell still being edited so the loop below reads its value; an error here
            ' is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        ' Required fields are checked in order: employment code t1, personnel code t6, year t3,
        ' then effective year. The first whose Val is 0 shows its message and stops the save.
        If Val(t1.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(Trim(t6.Text)) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا کد پرسنل را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(t3.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا سال جاری را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(TextboxX_fensaroAll1.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا ماه موثر را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("select sal_jari,mah_jari from p_Ev_Etelaate_Mahane where ((sal_jari='" & Val(t3.Text) & "' and mah_jari>'" & Val(c1.SelectedIndex + 1).ToString & "')or sal_jari>'" & Val(t3.Text) & "')  ", ClsFunction.DataType.DataTable)
        If DataGridView1.Rows.Count > 0 Then
            For i = 0 To DataGridView1.Rows.Count - 1
                ' Only rows whose column-2 name equals the fixed label are written here; column 0
                ' is the type, columns 3 and 4 the amounts and column 5 the hidden code.
                If Trim(DataGridView1.Rows.Item(i).Cells(2).Value.ToString) = "علی الحساب" Then
                    Try
                        ' An insert happens only when no row exists yet for this person, month,
                        ' type and label, so saving again adds no duplicate, and existing rows
                        ' keep their stored amounts here.
                        dt = objDbfunctions.FunQry("select code_estakhdam from p_Ev_Etelaate_Mahane  where code_estakhdam=" & Val(t1.Text) & " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(t6.Text), "'", "''") & "' and noe=N'" & Replace(Trim(DataGridView1.Rows.Item(i).Cells(0).Value.ToString), "'", "''") & "' and  name=N'علی الحساب'  ", ClsFunction.DataType.DataTable)
                        Dim cmd As New SqlClient.SqlCommand
                        cmd.Connection = ClsFunction.setcon()
                        cmd.CommandType = CommandType.Text
                        If dt.Rows.Count < 1 Then
                            ' New rows start with sabt and flag at 0, and the update further down
                            ' sets sabt to 1; olaviat and sh_hokm come from form-level fields.
                            cmd.CommandText = "insert into p_Ev_Etelaate_Mahane (code_estakhdam, sal_jari, mah_jari, code_p, olaviat, sh_hokm, noe, name, code_makhfi, magdar, moavage,sabt,flag,sal_moaser,mah_moaser) values(@code_estakhdam, @sal_jari, @mah_jari, @code_p, @olaviat, @sh_hokm, @noe, @name, @code_makhfi, @magdar, @moavage,@sabt,@flag,@sal_moaser,@mah_moaser)"
                            cmd.Parameters.AddWithValue("@code_estakhdam", Val(t1.Text))
                            cmd.Parameters.AddWithValue("@sal_jari", Val(t3.Text))
                            ' Months are stored 1-based: c1 index 0 becomes month 1.
                            cmd.Parameters.AddWithValue("@mah_jari", Val(c1.SelectedIndex) + 1)
                            cmd.Parameters.AddWithValue("@code_p", Trim(t6.Text))
                            cmd.Parameters.AddWithValue("@olaviat", olaviat)
                            cmd.Parameters.AddWithValue("@sh_hokm", sh_hokm)
                            cmd.Parameters.AddWithValue("@noe", Trim(DataGridView1.Rows.Item(i).Cells(0).Value.ToString))
                            cmd.Parameters.AddWithValue("@name", Trim(DataGridView1.Rows.Item(i).Cells(2).Value.ToString))
                            cmd.Parameters.AddWithValue("@code_makhfi", Trim(DataGridView1.Rows.Item(i).Cells(5).Value.ToString))
                            cmd.Parameters.AddWithValue("@sabt", 0)
                            cmd.Parameters.AddWithValue("@flag", 0)

                            cmd.Parameters.AddWithValue("@magdar", Val(DataGridView1.Rows.Item(i).Cells(3).Value.ToString))
                            cmd.Parameters.AddWithValue("@moavage", Val(DataGridView1.Rows.Item(i).Cells(4).Value.ToString))
                            cmd.Parameters.AddWithValue("@sal_moaser", Val(TextboxX_fensaroAll1.Text))
                            cmd.Parameters.AddWithValue("@mah_moaser", Val(Combobox_fensaro1.SelectedIndex) + 1)
                            ' A failed insert is passed on, and the save stops before
                            ' anything is registered.
                            cmd.ExecuteNonQuery()

                        End If

                    Catch ex As Exception
                        ' Any error in the lookup or insert stops the save at the failing row;
                        ' rows inserted before it stay in the table with sabt 0.
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try
                End If

            Next
        End If

        ' Stops unless the person has at least one row for this month with magdar above '0',
        ' whether it was inserted just now or earlier.
        dt = objDbfunctions.FunQry("SELECT code_estakhdam FROM p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Replace(Trim(t6.Text), "'", "''") & "' and magdar>'0'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "فرم فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        Dim cmdSalMali As New SqlClient.SqlCommand
        cmdSalMali.Connection = ClsFunction.setcon()
        cmdSalMali.CommandType = CommandType.Text
        cmdSalMali.CommandText = "select code from p_sal_mali where shoro<=@tarikh and payan>=@tarikh"
        ' The lookup date is the first day of the chosen month, built as text in the form
        ' year/month/01 and compared against the shoro and payan of each fiscal year.
        cmdSalMali.Parameters.AddWithValue("@tarikh", Trim(t3.Text) & "/" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "/01")
        dt = New DataTable
        Using daSalMali As New SqlClient.SqlDataAdapter(cmdSalMali)
            daSalMali.Fill(dt)
        End Using

        ' When no fiscal year covers the date, sal_mali stays 0, and the calendar check below then
        ' searches for salmali 0.
        Dim sal_mali As Integer = 0
        If dt.Rows.Count > 0 Then
            sal_mali = Val(dt.Rows(0)(0).ToString)
        End If
        ' A work calendar counts only if some entry for this fiscal year, employment code and
        ' month has saat or dagige above '0'.
        dt = objDbfunctions.FunQry("select salmali from p_tagvim_datagrid where  salmali='" & sal_mali & "' and Code_estekhdam = '" & Val(t1.Text) & "' and mah='" & Val(c1.SelectedIndex + 1).ToString & "' and (saat> '0' or  dagige> '0' )   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "برای ماه فوق تقویم کاری ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The warning text appears only when magdar_alalhasab is positive and below
        ' magdar_pay_alalhasab: 500 against 800 warns, while 0 or 900 get the plain question.
        ' Answering No leaves any rows inserted above with sabt 0.
        If magdar_alalhasab < magdar_pay_alalhasab And magdar_alalhasab > 0 Then
            If Pmsgbox.ShowMessage(1, "مبلغ علی الحساب بیشتر از مبلغ علی الحساب مانده می باشد آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Else
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        End If
        Try
            ' Registers every row of this person and month at once. A failure is reported, and
            ' the form does not move on.
            If Not objDbfunctions.funNonQry("update p_Ev_Etelaate_Mahane set  sabt='1',flag='0' where code_estakhdam=" & Val(t1.Text) & " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Replace(Trim(t6.Text), "'", "''") & "'") Then Throw New Exception(objDbfunctions.strerr)

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        If Not Trim(t6.Text) = "" Then
            ' After a save, s_code_p holds a condition for codes above the current one, in code_p
            ' order; when there is no code it is empty and t7 is cleared.
            s_code_p = "  and  code_p > '" & Replace(Trim(t6.Text), "'", "''") & "' order by code_p "
        Else
            s_code_p = ""
            t7.Clear()
        End If
        ' The form is then refreshed for the same year, month and employment code, followed by the
        ' grid and the set_sabt state.
        personel_motabar_entakhbi(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
        dg_show()
        set_sabt()
    End Sub
    ''' <summary>
    ''' ToolStripButton4 is the save button, and sabt repeats its own Enabled check.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        sabt()
    End Sub
End Class
