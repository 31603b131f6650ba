' Event handlers for a form that edits the rows stored under one code in
' mojode_aval_dore_amval_vahedha through DataGridView1, using the shared connection
' Form_voroda.con. Most actions first require TextBox1 to match TextBox22. Navigating away or
' closing is refused while TextBox10 is zero, TextBox1 is non-empty and the grid has rows.
' TextBox10 also switches the grid between editable and read-only, and an asset number already
' used in entagal_amval2 blocks both deleting and editing its row. Deleting renumbers the later
' rows' r values and reloads through db_show, and closing resets falag for the code held in
' TextBox22.
Imports System
Imports Janus.Data
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports System.Data.SqlClient
Partial Public Class Form_mojode_aval_dore_amval_vahedha
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the current grid row from the database and closes the gap it leaves in the r
    ''' sequence. Every failed precondition (code mismatch, no selected row, asset already
    ''' transferred, user declines) shows a message and stops before any write.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' A mismatch between TextBox1 and TextBox22 is reported as the code being open by
        ' namekarbar; the same guard opens most handlers below.
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Try
            ' Commits any pending cell edit so the values read from the current row are the edited
            ' ones; a failure to commit is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        If DataGridView1.ReadOnly = False Then
            If DataGridView1.Rows.Count > 0 Then

                Try
                    ' CurrentRow is Nothing when the grid has no current cell, which throws here;
                    ' the catch turns that case into the same "select a row" message.
                    If Not DataGridView1.CurrentRow.Selected Then
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        Exit Sub
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                'چک کردن صحت کد
                Dim da As New DataTable

                ' Rows whose asset number is '0' never block deletion. This check is not narrowed
                ' by shartsalmalideh, unlike the one in DataGridView1_CellEnter.
                Dim cmChk As New SqlCommand(" select sh_amval from mojode_aval_dore_amval_vahedha where sh_amval=@sh_amval  and sh_amval<>'0' and  code=@code  and  sh_amval in (select IdAmval from entagal_amval2) ", Form_voroda.con)
                ' Val followed by CStr turns the cell text into a plain number string, e.g. "0012"
                ' becomes "12" and non-numeric text becomes "0", which the query then excludes.
                cmChk.Parameters.AddWithValue("@sh_amval", CStr(Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)))
                cmChk.Parameters.AddWithValue("@code", TextBox1.Text)
                Dim adChk As New SqlDataAdapter(cmChk)
                adChk.Fill(da)

                If da.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "از اموال فوق در انتقال اموال استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then

                    Dim cm As SqlCommand
                    Dim ad As New SqlDataAdapter

                    Dim dtst As DataSet
                    Dim ds4 As DataSet

                    ad.SelectCommand = New SqlCommand
                    ad.SelectCommand.Connection = Form_voroda.con
                    dtst = New DataSet
                    cm = New SqlCommand
                    cm.Connection = Form_voroda.con


                    ' shartsalmalideh is pasted directly before the first condition, so it must be
                    ' empty or end with a connector such as "and" for the statement to parse.
                    cm.CommandText = " delete from mojode_aval_dore_amval_vahedha where " & shartsalmalideh & " r=@r and code=@code "
                    cm.Parameters.AddWithValue("@r", DataGridView1.CurrentRow.Cells(0).Value)
                    cm.Parameters.AddWithValue("@code", TextBox1.Text)

                    cm.CommandType = CommandType.Text
                    cm.ExecuteNonQuery()

                    ds4 = New DataSet

                    ' Example: deleting r=3 from a grid of 5 rows runs i=4 and 5, moving r 4 to 3
                    ' and then 5 to 4. The grid still holds the deleted row here, and VB evaluates
                    ' the loop bound once, at entry.
                    Dim radif_aval As Integer = DataGridView1.CurrentRow.Cells(0).Value + 1
                    For i = radif_aval To DataGridView1.Rows.Count
                        cm = New SqlCommand
                        cm.Connection = Form_voroda.con
                        ' Ascending order matters: each step moves r=i to i-1 only after the
                        ' previous step has vacated i-1. The code is inlined through Val and the
                        ' old r is quoted text; only the new r is a parameter.
                        cm.CommandText = " update mojode_aval_dore_amval_vahedha set r=@r  where " & shartsalmalideh & " code=" & Val(TextBox1.Text) & "    and r='" & i & "'"

                        cm.CommandType = CommandType.Text
                        cm.Parameters.AddWithValue("@r", i - 1)
                        cm.ExecuteNonQuery()

                    Next

                    ' Reloads the grid so it shows the renumbered rows.
                    db_show()

                End If
            End If
        Else
            ' A read-only grid means TextBox10 is nonzero (see TextBox10_TextChanged), which is
            ' reported as the form already being registered, so deletion is refused.
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


        End If
    End Sub

    ''' <summary>
    ''' Opens Form_tarif_kala_a modally, but only under the same TextBox1/TextBox22 guard as the
    ''' delete command.
    ''' </summary>
    Private Sub تToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تToolStripMenuItem.Click
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Form_tarif_kala_a.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same guarded pattern, opening Form_vahad_kala_a.
    ''' </summary>
    Private Sub جایگذاریسندToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جایگذاریسندToolStripMenuItem.Click
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Form_vahad_kala_a.ShowDialog()
    End Sub
    ''' <summary>
    ''' Shared function-key shortcuts: F2 ne, F4 sabt, F5 del, F6 print, F8 b_sabt. TextBox1 and
    ''' TextBox6 have their own handlers with the same mapping.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyUp, TextBox4.KeyUp, TextBox7.KeyUp, TextBox2.KeyUp, TextBox10.KeyUp, TextBox22.KeyUp, Button7.KeyUp, BindingNavigator1.KeyUp

        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F2 Then ne()
        If e.KeyCode = Keys.F8 Then b_sabt()
        If e.KeyCode = Keys.F6 Then print()

    End Sub

    Private Sub TextBox1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp

        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()

        If e.KeyCode = Keys.F8 Then b_sabt()

        If e.KeyCode = Keys.F2 Then ne()

        If e.KeyCode = Keys.F6 Then print()
    End Sub

    ''' <summary>
    ''' Closing is allowed when TextBox10 is nonzero, no code is entered or the grid is empty;
    ''' otherwise the user is told the form is not registered and the close is cancelled.
    ''' </summary>
    Private Sub Form_mojode_aval_dore_amval_vahedha_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then

        Else         'تقاضای ذخیره
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            e.Cancel = True
            Exit Sub

        End If

        Dim com As New SqlCommand

        com.Connection = Form_voroda.con

        ' Uses TextBox22 before it is cleared below, so this update must stay ahead of
        ' TextBox22.Clear(). Errors are swallowed so a failed update never blocks closing.
        com.CommandText = " update mojode_aval_dore_amval_vahedha set falag='0' where  " & shartsalmalideh & " code=@code "
        com.Parameters.AddWithValue("@code", TextBox22.Text)

        com.CommandType = CommandType.Text
        Try
            com.ExecuteNonQuery()

        Catch ex As Exception

        End Try
        TextBox22.Clear()
        ' Leaves TextBox1 at "-1" once the form is closed.
        TextBox1.Text = "-1"
    End Sub


    Private Sub TextBox6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyUp
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F8 Then b_sabt()
        If e.KeyCode = Keys.F2 Then ne()
        If e.KeyCode = Keys.F6 Then print()

    End Sub

    ''' <summary>
    ''' Every grid data error is treated as non-numeric input: the user is asked for numbers and the
    ''' cell is rolled back to its previous value.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, ToolStripButton2.Click
        Close()
    End Sub

    ''' <summary>
    ''' Zero in TextBox10 makes the grid editable except columns 0, 2, 5, 7, 8 and 11, with column 9
    ''' explicitly editable, enables TextBox6 and TextBox3 and disables the filter button. Any other
    ''' value makes the grid read-only and enables filtering. Both branches clear the filter string.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged

        If Val(TextBox10.Text) = 0 Then
            DataGridView1.ReadOnly = False
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = True
            DataGridView1.Columns(5).ReadOnly = True
            DataGridView1.Columns(7).ReadOnly = True
            DataGridView1.Columns(8).ReadOnly = True
            DataGridView1.Columns(11).ReadOnly = True
            DataGridView1.Columns(9).ReadOnly = False
            TextBox2.Enabled = False
            TextBox6.Enabled = True
            Form_filter_MojodiavaldoreAmvalVahed.s = ""
            ToolStripButton3.Enabled = False
            TextBox3.Enabled = True


        Else
            DataGridView1.ReadOnly = True
            TextBox2.Enabled = False
            TextBox6.Enabled = False
            Form_filter_MojodiavaldoreAmvalVahed.s = ""
            ToolStripButton3.Enabled = True
            TextBox3.Enabled = False

        End If

    End Sub
  
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Same rule as FormClosing: leaving the current code is refused only when TextBox10 is
        ' zero, a code is entered and the grid has rows.
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then

        Else         'تقاضای ذخیره
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            Exit Sub

        End If
        Try

            ' Jumps to the smallest code within shartsalmalideh by writing it into TextBox1; if
            ' the query throws, TextBox1 is cleared instead.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code) FROM  mojode_aval_dore_amval_vahedha  where  " & shartsalmalideh & "  1=1  ", ClsFunction.DataType.Int16).ToString())

        Catch ex As Exception
            TextBox1.Clear()

        End Try
     
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then

        Else         'تقاضای ذخیره
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub

        End If

        Try

            ' Same as the first-record button, but with max(code).
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code)  FROM  mojode_aval_dore_amval_vahedha    where  " & shartsalmalideh & "  1=1 ", ClsFunction.DataType.Int16).ToString())


        Catch ex As Exception
            TextBox1.Clear()

        End Try
      
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()

    End Sub
    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Form_tarif_anbar_a1.ShowDialog()
    End Sub
    Private Sub تعریفحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفحسابToolStripMenuItem.Click
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Form_tarif_hasab_a.ShowDialog()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Starts a help executable from the help folder under Form_voroda.directory; a missing
            ' file or launch error is ignored.
            System.Diagnostics.Process.Start(Form_voroda.directory & "\help\Page2102.exe")

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Locks the entered cell when its row's asset number is used in entagal_amval2, or
    ''' unconditionally when TextBox10 is nonzero. Here both tables are filtered by shartsalmalideh
    ''' and '0' is not excluded. Any exception, such as an empty cell 3 whose Value is Nothing,
    ''' leaves the cell unchanged.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try

            If Val(TextBox10.Text) = 0 Then

                Dim da As New DataTable

                Dim cmChk As New SqlCommand(" select sh_amval from mojode_aval_dore_amval_vahedha where  " & shartsalmalideh & "  sh_amval=@sh_amval and  code=@code  and  sh_amval in (select IdAmval from entagal_amval2  where  " & shartsalmalideh & " 1=1) ", Form_voroda.con)
                cmChk.Parameters.AddWithValue("@sh_amval", CStr(Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)))
                cmChk.Parameters.AddWithValue("@code", TextBox1.Text)
                Dim adChk As New SqlDataAdapter(cmChk)
                adChk.Fill(da)

                If da.Rows.Count > 0 Then
                    DataGridView1.CurrentCell.ReadOnly = True
                Else

                End If

            Else


                DataGridView1.CurrentCell.ReadOnly = True
            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Clears the filter string and reloads the unfiltered list.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Form_filter_MojodiavaldoreAmvalVahed.s = ""
        db_show()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Only opens the filter dialog; any reload happens outside this handler.
        Form_filter_MojodiavaldoreAmvalVahed.ShowDialog()
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Date mask: slashes are stripped and the digits are reformatted right to left, e.g.
        ' 14020115 gives 1402/01/15, while seven digits 1402011 show as 140/20/11 until the eighth
        ' is typed. Setting Text re-enters this handler, but the new text formats to itself, so
        ' nothing more changes.
        TextBox3.Text = Format(Val(Replace(TextBox3.Text, "/", "")), "####/##/##")
        ' Assigning Text moves the caret to the start, so it is placed back at the end for
        ' continued typing.
        TextBox3.SelectionStart = Len(TextBox3.Text)
    End Sub

End Class
