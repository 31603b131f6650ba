' Deletes and browses records in daramad1, each keyed by code_d and scoped by the six set_data
' fields (salmali, code_a, code_sh, code_b, code_da, code_dy). AddFormParameters supplies that
' shared key to every parameterized query, so one form number always maps to one scoped record
' set. Deletion clears the header row, its daramad2 lines, linked daramad_daramad rows and
' daramad2tarikhtagir rows, then reseeds daramad2's identity. Four toolbar buttons move t1.Text to
' the first, previous, next or last code_d in scope.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports calriro.ClsFunction
Partial Public Class Form_Kh_Daramad1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds the seven key parameters used by the WHERE clauses below; appending "" turns a Nothing
    ''' field into an empty string, so AddWithValue always receives a String.
    ''' </summary>
    Private Sub AddFormParameters(ByVal cmd As SqlCommand, ByVal code_d As String)
        cmd.Parameters.AddWithValue("@code_d", code_d & "")
        cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString & "")
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b & "")
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
    End Sub

    ''' <summary>
    ''' Runs only when the delete button is enabled and test_shabake passes; otherwise it shows a
    ''' message naming namekarbar and returns focus to t1.
    ''' </summary>
    Private Sub delelet()
        If ToolStripButton1.Enabled = False Then Exit Sub
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        ' Every grid row must pass chek_in_sandog(i, 2); the first failing row aborts the whole
        ' delete before anything is removed.
        If DataGridView1.Rows.Count > 0 Then
            Dim i As Integer = 0
            For i = 0 To DataGridView1.Rows.Count - 1
                If chek_in_sandog(i, 2) = False Then Exit Sub
            Next
        End If


        ' Deletion is attempted only while ControlSabt is empty; any other value leads to the
        ' message in the Else branch.
        If ControlSabt = "" Then
            Dim Adapter As New SqlDataAdapter, Ds As New DataSet
            Adapter.SelectCommand = New SqlCommand
            Adapter.SelectCommand.Connection = setcon()

            ' Confirms the header row exists in this scope before asking for confirmation, so a
            ' missing form number gets the "not found" message instead.
            Adapter.SelectCommand.CommandText = "SELECT * FROM  daramad1  where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            AddFormParameters(Adapter.SelectCommand, t1.Text)
            Adapter.SelectCommand.CommandType = CommandType.Text
            Adapter.Fill(Ds, "factor_forosh1")
            If Ds.Tables("factor_forosh1").Rows.Count > 0 Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" + t1.Text + "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    ' This runs before daramad2 is cleared because its subquery reads ids from
                    ' daramad2; reversing the order would leave the linked daramad_daramad rows
                    ' behind. The form number's quotes are doubled before being placed in the SQL
                    ' text.
                    objDbfunctions.funNonQry("delete from  daramad_daramad  where  id in ( select id from daramad2 where code_d='" + Replace(t1.Text, "'", "''") + "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "')  and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ")
                    Dim cmd As New SqlCommand
                    ' One command carries the key parameters for both deletes, so daramad1 and
                    ' daramad2 are cleared with identical criteria.
                    cmd.Connection = setcon()
                    AddFormParameters(cmd, t1.Text)
                    cmd.CommandText = " delete from daramad1 where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                    cmd.CommandType = System.Data.CommandType.Text
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = " delete from daramad2 where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                    cmd.CommandType = System.Data.CommandType.Text
                    cmd.ExecuteNonQuery()

                    ' Removes the daramad2tarikhtagir rows for the same scope, matching code_d
                    ' against the trimmed text of t1.
                    objDbfunctions.FunQry(" delete from daramad2tarikhtagir where  " & _
                                                                             " salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_d ='" & Replace(Trim(t1.Text), "'", "''") & "'    ", DataType.DataTable)
                    ' DBCC CHECKIDENT with RESEED sets daramad2's current identity to
                    ' max_id_daryaft(), so the next inserted row receives that value plus the
                    ' table's increment.
                    objDbfunctions.FunQry("DBCC CHECKIDENT (daramad2, RESEED, " & max_id_daryaft() & ")", DataType.DataTable)
                    ' Clearing t1 and calling reset leaves the form empty after a successful
                    ' delete.
                    t1.Text = ""
                    reset()
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " + t1.Text + " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            Ds = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + t1.Text + " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Routes the toolbar delete button to delelet, which holds all guards.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        delelet()
    End Sub

    ''' <summary>
    ''' Jumps to the lowest code_d in scope. EndEdit commits any pending grid edit, and an exception
    ''' from it is swallowed so navigation still proceeds.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        ' Navigation is allowed when ControlSabt is non-blank, t1 is blank or t17 is blank; only
        ' when ControlSabt is blank and both t1 and t17 hold text does it warn and stop.
        If Not Trim(ControlSabt) = "" Or Trim(t1.Text) = "" Or Trim(t17.Text) = "" Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + t1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Val converts the query result to a number before display; if FunQry throws, t1 is
            ' cleared instead.
            t1.Text = Val(objDbfunctions.FunQry("SELECT min(code_d) FROM  daramad1  where  salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.Int16).ToString)
        Catch ex As Exception
            t1.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Moves to the largest code_d below the current one; e.g. with codes 10, 12 and 20 and t1 =
    ''' "15", the result is 12.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If Not Trim(ControlSabt) = "" Or Trim(t1.Text) = "" Or Trim(t17.Text) = "" Then

            Dim Adapter As New SqlDataAdapter, Ds As New DataSet

            Adapter.SelectCommand = New SqlCommand
            Adapter.SelectCommand.Connection = setcon()
            ' With t1 blank, max_code() serves as the upper bound, so the search starts below that
            ' value rather than below an empty string.
            If Trim(t1.Text) = "" Then
                Adapter.SelectCommand.CommandText = "SELECT max(code_d) FROM  daramad1  where  code_d < @code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                AddFormParameters(Adapter.SelectCommand, CStr(max_code()))
            Else
                Adapter.SelectCommand.CommandText = "SELECT max(code_d) FROM  daramad1  where  code_d < @code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                AddFormParameters(Adapter.SelectCommand, t1.Text)
            End If
            Adapter.SelectCommand.CommandType = CommandType.Text
            Adapter.Fill(Ds, "factor_forosh1")
            ' MAX over no rows still returns one NULL row, so Rows(0) exists; a DBNull leaves t1
            ' unchanged, which keeps the user on the first record.
            If IsDBNull(Ds.Tables("factor_forosh1").Rows(0).Item(0)) = False Then
                t1.Text = Ds.Tables("factor_forosh1").Rows(0).Item(0)
            End If
            Ds = Nothing

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + t1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Moves to the smallest code_d above the current one; with codes 10, 12 and 20 and t1 = "12",
    ''' t1 becomes 20, and at 20 it stays put.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If Not Trim(ControlSabt) = "" Or Trim(t1.Text) = "" Or Trim(t17.Text) = "" Then
            Dim Adapter As New SqlDataAdapter, Ds As New DataSet
            Adapter.SelectCommand = New SqlCommand
            Adapter.SelectCommand.Connection = setcon()

            Adapter.SelectCommand.CommandText = "SELECT min(code_d)  FROM  daramad1  where  code_d > @code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            AddFormParameters(Adapter.SelectCommand, t1.Text)
            Adapter.SelectCommand.CommandType = CommandType.Text
            Adapter.Fill(Ds, "factor_forosh1")
            ' MIN likewise returns a single NULL row when nothing is higher, so the DBNull check
            ' keeps the current code.
            If IsDBNull(Ds.Tables("factor_forosh1").Rows(0).Item(0)) = False Then
                t1.Text = Ds.Tables("factor_forosh1").Rows(0).Item(0)
            End If
            Ds = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + t1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Jumps to the highest code_d in scope, using the same guard and EndEdit handling as the
    ''' first-record button.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If Not Trim(ControlSabt) = "" Or Trim(t1.Text) = "" Or Trim(t17.Text) = "" Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + t1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' On any exception from the query, t1 is cleared rather than left holding a stale
            ' code.
            t1.Text = Val(objDbfunctions.FunQry("SELECT max(code_d) FROM  daramad1  where   salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.Int16).ToString)
        Catch ex As Exception
            t1.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' set_sabt runs on every change; replacing "0" with "" raises TextChanged again, so set_sabt
    ''' then runs a second time with empty text.
    ''' </summary>
    Private Sub t4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        set_sabt()
        If Trim(t4.Text) = "0" Then t4.Text = ""
    End Sub
End Class
