' Saves, deletes and navigates the calculation settings of a form whose table name is built from
' frm_name. sabt validates the entered rows and limits, then writes one row per set of five codes
' (code_a to code_dy), chosen by NoeMali. For each set it inserts or updates depending on whether
' a row already matches key_where. key_where and add_key_params read the shared code fields, so
' the save loop overwrites those fields for each row and restores the saved values on every exit
' path after confirmation. delete removes only the row for the current codes.
Partial Public Class D_Frm_Av_mazaya_Mohasebat
    Inherits System.Windows.Forms.Form

    Private Sub sabt()
        ' Returns at once when the save button is disabled, so a call from anywhere other than the
        ' button also does nothing in that state.
        If saveToolStripButton.Enabled = False Then Exit Sub

        ' The save is refused only when both TextBox1 and TextBox3 are blank; one filled box is
        ' enough to continue.
        If Trim(TextBox1.Text) = "" And Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "اطلاعات وارد نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' For the three names checked here, the first limit must not exceed the second. For
        ' example, t1 "5,000" and t2 "3,000" give 3000 < 5000, so the save is refused. When t1 is
        ' zero, this check is skipped.
        If Trim(TextBoxX16.Text) = "بیمه تامین اجتماعی سهم کارگر" Or Trim(TextBoxX16.Text) = "بیمه خدمات درمانی سهم کارمند" Or Trim(TextBoxX16.Text) = "بیمه بازنشستگی سهم کارمند" Then
            If Val(Replace(t2.Text, ",", "")) < Val(Replace(t1.Text, ",", "")) And Not Val(Replace(t1.Text, ",", "")) = 0 Then
                Pmsgbox.ShowMessage(1, "حداقل مبلغ بیمه از حداکثر مبلغ بزرگتر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        ' For the first of the three names only, both limits are required. A blank or zero value
        ' in either box stops the save.
        If Trim(TextBoxX16.Text) = "بیمه تامین اجتماعی سهم کارگر" Then
            If Val(Replace(t2.Text, ",", "")) = 0 Or Val(Replace(t1.Text, ",", "")) = 0 Then
                Pmsgbox.ShowMessage(1, "حداقل مبلغ،حداکثر مبلغ وارد نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        ' Each list box is joined into one string with a leading "~" before every item. For
        ' example, items "(", "A", ")" give "~(~A~)". Items from the second and fourth boxes are
        ' trimmed, while items from the first and third are not.
        m1 = "" : s1 = ""
        m2 = "" : s2 = ""
        For i As Integer = 0 To ListBox1.Items.Count - 1
            m1 = m1 & "~" & ListBox1.Items(i)
        Next
        For i As Integer = 0 To ListBox2.Items.Count - 1
            s1 = s1 & "~" & Trim(ListBox2.Items(i))
        Next
        For i As Integer = 0 To ListBox3.Items.Count - 1
            m2 = m2 & "~" & ListBox3.Items(i)
        Next
        For i As Integer = 0 To ListBox4.Items.Count - 1
            s2 = s2 & "~" & Trim(ListBox4.Items(i))
        Next

        ' Items longer than one character become "1", so the formula can be checked with
        ' constants. For example, "~A12~*~B3" splits to "", "A12", "*", "B3" and joins to "1*1".
        ' Single-character items such as operators, brackets or one digit are kept as they are.
        Dim ary() As String = Split(m1, "~")
        For i As Integer = 0 To ary.GetUpperBound(0)
            If Not ary(i) = "" And ary(i).Length > 1 Then
                ary(i) = "1"
            End If
        Next
        Dim y As String
        y = Join(ary, "")
        ' Any exception raised by Evaluator.EvalToString or by adding one rejects the formula. A
        ' result that gives zero under Val after one is added is also rejected.
        Try
            y = Evaluator.EvalToString(y)
            y = y + 1
            If Val(y.ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "عبارت محاسباتی فوق نادرست می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "عبارت محاسباتی فوق نادرست می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' The condition string m2 is tested only when TextBox3 has text. The save stops if
        ' objtest_abarat_sharti.test returns False.
        If Not Trim(TextBox3.Text) = "" Then

            If Not objtest_abarat_sharti.test(m2, "", 0, True) Then Exit Sub

        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The five codes are copied because the loop below overwrites the shared fields that
        ' key_where and add_key_params read. Each later exit restores them.
        Dim saved_code_a, saved_code_sh, saved_code_b, saved_code_da, saved_code_dy As String
        saved_code_a = code_a : saved_code_sh = code_sh : saved_code_b = code_b : saved_code_da = code_da : saved_code_dy = code_dy
        Dim dt_dehyari As New DataTable
        ' When NoeMali is 3, the loop runs once for every dehyari row with sabt='1'. Otherwise the
        ' query echoes the current five codes as a one-row table, so only the current set is
        ' written.
        If NoeMali = 3 Then
            dt_dehyari = objDbfunctions.FunQry(" select code_a,code_sh,code_b,code_da,code_dy  from dehyari where sabt='1'   ", ClsFunction.DataType.DataTable)
        Else
            Dim cmd_dehyari As New SqlClient.SqlCommand(" select @a1,@a2,@a3,@a4,@a5 ", ClsFunction.setcon())
            cmd_dehyari.Parameters.AddWithValue("@a1", saved_code_a)
            cmd_dehyari.Parameters.AddWithValue("@a2", saved_code_sh)
            cmd_dehyari.Parameters.AddWithValue("@a3", saved_code_b)
            cmd_dehyari.Parameters.AddWithValue("@a4", saved_code_da)
            cmd_dehyari.Parameters.AddWithValue("@a5", saved_code_dy)
            dt_dehyari = fill_table(cmd_dehyari)
        End If
        ' If the table is empty, nothing is written, but the codes are still restored and set_sabt
        ' still runs.
        If dt_dehyari.Rows.Count > 0 Then

            For i As Integer = 0 To dt_dehyari.Rows.Count - 1

                code_a = dt_dehyari.Rows(i)(0).ToString
                code_sh = dt_dehyari.Rows(i)(1).ToString
                code_b = dt_dehyari.Rows(i)(2).ToString
                code_da = dt_dehyari.Rows(i)(3).ToString
                code_dy = dt_dehyari.Rows(i)(4).ToString

                ' The lookup uses the codes just loaded from this row. Whether it finds a match
                ' decides between inserting and updating.
                Dim cmd_key As New SqlClient.SqlCommand(" select sabt from p_av" & frm_name & "_mohasebat where " & key_where(), ClsFunction.setcon())
                add_key_params(cmd_key)
                dt = fill_table(cmd_key)
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon()
                ' On insert, the key values become ordinary columns of the new row. The limit
                ' columns are listed only for the three names.
                If dt.Rows.Count < 1 Then

                    If Trim(TextBoxX16.Text) = "بیمه تامین اجتماعی سهم کارگر" Or Trim(TextBoxX16.Text) = "بیمه خدمات درمانی سهم کارمند" Or Trim(TextBoxX16.Text) = "بیمه بازنشستگی سهم کارمند" Then
                        cmd.CommandText = "insert into p_av" & frm_name & "_mohasebat( code_khososiat, name_" & frm_name & ", code_estekhdam, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti,sabt,mab_hadagal_bime,mab_hadaksar_bime" & _
                    "    ,  code_a, code_sh, code_b, code_da, code_dy)values(  @code_khososiat, @name_" & frm_name & ", @code_estekhdam, @ebarat_mohasabati, @tarjome_ebarat_mohasabati, @ebarat_sharti, @tarjome_ebarat_sharti,@sabt,@mab_hadagal_bime,@mab_hadaksar_bime" & _
                    "     ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                    Else
                        cmd.CommandText = "insert into p_av" & frm_name & "_mohasebat( code_khososiat, name_" & frm_name & ", code_estekhdam, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti,sabt" & _
                    "    ,  code_a, code_sh, code_b, code_da, code_dy)values(  @code_khososiat, @name_" & frm_name & ", @code_estekhdam, @ebarat_mohasabati, @tarjome_ebarat_mohasabati, @ebarat_sharti, @tarjome_ebarat_sharti,@sabt" & _
                    "     ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

                    End If
                    cmd.Parameters.AddWithValue("@code_khososiat", code_khososiat)
                    cmd.Parameters.AddWithValue("@name_" & frm_name & "", Trim(TextBoxX16.Text))
                    cmd.Parameters.AddWithValue("@code_estekhdam", code_estakhdam)
                    cmd.Parameters.AddWithValue("@code_a", code_a)
                    cmd.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd.Parameters.AddWithValue("@code_b", code_b)
                    cmd.Parameters.AddWithValue("@code_da", code_da)
                    cmd.Parameters.AddWithValue("@code_dy", code_dy)
                Else
                    ' The update matches the existing row through key_where. Its @k_ parameters
                    ' are filled from the per-row codes by add_key_params.
                    Select Case frm_name
                        Case "" & frm_name & ""
                            If Trim(TextBoxX16.Text) = "بیمه تامین اجتماعی سهم کارگر" Or Trim(TextBoxX16.Text) = "بیمه خدمات درمانی سهم کارمند" Or Trim(TextBoxX16.Text) = "بیمه بازنشستگی سهم کارمند" Then
                                cmd.CommandText = " update p_av" & frm_name & "_mohasebat set  ebarat_mohasabati=@ebarat_mohasabati, tarjome_ebarat_mohasabati=@tarjome_ebarat_mohasabati, ebarat_sharti=@ebarat_sharti, tarjome_ebarat_sharti=@tarjome_ebarat_sharti,sabt=@sabt,mab_hadagal_bime=@mab_hadagal_bime,mab_hadaksar_bime=@mab_hadaksar_bime where " & key_where()
                            Else
                                cmd.CommandText = " update p_av" & frm_name & "_mohasebat set  ebarat_mohasabati=@ebarat_mohasabati, tarjome_ebarat_mohasabati=@tarjome_ebarat_mohasabati, ebarat_sharti=@ebarat_sharti, tarjome_ebarat_sharti=@tarjome_ebarat_sharti,sabt=@sabt where " & key_where()

                            End If
                            add_key_params(cmd)


                    End Select
                End If
                ' These parameters apply to both the insert and the update. sabt is always written
                ' as 1.
                cmd.Parameters.AddWithValue("@ebarat_mohasabati", m1)
                cmd.Parameters.AddWithValue("@tarjome_ebarat_mohasabati", s1)
                cmd.Parameters.AddWithValue("@ebarat_sharti", m2)
                cmd.Parameters.AddWithValue("@tarjome_ebarat_sharti", s2)
                cmd.Parameters.AddWithValue("@sabt", 1)
                ' The limit parameters are added only for the three names, matching the command
                ' texts that use them. t1 goes to the minimum column and t2 to the maximum.
                If Trim(TextBoxX16.Text) = "بیمه تامین اجتماعی سهم کارگر" Or Trim(TextBoxX16.Text) = "بیمه خدمات درمانی سهم کارمند" Or Trim(TextBoxX16.Text) = "بیمه بازنشستگی سهم کارمند" Then
                    cmd.Parameters.AddWithValue("@mab_hadagal_bime", Val(Replace(t1.Text, ",", "")))
                    cmd.Parameters.AddWithValue("@mab_hadaksar_bime", Val(Replace(t2.Text, ",", "")))
                End If
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As SqlClient.SqlException
                    ' This message match stops the whole loop. Organisations already written stay
                    ' saved and later ones are skipped. Any other SQL error also stops the loop and
                    ' shows its own message.
                    If InStr(ex.Message, "which is greater than") Then
                        Pmsgbox.ShowMessage(1, "به علت حجم بسیار بالای اطلاعات ثبت انجام نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        code_a = saved_code_a : code_sh = saved_code_sh : code_b = saved_code_b : code_da = saved_code_da : code_dy = saved_code_dy
                        Exit Sub
                    End If
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    code_a = saved_code_a : code_sh = saved_code_sh : code_b = saved_code_b : code_da = saved_code_da : code_dy = saved_code_dy
                    Exit Sub
                End Try
            Next

        End If
        ' This is reached only when no SQL error occurred. The user's codes are restored before
        ' set_sabt runs.
        code_a = saved_code_a : code_sh = saved_code_sh : code_b = saved_code_b : code_da = saved_code_da : code_dy = saved_code_dy


        set_sabt()
    End Sub

    Private Function key_where() As String
        Return " name_" & frm_name & "=@k_name and code_estekhdam=@k_code_estekhdam and code_a=@k_code_a and code_sh=@k_code_sh and code_b=@k_code_b and code_da=@k_code_da and code_dy=@k_code_dy and code_khososiat=@k_code_khososiat"
    End Function

    ''' <summary>
    ''' Adds the eight parameters that key_where refers to, using the current field values. It must
    ''' be called on every command whose text contains key_where, and inside the save loop it picks
    ''' up that row's codes.
    ''' </summary>
    Private Sub add_key_params(ByVal cmd As SqlClient.SqlCommand)
        cmd.Parameters.AddWithValue("@k_name", Trim(TextBoxX16.Text))
        cmd.Parameters.AddWithValue("@k_code_estekhdam", code_estakhdam.ToString)
        cmd.Parameters.AddWithValue("@k_code_a", code_a)
        cmd.Parameters.AddWithValue("@k_code_sh", code_sh)
        cmd.Parameters.AddWithValue("@k_code_b", code_b)
        cmd.Parameters.AddWithValue("@k_code_da", code_da)
        cmd.Parameters.AddWithValue("@k_code_dy", code_dy)
        cmd.Parameters.AddWithValue("@k_code_khososiat", code_khososiat.ToString)
    End Sub

    ''' <summary>
    ''' Fills a new DataTable from the command. Only the adapter is disposed here; the command and
    ''' its connection are not.
    ''' </summary>
    Private Function fill_table(ByVal cmd As SqlClient.SqlCommand) As DataTable
        Dim result As New DataTable
        Using da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(result)
        End Using
        Return result
    End Function

    Private Sub ToolStripButton10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles saveToolStripButton.Click
        sabt()
    End Sub

    ''' <summary>
    ''' When no stored row matches the current key, confirming only clears the four list boxes and
    ''' four text boxes. Otherwise the matching row is deleted and reset runs.
    ''' </summary>
    Private Sub delete()
        If deleteToolStripButton.Enabled = False Then Exit Sub

        Dim cmd_key As New SqlClient.SqlCommand("select sabt from p_av" & frm_name & "_mohasebat where " & key_where(), ClsFunction.setcon())
        add_key_params(cmd_key)
        dt = fill_table(cmd_key)
        If dt.Rows.Count < 1 Then
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            ListBox3.Items.Clear()
            ListBox4.Items.Clear()
            TextBox1.Clear()
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox4.Clear()

        Else

            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

            Select Case frm_name

                Case "" & frm_name & ""
                    Try
                        ' Only the row for the current codes is deleted; other code sets written
                        ' by sabt stay in the table. Any exception is reported as the record being
                        ' in use.
                        Dim cmd_del As New SqlClient.SqlCommand("delete p_av" & frm_name & "_mohasebat  where " & key_where(), ClsFunction.setcon())
                        add_key_params(cmd_del)
                        cmd_del.ExecuteNonQuery()
                        reset()
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End Try

            End Select
        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete()
    End Sub

    ''' <summary>
    ''' The Left key moves focus to ButtonX2. The Right key clears the current row's selection and
    ''' activates DataGridView2.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        If e.KeyCode = Keys.Left Then
            ButtonX2.Focus()
        End If
        If e.KeyCode = Keys.Right Then

            ' The exception is ignored, which covers the case where CurrentRow is Nothing, so the
            ' move to DataGridView2 still happens.
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try

            ActiveControl = DataGridView2
        End If
    End Sub
End Class
