' A settings form that edits the sharcat rows in DataGridView3 and saves many option controls
' straight to the samat and Soft_Version tables. Every sharcat value column except id is stored as
' the UTF-8 bytes of Encryptor.EncryptText output. dg_shercat_show reverses that for display.
' CellEndEdit re-encrypts and rewrites the whole current row. The insert and delete menu handlers
' change the table and then call dg_shercat_show again. The other handlers write each control's
' value the moment it changes: some update every samat row, and others only the rows matching the
' five set_data codes.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Tanzimat1
    Inherits System.Windows.Forms.Form

#Region "sharcat"
    ''' <summary>
    ''' Rebuilds the grid from sharcat. For each row, the stored bytes are turned back into text
    ''' with UTF8.GetString, decrypted with Encryptor.DecryptText, and converted with Val. The
    ''' hidden text boxes t_d_s, t_d_t, tcd, TGT and TDa hold the intermediate strings. Grid column
    ''' order is sal, count, id, countd, a Boolean from GT, then DT. Other handlers rely on id being
    ''' in column 2.
    ''' </summary>
    Private Sub dg_shercat_show()
        Try

            DataGridView3.Rows.Clear()
        Catch ex As Exception
        End Try

        Try
            Dim dt As New DataTable
            dt = CType(objDbfunctions.FunQry("select sal,count,id,countd,GT,DT from sharcat  ", ClsFunction.DataType.DataTable), System.Data.DataTable)
            If dt.Rows.Count > 0 Then

                For l As Integer = 0 To dt.Rows.Count - 1
                    ' sal and count are cast straight to Byte(). A DBNull in either throws into
                    ' the outer Try, so loading stops at that row and only the rows already added
                    ' stay in the grid.
                    t_d_s.Text = System.Text.Encoding.UTF8.GetString(CType(dt.Rows(l).Item(0), Byte())).ToString
                    t_d_t.Text = System.Text.Encoding.UTF8.GetString(CType(dt.Rows(l).Item(1), Byte())).ToString

                    ' countd and GT may be NULL, for example in rows made by the insert menu
                    ' handler, which sets only sal and count. Those failures fall back to the text
                    ' "0" instead of ending the loop.
                    Try
                        tcd.Text = System.Text.Encoding.UTF8.GetString(CType(dt.Rows(l).Item("countd"), Byte())).ToString
                    Catch ex As Exception
                        tcd.Text = 0

                    End Try
                    TGT.Text = "0"
                    Try
                        TGT.Text = System.Text.Encoding.UTF8.GetString(CType(dt.Rows(l).Item("GT"), Byte())).ToString
                    Catch ex As Exception
                        TGT.Text = 0

                    End Try
                    ' The flag becomes True only when GT decrypts to exactly "1". That matches
                    ' CellEndEdit, which stores "1" or "0".
                    Dim nn As Boolean = False
                    Try
                        If Encryptor.DecryptText(Trim(TGT.Text), "ENCRYPTION_KEY_PLACEHOLDER") = "1" Then
                            nn = True
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        TDa.Text = System.Text.Encoding.UTF8.GetString(CType(dt.Rows(l).Item("DT"), Byte())).ToString

                    Catch ex As Exception
                    End Try
                    ' Val turns the decrypted text into a Double, and non-numeric text gives 0.
                    ' For example, a decrypted "1400" becomes 1400. id is read as plain text, not
                    ' decrypted.
                    DataGridView3.Rows.Add(Val(Encryptor.DecryptText(Trim(t_d_s.Text), "ENCRYPTION_KEY_PLACEHOLDER")), Val(Encryptor.DecryptText(Trim(t_d_t.Text), "ENCRYPTION_KEY_PLACEHOLDER")), Val(dt.Rows(l).Item(2).ToString), Val(Encryptor.DecryptText(Trim(tcd.Text), "ENCRYPTION_KEY_PLACEHOLDER")), nn, Val(Encryptor.DecryptText(Trim(TDa.Text), "ENCRYPTION_KEY_PLACEHOLDER")))

                Next
            End If
        Catch ex As Exception
        End Try
        ' Only the first Soft_Version row is read. Setting TextboxX_fensaro1.Text fires its
        ' TextChanged handler, which looks up the name and writes the same value back to
        ' Soft_Version.
        Try
            Dim dt2 As New DataTable
            dt2 = CType(objDbfunctions.FunQry("select ostan_phishfarz from Soft_Version  ", ClsFunction.DataType.DataTable), System.Data.DataTable)
            If dt2.Rows.Count > 0 Then
                TextboxX_fensaro1.Text = Trim(dt2.Rows(0).Item(0).ToString)
            End If
        Catch ex As Exception
        End Try


        ' The cells hold Doubles from Val, so the sort is numeric, not textual. For example, 1402,
        ' 1401 and 0 appear in that order, so a new row with sal 0 goes to the bottom.
        DataGridView3.Sort(DataGridView3.Columns(0), System.ComponentModel.ListSortDirection.Descending)
        Dim dataGridViewCellStyle2 As New System.Windows.Forms.DataGridViewCellStyle
        dataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridView3.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle2

        ' With no current cell, the delete handler finds CurrentCell Nothing, hits a
        ' NullReferenceException, and shows its select-a-row message until the user clicks a cell.
        Try
            DataGridView3.CurrentCell = Nothing
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Each tab is identified by its Name string. Opening TabItem4 reloads the grid every time, so
    ''' the rows always reflect the database.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            reset()
        End If
        If TabControl1.SelectedTab.Name = "TabItem4" Then

            dg_shercat_show()
        End If
        If TabControl1.SelectedTab.Name = "TabItem7" Then
            reset2()
        End If

    End Sub

    ''' <summary>
    ''' Each shortcut key maps to one action: F4 calls sabt, F5 calls del, and F2 calls reset.
    ''' </summary>
    Private Sub Form_Tanzimat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F2 Then reset()
    End Sub


    ''' <summary>
    ''' Each checkbox c1 to c5 has a Click handler and a Space KeyUp handler that write the current
    ''' Checked value to one samat column. The update has no WHERE clause, so every samat row gets
    ''' the value. Running it twice writes the same value again.
    ''' </summary>
    Private Sub CheckBox8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1.Click
        Dim cmd2 As New SqlCommand
        cmd2.Connection = ClsFunction.setcon()
        cmd2.CommandText = " update samat set h_v=@h_v "
        ' A Boolean passed through AddWithValue is sent as an SQL bit.
        cmd2.Parameters.AddWithValue("@h_v", c1.Checked)
        cmd2.CommandType = CommandType.Text
        cmd2.ExecuteNonQuery()
    End Sub
    Private Sub CheckBox8_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyUp
        If e.KeyCode = Keys.Space Then
            Dim cmd2 As New SqlCommand
            cmd2.Connection = ClsFunction.setcon()
            cmd2.CommandText = " update samat set h_v=@h_v "
            cmd2.Parameters.AddWithValue("@h_v", c1.Checked)
            cmd2.CommandType = CommandType.Text
            cmd2.ExecuteNonQuery()
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as c1, for column h_m.
    ''' </summary>
    Private Sub CheckBox12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c2.Click
        Dim cmd2 As New SqlCommand
        cmd2.Connection = ClsFunction.setcon()
        cmd2.CommandText = " update samat set h_m=@h_m "
        cmd2.Parameters.AddWithValue("@h_m", c2.Checked)
        cmd2.CommandType = CommandType.Text
        cmd2.ExecuteNonQuery()


    End Sub

    Private Sub CheckBox12_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2.KeyUp
        If e.KeyCode = Keys.Space Then
            Dim cmd2 As New SqlCommand
            cmd2.Connection = ClsFunction.setcon()
            cmd2.CommandText = " update samat set h_m=@h_m "
            cmd2.Parameters.AddWithValue("@h_m", c2.Checked)
            cmd2.CommandType = CommandType.Text
            cmd2.ExecuteNonQuery()
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as c1, for column h_p.
    ''' </summary>
    Private Sub CheckBox11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c3.Click
        Dim cmd2 As New SqlCommand
        cmd2.Connection = ClsFunction.setcon()
        cmd2.CommandText = " update samat set h_p=@h_p "
        cmd2.Parameters.AddWithValue("@h_p", c3.Checked)
        cmd2.CommandType = CommandType.Text
        cmd2.ExecuteNonQuery()

    End Sub

    Private Sub CheckBox11_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c3.KeyUp
        If e.KeyCode = Keys.Space Then
            Dim cmd2 As New SqlCommand
            cmd2.Connection = ClsFunction.setcon()
            cmd2.CommandText = " update samat set h_p=@h_p "
            cmd2.Parameters.AddWithValue("@h_p", c3.Checked)
            cmd2.CommandType = CommandType.Text
            cmd2.ExecuteNonQuery()
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as c1, for column h_b.
    ''' </summary>
    Private Sub CheckBox10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c4.Click
        Dim cmd2 As New SqlCommand
        cmd2.Connection = ClsFunction.setcon()
        cmd2.CommandText = " update samat set h_b=@h_b "
        cmd2.Parameters.AddWithValue("@h_b", c4.Checked)
        cmd2.CommandType = CommandType.Text
        cmd2.ExecuteNonQuery()

    End Sub

    Private Sub CheckBox10_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c4.KeyUp
        If e.KeyCode = Keys.Space Then
            Dim cmd2 As New SqlCommand
            cmd2.Connection = ClsFunction.setcon()
            cmd2.CommandText = " update samat set h_b=@h_b "
            cmd2.Parameters.AddWithValue("@h_b", c4.Checked)
            cmd2.CommandType = CommandType.Text
            cmd2.ExecuteNonQuery()
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as c1, for column h_ch.
    ''' </summary>
    Private Sub CheckBox9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c5.Click
        Dim cmd2 As New SqlCommand
        cmd2.Connection = ClsFunction.setcon()
        cmd2.CommandText = " update samat set h_ch=@h_ch "
        cmd2.Parameters.AddWithValue("@h_ch", c5.Checked)
        cmd2.CommandType = CommandType.Text
        cmd2.ExecuteNonQuery()
    End Sub

    Private Sub CheckBox9_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c5.KeyUp
        If e.KeyCode = Keys.Space Then
            Dim cmd2 As New SqlCommand
            cmd2.Connection = ClsFunction.setcon()
            cmd2.CommandText = " update samat set h_ch=@h_ch "
            cmd2.Parameters.AddWithValue("@h_ch", c5.Checked)
            cmd2.CommandType = CommandType.Text
            cmd2.ExecuteNonQuery()
        End If

    End Sub

    ''' <summary>
    ''' Writes h_c for every samat row on each text change. Val keeps only a leading number, so
    ''' "12a" stores 12 and "" stores 0. Typing "0" writes 0, then clears the box. The clear raises
    ''' this handler again with "", which writes 0 once more and stops, because "" is not "0".
    ''' </summary>
    Private Sub t11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t11.TextChanged
        Dim cmd2 As New SqlCommand
        cmd2.Connection = ClsFunction.setcon()
        cmd2.CommandText = " update samat set h_c=@h_c "
        cmd2.Parameters.AddWithValue("@h_c", Val(t11.Text))
        cmd2.CommandType = CommandType.Text
        cmd2.ExecuteNonQuery()
        If Trim(t11.Text) = "0" Then
            t11.Clear()
        End If
    End Sub


    Private Sub t11_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t11.KeyUp

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged


    End Sub

    ''' <summary>
    ''' Deletes the sharcat row whose id is in column 2 of the current row, after a Yes/No
    ''' confirmation. Any exception, such as having no current cell, is reported with the same
    ''' select-a-row message.
    ''' </summary>
    Private Sub حذفToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حذفToolStripMenuItem.Click
        Try
            If Not DataGridView3.CurrentCell.Selected Then
                Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Pmsgbox.ShowMessage(1, "آیا می خواهید ردیف فوق حذف شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' The id goes through Val before it is placed in the quoted literal, so the text is
            ' always a number. The DataTable returned by FunQry is not used.
            objDbfunctions.FunQry("delete from sharcat where  id ='" & Val(DataGridView3.CurrentRow.Cells(2).Value.ToString) & "'", ClsFunction.DataType.DataTable)

            ' Reloading also re-sorts the grid and clears the current cell.
            dg_shercat_show()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Saves a grid edit. An edit in column 0 is first checked against other rows' stored sal
    ''' bytes. After that, all five encrypted columns of the current row are rewritten from the
    ''' grid, not just the edited cell. A Nothing value in any of cells 0, 1, 3 or 5 makes ToString
    ''' throw, and then nothing is saved.
    ''' </summary>
    Private Sub DataGridView3_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellEndEdit
        Try
            ' byte_arry is a field declared outside this file. Here it carries the encrypted new
            ' value into the duplicate query only.
            byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(Trim(DataGridView3.CurrentCell.Value.ToString), "ENCRYPTION_KEY_PLACEHOLDER"))

            Dim dt As New DataTable
            ' The duplicate check compares raw bytes. It finds a match only where another row's
            ' stored sal equals this encryption of the trimmed text, and the current id is
            ' excluded.
            If DataGridView3.CurrentCell.ColumnIndex = 0 Then
                Dim hrm As New SqlCommand
                hrm.CommandType = CommandType.Text
                hrm.Connection = ClsFunction.setcon()
                hrm.CommandText = "select sal from sharcat  where sal=@sal and id <>'" & Val(DataGridView3.CurrentRow.Cells(2).Value.ToString) & "'"
                hrm.Parameters.AddWithValue("@sal", byte_arry)
                Dim da As New SqlDataAdapter
                da.SelectCommand = hrm
                da.Fill(dt)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "سال فوق قبلا ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    ' Setting the value in code does not raise CellEndEdit, so the 0 is stored
                    ' only when another edit in this row saves the whole row.
                    DataGridView3.CurrentCell.Value = 0
                    Exit Sub
                End If

            End If
            Dim hrm2 As New SqlCommand
            hrm2.Connection = ClsFunction.setcon()
            hrm2.CommandText = " update sharcat set sal=@sal , count=@count, countd=@countd,GT=@GT,DT=@DT where id ='" & Val(DataGridView3.CurrentRow.Cells(2).Value.ToString) & "'  "
            hrm2.CommandType = CommandType.Text
            ' Grid cells hold Doubles after loading, so ToString gives text such as "1400" for
            ' 1400. That text is what gets encrypted.
            hrm2.Parameters.AddWithValue("@sal", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString), "ENCRYPTION_KEY_PLACEHOLDER")))
            hrm2.Parameters.AddWithValue("@count", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString), "ENCRYPTION_KEY_PLACEHOLDER")))
            hrm2.Parameters.AddWithValue("@countd", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(Trim(DataGridView3.CurrentRow.Cells(3).Value.ToString), "ENCRYPTION_KEY_PLACEHOLDER")))
            ' The checkbox cell is stored as the encrypted text "1" or "0". If the comparison with
            ' True throws, nn stays "0".
            Dim nn As String = "0"
            Try

                If DataGridView3.CurrentRow.Cells(4).Value = True Then
                    nn = "1"

                End If
            Catch ex As Exception
            End Try
            hrm2.Parameters.AddWithValue("@GT", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(nn, "ENCRYPTION_KEY_PLACEHOLDER")))
            hrm2.Parameters.AddWithValue("@DT", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(Trim(DataGridView3.CurrentRow.Cells(5).Value.ToString), "ENCRYPTION_KEY_PLACEHOLDER")))
            ' If the update fails, the edited value stays in the grid without being saved. The
            ' next reload shows the stored value.
            Try
                hrm2.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a row whose sal and count are both the encrypted "0". countd, GT and DT are left to
    ''' the table, then the grid is reloaded. With the descending sort, the new row sits below rows
    ''' with positive values.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Dim hrm As New SqlCommand
        hrm.Connection = ClsFunction.setcon()
        hrm.CommandText = "insert into  sharcat  (sal,count)values(@sal,@count)"
        hrm.Parameters.AddWithValue("@sal", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("0", "ENCRYPTION_KEY_PLACEHOLDER")))
        hrm.Parameters.AddWithValue("@count", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("0", "ENCRYPTION_KEY_PLACEHOLDER")))

        Try
            hrm.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        dg_shercat_show()


    End Sub
#End Region



    ''' <summary>
    ''' F1 opens Form_Entekhabe_Deh as a modal dialog with noe = 6 and a 2-character input limit.
    ''' noe is set back to 0 after the dialog closes, so later openings of that form don't keep the
    ''' value 6.
    ''' </summary>
    Private Sub TextboxX_fensaro1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaro1.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_Entekhabe_Deh.Text = "                                          انتخاب استان"
            Form_Entekhabe_Deh.noe = 6
            Form_Entekhabe_Deh.TextBox1.MaxLength = 2
            Form_Entekhabe_Deh.ShowDialog()
            Form_Entekhabe_Deh.noe = 0
        End If
    End Sub

    ''' <summary>
    ''' Cancels every typed character except backspace (code 8). The code can only be shortened by
    ''' hand; a new value comes from the F1 dialog or from code.
    ''' </summary>
    Private Sub TextboxX_fensaro1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextboxX_fensaro1.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ChrW(0)
        End If

    End Sub

    ''' <summary>
    ''' Runs on every change, including the load in dg_shercat_show and each backspace. It clears
    ''' the name box, looks up name_a in astan for the trimmed code, and stores the code in every
    ''' Soft_Version row. For example, backspacing "12" to "1" stores "1", and the name box stays
    ''' empty unless astan has code "1".
    ''' </summary>
    Private Sub TextboxX_fensaro1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_fensaro1.TextChanged

        TextboxX_fensaro2.Text = ""
        Dim dt As New DataTable
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = " select name_a  from astan  where code_a=@code_a "
        cmd.Parameters.AddWithValue("@code_a", Trim(TextboxX_fensaro1.Text))
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            TextboxX_fensaro2.Text = Trim(dt.Rows(0).Item(0).ToString)
        End If
        Dim cmd2 As New SqlCommand
        cmd2.Connection = ClsFunction.setcon()
        cmd2.CommandText = "update Soft_Version set ostan_phishfarz=@ostan_phishfarz"
        cmd2.Parameters.AddWithValue("@ostan_phishfarz", Trim(TextboxX_fensaro1.Text))
        cmd2.ExecuteNonQuery()
    End Sub


    ''' <summary>
    ''' Updates only the samat rows that match all five set_data codes. A failure here is ignored.
    ''' The Space KeyUp handler below has no Try, so its failure propagates.
    ''' </summary>
    Private Sub CheckBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = " update samat set tadad_chap_barge_chek=@tadad_chap_barge_chek where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        cmd.Parameters.AddWithValue("@tadad_chap_barge_chek", CheckBox3.Checked)
        ' A Nothing code is sent as "". In SQL, = '' does not match NULL columns, so such rows are
        ' not updated.
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.CommandType = CommandType.Text
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try


    End Sub

    Private Sub CheckBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox3.KeyUp
        If e.KeyCode = Keys.Space Then
            Dim cmd As New SqlCommand
            cmd.Connection = ClsFunction.setcon()
            cmd.CommandText = " update samat set tadad_chap_barge_chek=@tadad_chap_barge_chek where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            cmd.Parameters.AddWithValue("@tadad_chap_barge_chek", CheckBox3.Checked)
            cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
            cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
            cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
            cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
            cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()
        End If

    End Sub

    ''' <summary>
    ''' Delete resets the combo to the text of its first item, and throws if Items is empty. When
    ''' that text matches an item, the combo selects it, and SelectedIndexChanged saves index 0.
    ''' </summary>
    Private Sub ComboBox4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox4.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox4.Text = Trim(ComboBox4.Items(0))
        End If
    End Sub

    ''' <summary>
    ''' Stores the 0-based SelectedIndex, or -1 when nothing is selected, for the samat rows
    ''' matching the five set_data codes. It also runs when the index is changed in code, so filling
    ''' the combo writes to the table too.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = " update samat set SheklChapDaryaft=@SheklChapDaryaft where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        cmd.Parameters.AddWithValue("@SheklChapDaryaft", ComboBox4.SelectedIndex)
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.CommandType = CommandType.Text
        cmd.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Same as ComboBox4, but for SheklChapListbank, and here update errors are ignored.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = " update samat set SheklChapListbank=@SheklChapListbank where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        cmd.Parameters.AddWithValue("@SheklChapListbank", ComboBox5.SelectedIndex)
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.CommandType = CommandType.Text
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBox5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox5.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox5.Text = Trim(ComboBox5.Items(0))
        End If
    End Sub

    ''' <summary>
    ''' Unlike t11, this clears a lone "0" before writing. Clear re-enters the handler with "" and
    ''' writes 0. The outer call then reads "" and writes 0 again. The update has no WHERE clause,
    ''' so every samat row is changed.
    ''' </summary>
    Private Sub TextBox9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        If TextBox9.Text = "0" Then
            TextBox9.Clear()
        End If
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = " update samat set sarrasid_chek_daryafti=@sarrasid_chek_daryafti "
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@sarrasid_chek_daryafti", Val(TextBox9.Text))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' ch5 and Ch5 are the same control, because Visual Basic names ignore case. The update is
    ''' limited to the rows matching the five set_data codes, like CheckBox3.
    ''' </summary>
    Private Sub Ch5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ch5.Click
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = " update samat set EmzaSanad=@EmzaSanad where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        cmd.Parameters.AddWithValue("@EmzaSanad", ch5.Checked)
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.CommandType = CommandType.Text
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub Ch5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Ch5.KeyUp
        If e.KeyCode = Keys.Space Then
            Dim cmd As New SqlCommand
            cmd.Connection = ClsFunction.setcon()
            cmd.CommandText = " update samat set EmzaSanad=@EmzaSanad where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            cmd.Parameters.AddWithValue("@EmzaSanad", ch5.Checked)
            cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
            cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
            cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
            cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
            cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()
        End If

    End Sub
End Class
