' Manages one record stored as a header row in odat_chek_dayafti1 and detail rows in
' odat_chek_dayafti2, each scoped by salmali and the code_a, code_sh, code_b, code_da and code_dy
' values. Deleting a record first puts each linked daryaft2 row back to the status saved in its
' detail row, then removes the details. Grid clicks and keys copy fields of the current row into
' six ListBox controls and toggle the checkbox in column 7. Load, Shown, closing and key handlers
' hide columns, fill the code from other open forms, block closing a record that is not
' registered, and map F-keys to actions.
Option Compare Text

Imports System.Data.OleDb
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_Kh_Odat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when the delete button is enabled and test_shabake passes, and only while t3 is
    ''' empty; a non-empty t3 shows a message instead of deleting.
    ''' </summary>
    Private Sub delelet()
        If ToolStripButton1.Enabled = False Then Exit Sub
        Try

        Catch ex As Exception

        End Try
        If test_shabake() = False Then
            pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        If t3.Text = "" Then
            Dim da As SqlDataAdapter
            Dim ds As DataSet

            da = New SqlDataAdapter
            ds = New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = ClsFunction.setcon()
            ' Only the code goes in as a parameter; the year and scope values are concatenated.
            ' The header must exist before the user is asked to confirm.
            da.SelectCommand.CommandText = "SELECT * FROM  odat_chek_dayafti1  where code=@code and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            da.SelectCommand.Parameters.AddWithValue("@code", t1.Text)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_forosh1")
            If ds.Tables("factor_forosh1").Rows.Count > 0 Then

                If pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & t1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                    Dim cmd As SqlCommand
                    cmd = New SqlCommand
                    cmd.Connection = ClsFunction.setcon()
                    ' The header row is deleted first, and the detail rows are still read
                    ' afterwards, so the statuses saved in them are not lost.
                    cmd.CommandText = " delete from odat_chek_dayafti1 where code=@code and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                    cmd.Parameters.AddWithValue("@code", t1.Text)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()

                    Dim dty As DataTable = New DataTable
                    dty = objDbfunctions.FunQry(" select id_chek,vaziatgabi,vaziat_farsi from odat_chek_dayafti2 where code='" & Replace(t1.Text, "'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dty.Rows.Count > 0 Then

                        For counter As Integer = 0 To dty.Rows.Count - 1

                            ' Writes the saved status back to the daryaft2 row whose id equals
                            ' id_chek. The id is converted to Decimal, so a non-numeric value
                            ' throws, and no Try catches it here.
                            objDbfunctions.FunQry("update daryaft2 set vaziat='" & Replace(Trim(dty.Rows(counter).Item(1).ToString), "'", "''") & "',vaziat_farsi=N'" & Replace(Trim(dty.Rows(counter).Item(2).ToString), "'", "''") & "' where id='" & CType(dty.Rows(counter).Item(0).ToString, Decimal) & "' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                        Next


                    End If


                    cmd.CommandText = " delete from odat_chek_dayafti2 where code=@code and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()

                    ' Clearing t1 before reset leaves the form empty and ready for a new record.
                    t1.Text = ""
                    reset()

                End If

            Else
                pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            ds = Nothing
        Else
            pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        delelet()
    End Sub

    ''' <summary>
    ''' Clears all six boxes first, so a failed read leaves them empty instead of showing the
    ''' previous row. Cells 43 and 44 are crossed, going to ListBox4 and ListBox3. Any exception is
    ''' ignored, for example when there is no current row.
    ''' </summary>
    Sub enter_moshkhat()
        Try
            ListBox1.Clear()
            ListBox2.Clear()
            ListBox6.Clear()
            ListBox5.Clear()
            ListBox3.Clear()
            ListBox4.Clear()
            ListBox1.Text = Trim(DataGridView1.CurrentRow.Cells(39).Value.ToString)
            ListBox2.Text = Trim(DataGridView1.CurrentRow.Cells(40).Value.ToString)
            ListBox6.Text = Trim(DataGridView1.CurrentRow.Cells(41).Value.ToString)
            ListBox5.Text = Trim(DataGridView1.CurrentRow.Cells(42).Value.ToString)
            ListBox3.Text = Trim(DataGridView1.CurrentRow.Cells(44).Value.ToString)
            ListBox4.Text = Trim(DataGridView1.CurrentRow.Cells(43).Value.ToString)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        enter_moshkhat()
    End Sub

    ''' <summary>
    ''' Space toggles the checkbox in column 7 only while t3 is zero or empty (Val of empty text is
    ''' 0), so registered records cannot be changed. Because And does not short-circuit, a missing
    ''' CurrentCell throws, and the empty Catch absorbs it.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        enter_moshkhat()
        Try
            If e.KeyCode = Keys.Space And Val(t3.Text) = 0 And DataGridView1.CurrentCell.ColumnIndex = 7 Then
                sort = False
                ' A DBNull cell counts as unchecked and becomes True.
                If IsDBNull(DataGridView1.CurrentRow.Cells(7).Value) = False Then
                    If DataGridView1.CurrentRow.Cells(7).Value = True Then
                        DataGridView1.CurrentRow.Cells(7).Value = False
                    Else
                        DataGridView1.CurrentRow.Cells(7).Value = True
                    End If
                Else
                    DataGridView1.CurrentRow.Cells(7).Value = True

                End If
                ' sort is False while endedie runs and is set back to True before the edit is
                ' committed.
                endedie()
                sort = True
                DataGridView1.EndEdit()

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Form_Kh_Odat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' When NoeMali is 4, GroupBox2 is hidden, along with columns 10–11 of DataGridView2 and
        ' columns 10–13 of DataGridView1.
        If NoeMali = 4 Then
            GroupBox2.Visible = False
            DataGridView2.Columns(10).Visible = False
            DataGridView2.Columns(11).Visible = False
            DataGridView1.Columns(10).Visible = False
            DataGridView1.Columns(11).Visible = False
            DataGridView1.Columns(12).Visible = False
            DataGridView1.Columns(13).Visible = False
        End If

        ' Deletes every detail row with code '0' on each load. This delete does not filter by
        ' salmali or the scope codes.
        objDbfunctions.FunQry("delete   from   odat_chek_dayafti2   where code='0'  ", ClsFunction.DataType.DataTable)
    End Sub

    ''' <summary>
    ''' reset runs first, so a code taken from another form is not cleared. If both source forms are
    ''' visible, the second one's value wins. Val turns non-numeric text into 0.
    ''' </summary>
    Private Sub Form_Kh_Nagd_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
        Try
            If Form_sanad_ha1a.Visible = True Then
                ' Takes the code from column 17 of the current row in Form_sanad_ha1a.
                t1.Text = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(17).Value.ToString)

            End If
            If Form_Kh_Daftar_As_Daryaftani.Visible = True Then
                ' The source grid depends on the selected tab: tab 0 reads DataGridView1, and any
                ' other tab reads DataGridView11.
                If Form_Kh_Daftar_As_Daryaftani.TabControl1.SelectedTabIndex = 0 Then
                    t1.Text = Val(Form_Kh_Daftar_As_Daryaftani.DataGridView1.CurrentCell.Value.ToString)
                Else
                    t1.Text = Val(Form_Kh_Daftar_As_Daryaftani.DataGridView11.CurrentCell.Value.ToString)
                End If

            End If
        Catch ex As Exception

        End Try

        Dim dataGridViewCellStyle1 As DataGridViewCellStyle
        dataGridViewCellStyle1 = New DataGridViewCellStyle()
        dataGridViewCellStyle1.BackColor = Color.WhiteSmoke


        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1

    End Sub

    Private Sub Form_Kh_Daryaft_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        t1.Clear()
    End Sub

    Private Sub Form_Kh_Daryaft_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try


        Catch ex As Exception

        End Try

        ' Closing is allowed when t3 is filled or when t1 or t5 is blank. Otherwise, a record with
        ' a code and t5 filled but not registered shows a message and cancels the close.
        If Trim(t3.Text) <> "" Or Trim(t1.Text) = "" Or Trim(t5.Text) = "" Then Exit Sub
        pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Keyboard map: Esc closes, F2 resets (only while the New button is enabled), F5 deletes, F8
    ''' runs b_sabt, F4 runs sabt, F3 opens the filter dialog, and F6 prints.
    ''' </summary>
    Private Sub Form_Kh_Daryaft_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then Exit Sub
            reset()
        End If

        If e.KeyCode = Keys.F5 Then
            delelet()
        End If

        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If

        If e.KeyCode = Keys.F4 Then
            sabt()
        End If

        If e.KeyCode = Keys.F3 Then
            ' The same test_shabake check as delete; on failure the message names namekarbar and
            ' the filter dialog does not open.
            If test_shabake() = False Then
                pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub
            End If
            Form_Kh_Odat_Filter.ShowDialog()
            ' The dialog form is disposed after it closes, so each F3 shows a new instance.
            Form_Kh_Odat_Filter.Dispose()

        End If

        If e.KeyCode = Keys.F6 Then
            print()
        End If

    End Sub


    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Marks Escape as handled in the grid's own KeyDown.
        If e.KeyCode = Keys.Escape Then e.Handled = True
    End Sub

    Sub sabt1()
        Try

            Dim cmd1 As SqlCommand
            cmd1 = New SqlCommand
            ' Updates only date, sharh and odat of the existing header; no detail rows are
            ' touched.
            cmd1.Connection = ClsFunction.setcon()

            ' code is compared with Val(t1.Text), so "0012" updates the row whose code is '12'.
            ' Errors are shown to the user.
            cmd1.CommandText = "update  odat_chek_dayafti1 set date=@date,sharh=@sharh,odat=@odat where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            cmd1.Parameters.AddWithValue("@date", t2.Text)
            cmd1.Parameters.AddWithValue("@sharh", t4.Text)
            ' odat receives the checked state of r1 as a Boolean.
            cmd1.Parameters.AddWithValue("@odat", r1.Checked)
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub


End Class
