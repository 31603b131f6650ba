' Saves and deletes one insurance record per effective date in p_ep_bime_Ejtemai. Each row is
' keyed by the date and six codes: the personnel code, read from C_Frm_Etlate_persnel12.TextBox1,
' plus code_a, code_sh, code_b, code_da and code_dy. keyCommand binds those six codes onto every
' query, and keyTable runs a query into a DataTable. Both sabt_Ejtemai and delete_ejtemai use
' these helpers for their duplicate and existence checks. TextBox15.Tag carries the date of the
' row being edited, and an empty Tag switches sabt_Ejtemai from update to insert.
Imports Fensaro.DateFunction
Imports System.Data.SqlClient
Partial Public Class C_Frm_Ep_Bime
    Inherits System.Windows.Forms.Form

#Region "sabet ejtemai"
    Private Sub sabt_Ejtemai()
        If ToolStripButton12.Enabled = False Then Exit Sub
        ' If the user cleared the date box while editing, the original date from Tag is put back,
        ' so that the edit still targets an existing date.
        If Trim(TextBox15.Text) = "" And Trim(TextBox15.Tag) <> "" Then
            TextBox15.Text = TextBox15.Tag
        End If

        Dim tarikh As String = Trim(TextBox15.Text)
        ' If controle_tarikh_system rejects the date, focus returns to the date box and nothing is
        ' written.
        If Not controle_tarikh_system(tarikh, "اجرا") Then TextBox15.Focus() : Exit Sub
        ' The year is read from characters 1 to 4 and the month from characters 6 and 7. For
        ' example, "1400/07/15" gives 1400 and 7, because Val("07") is 7. A True result stops the
        ' save.
        If in_Etelate_mahane(0, CInt(Val(Mid(TextBox15.Text, 1, 4))), CInt(Val(Mid(TextBox15.Text, 6, 2))), True, Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) Then Exit Sub
        ' sabt() must return True before any row is written.
        If sabt() = False Then Exit Sub
        ' A date already stored in p_ep_bime_darmani for the same key blocks the save, so one date
        ' cannot sit in both tables. This check also runs in edit mode.
        Dim qryDarmani As SqlCommand = keyCommand("SELECT tarikh_ejra FROM p_ep_bime_darmani where tarikh_ejra =@tarikh_ejra and code_p =@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ")
        qryDarmani.Parameters.AddWithValue("@tarikh_ejra", Trim(TextBox15.Text))
        dt = keyTable(qryDarmani)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ فوق قبلا در بیمه خدمات درمانی ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox15.Focus()
            Exit Sub
        End If

        ' The insert or update runs only when ComboBox2 is at index 0. Other indexes skip straight
        ' to the closing steps at the end.
        If ComboBox2.SelectedIndex = 0 Then
            Dim cmd As New SqlCommand
            cmd.Connection = setcon()
            If Trim(TextBox15.Tag) = "" Then
                Dim qryEjtemai As SqlCommand = keyCommand("SELECT tarikh_ejra FROM p_ep_bime_Ejtemai where tarikh_ejra =@tarikh_ejra and code_p =@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ")
                qryEjtemai.Parameters.AddWithValue("@tarikh_ejra", Trim(TextBox15.Text))
                dt = keyTable(qryEjtemai)
                ' Insert mode accepts the date only if no row with the same key already has it.
                If dt.Rows.Count < 1 Then
                    cmd.CommandText = "insert into p_ep_bime_Ejtemai (code_p, tarikh_ejra, sahme_karfarma, sahme_bikari, sahme_bime_shode,sabt ,  code_a, code_sh, code_b, code_da, code_dy, Cosahme_karfarma, Cosahme_bikari, Cosahme_bime_shode,TedadFarzand) values(@code_p, @tarikh_ejra, @sahme_karfarma, @sahme_bikari, @sahme_bime_shode,@sabt ,  @code_a, @code_sh, @code_b, @code_da, @code_dy, @Cosahme_karfarma, @Cosahme_bikari, @Cosahme_bime_shode,@TedadFarzand)"
                    cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
                    cmd.Parameters.AddWithValue("@tarikh_ejra", Trim(TextBox15.Text))

                    ' The three checkboxes are stored as booleans. The Co combos store their
                    ' SelectedIndex, which is -1 when nothing is selected.
                    cmd.Parameters.AddWithValue("@sahme_karfarma", CheckBox500.Checked)
                    cmd.Parameters.AddWithValue("@sahme_bikari", CheckBox50.Checked)
                    cmd.Parameters.AddWithValue("@sahme_bime_shode", CheckBox5.Checked)

                    cmd.Parameters.AddWithValue("@sabt", 1)
                    cmd.Parameters.AddWithValue("@code_a", code_a)
                    cmd.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd.Parameters.AddWithValue("@code_b", code_b)
                    cmd.Parameters.AddWithValue("@code_da", code_da)
                    cmd.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd.Parameters.AddWithValue("@Cosahme_karfarma", Co1.SelectedIndex)
                    cmd.Parameters.AddWithValue("@Cosahme_bikari", Co2.SelectedIndex)
                    cmd.Parameters.AddWithValue("@Cosahme_bime_shode", Co3.SelectedIndex)
                    ' Val reads leading digits and returns 0 for empty or non-numeric text. For
                    ' example, "3x" becomes 3 and "" becomes 0.
                    cmd.Parameters.AddWithValue("@TedadFarzand", Val(TextboxX_fensaroAll1.Text))

                    cmd.ExecuteNonQuery()
                Else
                    Pmsgbox.ShowMessage(1, "تاریخ فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox15.Focus()
                    Exit Sub
                End If

            Else

                ' The duplicate check excludes the row being edited. If the date is unchanged, the
                ' conditions "<> old" and "= new" cannot both hold, so no rows come back and the
                ' update goes ahead.
                Dim qryTekrar As SqlCommand = keyCommand("SELECT tarikh_ejra FROM p_ep_bime_Ejtemai where tarikh_ejra <>@old_tarikh_ejra and tarikh_ejra =@tarikh_ejra and code_p =@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ")
                qryTekrar.Parameters.AddWithValue("@old_tarikh_ejra", Trim(TextBox15.Tag))
                qryTekrar.Parameters.AddWithValue("@tarikh_ejra", Trim(TextBox15.Text))
                dt = keyTable(qryTekrar)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "تاریخ فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox15.Focus()
                    Exit Sub
                End If
                With cmd
                    ' The row is found by its old date from Tag and moved to the new date, so the
                    ' date itself can be changed in place.
                    .CommandText = " update p_ep_bime_Ejtemai set tarikh_ejra=@tarikh_ejra,sahme_karfarma=@sahme_karfarma, sahme_bikari=@sahme_bikari, sahme_bime_shode=@sahme_bime_shode,sabt=@sabt,Cosahme_karfarma=@Cosahme_karfarma, Cosahme_bikari=@Cosahme_bikari, Cosahme_bime_shode=@Cosahme_bime_shode,TedadFarzand=@TedadFarzand where tarikh_ejra=@old_tarikh_ejra and code_p =@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    "

                    ' This command was built without keyCommand, so every key parameter is added
                    ' by hand here. SqlClient binds parameters by name, so the order in which they
                    ' are added does not matter.
                    cmd.Parameters.AddWithValue("@tarikh_ejra", Trim(TextBox15.Text))

                    cmd.Parameters.AddWithValue("@sahme_karfarma", CheckBox500.Checked)
                    cmd.Parameters.AddWithValue("@sahme_bikari", CheckBox50.Checked)
                    cmd.Parameters.AddWithValue("@sahme_bime_shode", CheckBox5.Checked)

                    cmd.Parameters.AddWithValue("@sabt", 1)

                    cmd.Parameters.AddWithValue("@Cosahme_karfarma", Co1.SelectedIndex)
                    cmd.Parameters.AddWithValue("@Cosahme_bikari", Co2.SelectedIndex)
                    cmd.Parameters.AddWithValue("@Cosahme_bime_shode", Co3.SelectedIndex)
                    cmd.Parameters.AddWithValue("@TedadFarzand", Val(TextboxX_fensaroAll1.Text))

                    cmd.Parameters.AddWithValue("@old_tarikh_ejra", Trim(TextBox15.Tag))
                    cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
                    cmd.Parameters.AddWithValue("@code_a", code_a)
                    cmd.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd.Parameters.AddWithValue("@code_b", code_b)
                    cmd.Parameters.AddWithValue("@code_da", code_da)
                    cmd.Parameters.AddWithValue("@code_dy", code_dy)

                    .ExecuteNonQuery()
                End With
            End If
            ' reset_tamin is reached only after a successful insert or update, because every
            ' duplicate check exits before this point.
            reset_tamin()
            Try
                ' This selects the grid's last row and then clears the highlight. With an empty
                ' grid, Rows(-1) throws, and the empty Catch ignores it.
                DataGridView2.CurrentCell = DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(0)
                DataGridView2.CurrentCell.Selected = False
            Catch ex As Exception
            End Try
        End If

        ' These closing steps run after any completed save, and also when ComboBox2 is not at
        ' index 0. They do not run after the early exits above. The matching header row in
        ' p_ep_bime_sarbarg gets sabt set to '0'.
        ComboBox2.Enabled = True
        keyCommand(" update p_ep_bime_sarbarg set sabt='0' where code_p =@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ").ExecuteNonQuery()


    End Sub

#End Region

    ''' <summary>
    ''' Deletes the row whose date is in TextBox15.Tag, which may differ from the date currently
    ''' typed in the box.
    ''' </summary>
    Private Sub delete_ejtemai()
        If ToolStripButton14.Enabled = False Then Exit Sub

        Dim qryHazf As SqlCommand = keyCommand("SELECT tarikh_ejra FROM p_ep_bime_Ejtemai where tarikh_ejra=@tarikh_ejra and code_p =@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
        qryHazf.Parameters.AddWithValue("@tarikh_ejra", Trim(TextBox15.Tag))
        dt = keyTable(qryHazf)
        ' If no row exists for that date and key, a message is shown and nothing is deleted.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim prsh As Integer = Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ' The delete is cancelled only on an explicit No answer.
        If prsh = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            ' Any exception raised by the delete or by the refresh is caught below. It is reported
            ' with an error message and the text boxes keep their contents.
            Dim cmdHazf As SqlCommand = keyCommand("delete from p_ep_bime_Ejtemai where tarikh_ejra=@tarikh_ejra and code_p =@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
            cmdHazf.Parameters.AddWithValue("@tarikh_ejra", Trim(TextBox15.Tag))
            cmdHazf.ExecuteNonQuery()
            reset_tamin()


            ' These two boxes are cleared only after a successful delete and refresh.
            TextBoxX20.Clear()
            TextBoxX21.Clear()


        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
    End Sub

    Private Function keyCommand(ByVal sql As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, setcon())
        cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
        cmd.Parameters.AddWithValue("@code_a", code_a)
        cmd.Parameters.AddWithValue("@code_sh", code_sh)
        cmd.Parameters.AddWithValue("@code_b", code_b)
        cmd.Parameters.AddWithValue("@code_da", code_da)
        cmd.Parameters.AddWithValue("@code_dy", code_dy)
        Return cmd
    End Function

    ''' <summary>
    ''' SqlDataAdapter.Fill opens the connection if it is closed and restores its state afterwards.
    ''' When nothing matches, an empty table is returned, and callers test Rows.Count on it.
    ''' </summary>
    Private Function keyTable(ByVal cmd As SqlCommand) As DataTable
        Dim table As New DataTable
        Using da As New SqlDataAdapter(cmd)
            da.Fill(table)
        End Using
        Return table
    End Function

End Class
