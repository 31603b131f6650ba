' Handles the function keys, the close check, jumping to the first or last record, and edit
' locking for a form whose code is in TextBox1 and whose lines are in DataGridView1. A nonzero
' TextBox10 makes the grid and inputs read-only and lets the form close or navigate. When TextBox1
' has a code and the grid has rows but TextBox10 is zero, closing and navigation are both blocked.
' TextBox22 holds the code whose falag is reset to '0' for the current salmali on close. The menu
' items open their dialogs only when TextBox22 matches TextBox1.
Imports System.Data.SqlClient

Partial Public Class Form_entegal_anbar_m
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler is shared by several controls so the keys work wherever focus is: F4 calls sabt,
    ''' F5 del, F8 b_sabt, F2 ne and F6 print.
    ''' </summary>
    Private Sub Button9_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button7.KeyUp, BindingNavigator1.KeyUp, TextBox8.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp, TextBox6.KeyUp
        If e.KeyCode = Keys.F4 Then
            Call sabt()
        End If

        If e.KeyCode = Keys.F5 Then

            Call del()
        End If

        If e.KeyCode = Keys.F8 Then
            Call b_sabt()
        End If

        If e.KeyCode = Keys.F2 Then
            Call ne()
        End If

        If e.KeyCode = Keys.F6 Then
            Call print()
        End If
    End Sub

    Private Sub Form_entegal_anbar_m_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is allowed when TextBox10 is nonzero, TextBox1 is blank or the grid is empty.
        ' For example, TextBox10 "0", TextBox1 "15" and three rows fail all three tests, so the
        ' else branch warns and cancels the close.
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = Form_voroda.con
        cmd.CommandText = " update entegal_anbar_m set falag='0' where code=@code and salmali=@salmali"
        ' Val then CStr normalises the code, so " 12" becomes "12" and a blank box becomes "0".
        cmd.Parameters.AddWithValue("@code", CStr(Val(TextBox22.Text)))
        cmd.Parameters.AddWithValue("@salmali", codesalmali)
        cmd.CommandType = CommandType.Text
        ' Runs on the shared Form_voroda connection, which must already be open; any exception
        ' here leaves FormClosing before the boxes are cleared.
        cmd.ExecuteNonQuery()
        TextBox22.Clear()
        Call del_k()
        TextBox1.Clear()
    End Sub

    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        ' The dialog opens only when the displayed code matches TextBox22; otherwise an error
        ' naming the code is shown.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Form_tarif_anbar_a1.ShowDialog()

        End If

    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' The edit is cancelled so the cell returns to its previous value; any exception raised
        ' while doing this is ignored.
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, ToolStripButton2.Click
        Close()
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        ' A nonzero TextBox10 locks the whole grid and the header inputs.
        If Val(TextBox10.Text) <> 0 Then
            DataGridView1.ReadOnly = True
            TextBox2.Enabled = False
            TextBox6.Enabled = False
            TextBox8.Enabled = False
        Else
            DataGridView1.ReadOnly = False
            ' Once the grid is editable again, columns 0, 2, 3, 5 and 6 stay read-only, so only
            ' the remaining columns can be typed into.
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = True
            DataGridView1.Columns(3).ReadOnly = True
            DataGridView1.Columns(6).ReadOnly = True
            DataGridView1.Columns(5).ReadOnly = True
            TextBox8.Enabled = True
            TextBox2.Enabled = True
            TextBox6.Enabled = True
        End If
    End Sub

    Private Sub تعریفکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکالاToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Form_tarif_kala_a.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Uses the same test as closing, but failing it only shows the warning and stops the jump.
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Puts the smallest code for the current salmali into TextBox1, passed through Val. If
            ' the query throws, TextBox1 is left empty.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code) FROM  entegal_anbar_m" & "  where  salmali=" + "'" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            TextBox1.Clear()
        End Try

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Same as the first-record jump but with max, so TextBox1 gets the largest code for
            ' the current salmali.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code) FROM  entegal_anbar_m" & "  where  salmali=" + "'" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            TextBox1.Clear()
        End Try
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub
End Class
