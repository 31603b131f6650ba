' Browses, opens and deletes numbered records in table daryaft1kh that have Noe=3 and code_dy='1'.
' Every query is also limited to the fiscal year id_salmali and the context fields code_a,
' code_sh, code_b and code_da. TextBoxX1 holds the record number code_d, and DgShowKoli is the
' single loader that turns that number into screen contents. The four navigation buttons each
' compute a new number with a min or max query, write it into TextBoxX1 and then call DgShowKoli.
' They refuse to move while t2 is non-zero and t4 is zero. Deletion removes the record and
' releases the daryaft2 rows linked to it.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Kh_AsnadNekol
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Loads the record whose code_d equals the number in TextBoxX1, or resets the screen when no
    ''' record matches. Val turns an empty box into 0, so an empty box looks up code_d 0.
    ''' </summary>
    Private Sub DgShowKoli()
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("select * from daryaft1kh where    Noe=3 and   code_d='" & Val(TextBoxX1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & "1" & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX2.Text = dt.Rows(0).Item("date").ToString.Trim
            t3.Text = dt.Rows(0).Item("sharh").ToString.Trim
            t4.Text = dt.Rows(0).Item("sanad").ToString.Trim
            ' The five receiver codes come from the first row and are kept in form-level fields,
            ' so later code can use them after this method returns.
            code_gb = Val(dt.Rows(0).Item("code_g_daryaftkonande").ToString.Trim)
            code_kb = Val(dt.Rows(0).Item("code_k_daryaftkonande").ToString.Trim)
            code_mb = Val(dt.Rows(0).Item("code_m_daryaftkonande").ToString.Trim)
            code_tb = Val(dt.Rows(0).Item("code_t_daryaftkonande").ToString.Trim)
            code_t2b = Val(dt.Rows(0).Item("code_t2_daryaftkonande").ToString.Trim)
            ' Called directly with no sender or event arguments, and only when a record was found.
            ButtonX1_Click(Nothing, Nothing)
        Else
            ' With no match, the date falls back to date_roze and the grid is unbound. This leaves
            ' the number free for a new entry.
            TextBoxX2.Text = date_roze
            t3.Text = ""
            t4.Text = ""
            DataGridView1.DataSource = Nothing
            t1.Clear()
            t2.Clear()
        End If
    End Sub
    Private Sub TextBoxX1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX1.KeyPress
        ' When the whole text is selected and a digit is typed, the old number is cleared first,
        ' so the digit replaces the number instead of being added to it.
        If Trim(TextBoxX1.SelectedText) = Trim(TextBoxX1.Text) And IsNumeric(e.KeyChar) = True Then
            TextBoxX1.Clear()
        End If
        If IsNumeric(e.KeyChar) = False And e.KeyChar <> vbBack Then
            e.KeyChar = ChrW(0) 'this clears the event for end user entries
        End If
    End Sub
    ''' <summary>
    ''' Reloads on every key release, including arrows and Enter. The screen therefore always
    ''' matches the number currently in the box.
    ''' </summary>
    Private Sub TextBoxX1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyUp
        DgShowKoli()
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try
        Catch ex As Exception
        End Try
        ' The guard is the same in all four navigation handlers. If t2 holds a value but t4, which
        ' is filled from the sanad column, is zero or empty, the user is told the form is not
        ' registered and the number stays unchanged.
        If Val(t2.Text) <> 0 And Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Jumps to the highest code_d in the current context. For numbers 3, 5 and 9 it shows
            ' 9. If the query fails, the catch empties the box.
            TextBoxX1.Text = Val(objDbfunctions.FunQry("SELECT max(code_d) FROM  daryaft1kh  where    Noe=3 and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='1'  ", ClsFunction.DataType.Int16).ToString)
            DgShowKoli()
        Catch ex As Exception
            TextBoxX1.Clear()
        End Try
    End Sub
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
        Catch ex As Exception
        End Try
        If Val(t2.Text) <> 0 And Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Next record: this takes the smallest code_d above the current one. With 3, 5, 9 and
            ' current 5, it gives 9.
            TextBoxX1.Text = Val(objDbfunctions.FunQry("SELECT min(code_d) FROM  daryaft1kh  where   Noe=3 and  code_d>'" & Val(TextBoxX1.Text) & "' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='1'  ", ClsFunction.DataType.Int16).ToString)

            DgShowKoli()
        Catch ex As Exception
            TextBoxX1.Clear()
        End Try
    End Sub
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
        Catch ex As Exception
        End Try
        If Val(t2.Text) <> 0 And Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Previous record: this takes the largest code_d below the current one. With 3, 5, 9
            ' and current 5, it gives 3.
            TextBoxX1.Text = Val(objDbfunctions.FunQry("SELECT max(code_d) FROM  daryaft1kh  where   Noe=3 and  code_d<'" & Val(TextBoxX1.Text) & "' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='1'  ", ClsFunction.DataType.Int16).ToString)
            DgShowKoli()
        Catch ex As Exception
            TextBoxX1.Clear()
        End Try
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try
        Catch ex As Exception
        End Try
        If Val(t2.Text) <> 0 And Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Jumps to the lowest code_d in the current context. For 3, 5 and 9 it shows 3.
            TextBoxX1.Text = Val(objDbfunctions.FunQry("SELECT min(code_d) FROM  daryaft1kh  where   Noe=3 and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='1'  ", ClsFunction.DataType.Int16).ToString)
            DgShowKoli()
        Catch ex As Exception
            TextBoxX1.Clear()
        End Try
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Checks Enabled inside the handler, so the delete does nothing while the button is
        ' disabled, whatever raised the click.
        If ToolStripButton1.Enabled = False Then
            Exit Sub
        End If
        ' Deletion is allowed only while t4 is empty. Otherwise the else branch reports that the
        ' form is registered.
        If t4.Text = "" Then
            Dim sqlCommandDataAdapter1 As New SqlDataAdapter
            Dim ds As New DataSet
            sqlCommandDataAdapter1.SelectCommand = New SqlCommand
            sqlCommandDataAdapter1.SelectCommand.Connection = ClsFunction.setcon()
            sqlCommandDataAdapter1.SelectCommand.CommandText = "SELECT * FROM  daryaft1kh  where   Noe=3 and  code_d='" & Val(TextBoxX1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & "1" & "'  "
            sqlCommandDataAdapter1.SelectCommand.CommandType = CommandType.Text
            ' The existence check fills a DataSet table named factor_forosh1, and the row count
            ' below reads that same name back.
            sqlCommandDataAdapter1.Fill(ds, "factor_forosh1")
            If ds.Tables("factor_forosh1").Rows.Count > 0 Then

                ' The record is deleted only when the user confirms with Yes.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBoxX1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim sqlCommand1 As New SqlCommand
                    ' ExecuteNonQuery needs an open connection, so both commands depend on setcon
                    ' returning one that is already open.
                    sqlCommand1.Connection = ClsFunction.setcon()
                    sqlCommand1.CommandText = " delete from daryaft1kh where  Noe=3 and   code_d='" & Val(TextBoxX1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & "1" & "'  "
                    sqlCommand1.CommandType = CommandType.Text
                    ' Removes the daryaft1kh rows first. The same command object is then reused
                    ' for the daryaft2 update.
                    sqlCommand1.ExecuteNonQuery()
                    ' Sets IdNe to 0 on the daryaft2 rows that pointed to this number, which
                    ' detaches them from the deleted record. This update filters on code_dy='0',
                    ' not '1'.
                    sqlCommand1.CommandText = " update   daryaft2  set IdNe=0 where IdNe='" & Val(TextBoxX1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & "0" & "'  "
                    sqlCommand1.CommandType = CommandType.Text
                    sqlCommand1.ExecuteNonQuery()
                    ' Clears the number before Reset runs.
                    TextBoxX1.Text = ""
                    Reset()
                End If
            Else

                ' The number has no record in this context, so there is nothing to delete.
                Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            ds = Nothing
        Else

            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
    End Sub
    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        ' Enter moves focus to the date box. The number has already been loaded by the key-up
        ' handler.
        If e.KeyCode = Keys.Enter Then
            TextBoxX2.Focus()
        End If
    End Sub
End Class
