' Form logic for a document identified by the number in TextBox1 and the value codesalmali, whose
' rows sit in havala_masraf_dakhali2 and whose headers sit in havala_masraf_dakhali1. TextBox9
' acts as the saved marker: deletion needs it to be zero, and navigation is refused while it is
' blank for a document that has rows. Every SQL command runs on the shared connection
' Form_voroda.con. After rows change, db_show is called to reload the grid. Function keys on the
' form call the save, delete, new, finalize and print routines.
Imports Janus.Data
Imports System.Data.SqlClient
Partial Public Class Form_havala_masraf_dakhalia
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' A mismatch between TextBox1 and TextBox22 jumps to the erja label and shows an error, so
        ' nothing is deleted.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            GoTo erja
        End If
        ' Val reads an empty TextBox9 as zero, so a blank marker also counts as unsaved.
        If Val(TextBox9.Text) = 0 Then

            If DataGridView1.Rows.Count > 0 Then
                ' Cell 0 holds the row number r. The same value picks the row to delete and the
                ' place where renumbering starts.
                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con
                    ' A row is matched on document number, codesalmali and row number, so rows of
                    ' other documents that share r are untouched.
                    cmd.CommandText = " delete from havala_masraf_dakhali2 where r=@r and code_h=@code_h and salmali=@salmali"
                    cmd.Parameters.AddWithValue("@r", "" & DataGridView1.CurrentRow.Cells(0).Value)
                    cmd.Parameters.AddWithValue("@code_h", "" & Val(TextBox1.Text))
                    cmd.Parameters.AddWithValue("@salmali", "" & codesalmali)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()

                    Dim sda As New SqlDataAdapter

                    Dim ds As New DataSet

                    ' Rows after the deleted one each move down by one to close the gap. For
                    ' example, deleting r=3 of 5 rows gives j=4: row 4 becomes 3, then row 5
                    ' becomes 4.
                    Dim j As Integer = DataGridView1.CurrentRow.Cells(0).Value + 1
                    ' The loop runs in ascending order, so each slot is already free when the next
                    ' row moves into it.
                    For i = j To DataGridView1.Rows.Count

                        Dim it As New SqlCommand
                        it.Connection = Form_voroda.con
                        it.CommandText = " update havala_masraf_dakhali2 set r=@r  where code_h=@code_h and salmali=@salmali and r=@old_r"
                        it.CommandType = CommandType.Text
                        it.Parameters.AddWithValue("@r", i - 1)
                        it.Parameters.AddWithValue("@code_h", "" & Val(TextBox1.Text))
                        it.Parameters.AddWithValue("@salmali", "" & codesalmali)
                        it.Parameters.AddWithValue("@old_r", "" & i)
                        it.ExecuteNonQuery()
                    Next
                    ' The grid still shows the old numbering until db_show reloads it.
                    Call db_show()

                End If
            End If
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        ' This stops the normal path from falling through into the error message below the label.
        Exit Sub
erja:
        Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' This runs on every key release, including arrow keys, whenever TextBox1 is not blank.
    ''' </summary>
    Private Sub text1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If Trim(TextBox1.Text) <> "" Then

            insert_aval()
        End If
    End Sub

    ''' <summary>
    ''' The key handler is on the form itself, so the shortcut works from any control where the form
    ''' receives the key.
    ''' </summary>
    Private Sub me_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F4 Then
            Call sabt_a()
        End If
        If e.KeyCode = Keys.F5 Then
            Call del()
        End If
        If e.KeyCode = Keys.F2 Then
            Call ne()
        End If


        If e.KeyCode = Keys.F8 Then
            Call b_sabt()
        End If
        If e.KeyCode = Keys.F6 Then
            Call print()
        End If
    End Sub

    Private Sub TextBox21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox21.TextChanged
        ' Commas are stripped first because Val stops at the first comma. Example: "1,234567.5"
        ' becomes "1,234,567.5". Setting Text raises this event again, and the second pass gives
        ' the same string.
        ' A lone zero, a trailing point or a trailing zero after the point is left as typed.
        Dim t As String = Trim(TextBox21.Text)
        If t = "0" OrElse t.EndsWith(".") OrElse (t.Contains(".") AndAlso t.EndsWith("0")) Then Exit Sub
        TextBox21.Text = Format(Val(Replace(TextBox21.Text, ",", "")), "###,###,###,###,###,#.##")
        ' Assigning Text moves the caret, so it is put back at the end to let typing continue.
        TextBox21.SelectionStart = Len(TextBox21.Text)
    End Sub

    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        ' The value in column 6 is saved in mojode before the cell changes, so later code can
        ' compare against it.
        mojode = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)

    End Sub

    ''' <summary>
    ''' Input that fails to convert to the column type shows a message asking for numbers, and the
    ''' edit is cancelled. Any exception inside the handler is ignored so the grid stays usable.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CancelEdit()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both the toolbar button and Button7.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, Button7.Click
        Me.Close()
    End Sub

    Private Sub تعریفکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکالاToolStripMenuItem.Click
        Form_tarif_kala_a.ShowDialog()
    End Sub

    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        Form_tarif_anbar_a1.ShowDialog()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' The empty Then branch lets navigation go on. It is blocked only when a document has a
        ' number and rows but TextBox9 is blank.
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If
        Try
            ' The lowest document number for the current codesalmali is loaded into TextBox1. Any
            ' failure in the query or conversion clears the box instead.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code_h) FROM  havala_masraf_dakhali1  where  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString())
        Catch ex As Exception
            TextBox1.Clear()

        End Try

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If
        Try
            ' This matches the handler above but loads the highest document number for
            ' codesalmali.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code_h) FROM  havala_masraf_dakhali1  where  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString())
        Catch ex As Exception
            TextBox1.Clear()

        End Try
    End Sub

End Class
