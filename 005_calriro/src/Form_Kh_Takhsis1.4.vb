' Lets the user browse, edit and total allocation records: headers are numbered by code_d in
' Takhsis1, and their lines are summed from Takhsis2 into t5 and t6. Every query is limited to the
' same set_data keys (code_a, code_sh, code_b, code_da, code_dy and id_salmali), so navigation
' stays inside the current selection. t4 acts as the saved flag: a non-zero value locks the grid
' and enables browsing, while a blank or zero value opens the grid for editing, and set_sabt
' applies that split to the toolbar and inputs. Grid events filter keystrokes by column, recompute
' totals after amount edits, open lookup dialogs on F1, and call insert1 when Enter is pressed in
' column 5 of the last row. Option Compare Text makes string comparisons in this class
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports calriro.modPublic

Partial Public Class Form_Kh_Takhsis1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the Enter branch of DataGridView1_KeyDown uses j, where it is reset to -1 together with
    ''' k.
    ''' </summary>
    Public j As Integer
    ''' <summary>
    ''' Records whether the current cell is on the last grid row: 0 means it is, 1 means it is not.
    ''' CellEndEdit and the Enter key set it.
    ''' </summary>
    Public i As Integer

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach Click handlers to these buttons. set_sabt
    ''' enables and disables them as one group.
    ''' </summary>
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Moves to the previous record, which is the largest code_d below the current one within the
    ''' set_data scope. For example, with codes 3, 7 and 12 and t1 = "7", t1 becomes "3". When no
    ''' lower code exists, MAX returns NULL and t1 is left unchanged.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            ' Commits any pending cell edit before moving. If the commit fails, the failure is
            ' ignored so navigation can still run.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        ' Navigation is allowed only when the record is saved (t4 is not blank) or when no number
        ' has been typed into t1. An unsaved number shows the message instead.
        If (Trim(t4.Text) <> "" Or Trim(t1.Text) = "") Then
            Dim da As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = ClsFunction.setcon()
            If Trim(t1.Text) = "" Then
                da.SelectCommand.CommandText = "SELECT max(code_d) FROM  Takhsis1  where  code_d < @code_d and code_a=@code_a " & _
                                               " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da " & _
                                               " and code_dy=@code_dy    and salmali=@salmali"
                ' With t1 blank there is no current number, so the upper bound comes from
                ' max_code(). The result is the largest code_d below that value.
                da.SelectCommand.Parameters.AddWithValue("@code_d", max_code() & "")
            Else
                da.SelectCommand.CommandText = "SELECT max(code_d) FROM  Takhsis1  where  code_d < @code_d and salmali=@salmali " & _
                                               " and code_a=@code_a  and code_sh=@code_sh" & _
                                               " and code_b=@code_b and code_da=@code_da" & _
                                               " and code_dy=@code_dy  "
                ' Val turns the text into a number. Non-numeric text becomes 0, which no code_d is
                ' below, so t1 stays as it is.
                da.SelectCommand.Parameters.AddWithValue("@code_d", Val(t1.Text) & "")
            End If
            da.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a & "")
            da.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
            da.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b & "")
            da.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da & "")
            da.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
            da.SelectCommand.Parameters.AddWithValue("@salmali", set_data.id_salmali & "")
            da.SelectCommand.CommandType = CommandType.Text
            ' An aggregate without GROUP BY always returns exactly one row, so Rows(0) is safe to
            ' read. Its value is NULL when nothing matched.
            da.Fill(ds, "factor_forosh1")
            If Not IsDBNull(ds.Tables("factor_forosh1").Rows(0).Item(0)) Then
                t1.Text = ds.Tables("factor_forosh1").Rows(0).Item(0)
            End If
            ds = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام",
                        MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Moves to the next record, which is the smallest code_d above Val(t1) in the same scope. A
    ''' blank t1 gives 0, so the move lands on the first record. With codes 3, 7 and 12, "7" becomes
    ''' "12"; from "12", MIN is NULL and t1 is kept.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If (Trim(t4.Text) <> "" Or Trim(t1.Text) = "") Then
            Dim da As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = ClsFunction.setcon()
            da.SelectCommand.CommandText = "SELECT min(code_d)  FROM  Takhsis1  where  code_d > @code_d " & _
                                           " and code_a=@code_a " & _
                                           " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da" & _
                                           " and code_dy=@code_dy   and salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@code_d", Val(t1.Text) & "")
            da.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a & "")
            da.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
            da.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b & "")
            da.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da & "")
            da.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
            da.SelectCommand.Parameters.AddWithValue("@salmali", set_data.id_salmali & "")
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_forosh1")
            If Not IsDBNull(ds.Tables("factor_forosh1").Rows(0).Item(0)) Then
                t1.Text = ds.Tables("factor_forosh1").Rows(0).Item(0)
            End If
            ds = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام",
                        MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the highest code_d in the current scope. It uses the same guard as the other
    ''' navigation buttons: the empty Then branch lets the code fall through, and only the Else
    ''' branch shows the message and returns.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If (Trim(t4.Text) <> "" Or Trim(t1.Text) = "") Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام",
                        MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        ' If the lookup or the Int16 conversion throws, the error is swallowed and t1 keeps its
        ' old value.
        Try
            t1.Text = Val(objDbfunctions.FunQry("SELECT max(code_d) FROM  Takhsis1  where  salmali='" & set_data.id_salmali & "' " & _
                                      " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & _
                                      " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                      " and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Switches the form between saved and editing states, based on Val(t4). A saved record locks
    ''' the grid and the inputs t2, t7 and t3, turns Save and ToolStripButton4 off, and turns
    ''' navigation on. An unsaved record unlocks the grid and the inputs.
    ''' </summary>
    Public Sub set_sabt()
        Try
            If (Val(t4.Text) <> 0) Then
                DataGridView1.ReadOnly = True
                t2.Enabled = False
                t7.Enabled = False
                t3.Enabled = False
                t1.Enabled = True
                ToolStripButton5.Enabled = True
                ToolStripButton6.Enabled = True
                ToolStripButton8.Enabled = True
                ToolStripButton7.Enabled = True
                SaveToolStripButton.Enabled = False
                ToolStripButton1.Enabled = True
                NewToolStripButton.Enabled = True
                ToolStripButton4.Enabled = False
                ToolStripButton9.Enabled = True
            Else
                DataGridView1.ReadOnly = False
                ToolStripButton4.Enabled = True
                ' Grid rows that are not yet saved disable navigation and New, so the user cannot
                ' leave the entered lines. An empty grid leaves browsing available.
                If (DataGridView1.Rows.Count > 0) Then
                    t1.Enabled = False
                    ToolStripButton5.Enabled = False
                    ToolStripButton6.Enabled = False
                    ToolStripButton8.Enabled = False
                    ToolStripButton7.Enabled = False
                    SaveToolStripButton.Enabled = True
                    ToolStripButton1.Enabled = True
                    NewToolStripButton.Enabled = False
                Else
                    t1.Enabled = True
                    ToolStripButton5.Enabled = True
                    ToolStripButton6.Enabled = True
                    ToolStripButton8.Enabled = True
                    ToolStripButton7.Enabled = True
                    SaveToolStripButton.Enabled = True
                    ToolStripButton1.Enabled = True
                    NewToolStripButton.Enabled = True
                End If
                ' This overrides both branches above, so ToolStripButton1 always ends disabled in
                ' editing state.
                ToolStripButton1.Enabled = False
                t2.Enabled = True
                t7.Enabled = True
                t3.Enabled = True
                ToolStripButton9.Enabled = False
                ' Columns 0 to 4 are made read-only at column level. CellEnter then adjusts
                ' read-only per cell for the row being entered. The surrounding Try swallows
                ' errors, such as a grid with fewer than five columns.
                DataGridView1.Columns(0).ReadOnly = True
                DataGridView1.Columns(1).ReadOnly = True
                DataGridView1.Columns(2).ReadOnly = True
                DataGridView1.Columns(3).ReadOnly = True
                DataGridView1.Columns(4).ReadOnly = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows a zero as blank. Val("") is also 0, so the Val(t4) checks treat both the same, and the
    ''' Trim(t4) &lt;&gt; "" guards see a zero as unsaved.
    ''' </summary>
    Private Sub t4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        If Trim(t4.Text) = "0" Then
            t4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Highlights the selection in light sky blue on click. CellEndEdit and the Enter key reset it
    ''' to white.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
    End Sub

    ''' <summary>
    ''' On entering a cell, it first tries to unlock that cell. In editing state it then locks
    ''' columns 0 to 3 of the current row and opens columns 5 and 6. In saved state it locks the
    ''' whole row. Errors, such as a missing CurrentRow, are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            DataGridView1.CurrentCell.ReadOnly = False
        Catch ex As Exception

        End Try
        Try
            If Val(t4.Text) = 0 Then
                DataGridView1.ReadOnly = False
                DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                DataGridView1.CurrentRow.Cells(3).ReadOnly = True
                DataGridView1.CurrentRow.Cells(5).ReadOnly = False
                DataGridView1.CurrentRow.Cells(6).ReadOnly = False
                DataGridView1.CurrentRow.Cells(0).ReadOnly = True
            Else
                DataGridView1.CurrentRow.ReadOnly = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub test_code_hasab_1()

    End Sub

    Private Sub test_code_hasab_2()

    End Sub

    ''' <summary>
    ''' After each edit, sabt2 runs before and after the checks. Columns 1 and 2 go to their test
    ''' routines. Column 5 records its position in m and k. Editing column 4 or 5 re-reads the
    ''' totals.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        sabt2()
        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
            test_code_hasab_1()
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 2 Then
            test_code_hasab_2()
        End If
        If (DataGridView1.CurrentCell.ColumnIndex = 5 And Val(t4.Text) = 0) Then
            m = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        If (DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1) Then
            i = 0
        Else : i = 1
        End If
        ' This checks that an amount was entered. If column 5 and column 4 both read as 0 (for
        ' example "0" and a blank), the error is shown, but the edit is not cancelled.
        If (DataGridView1.CurrentCell.ColumnIndex = 5 And Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) = 0 And Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) = 0) Then
            m = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا مبلغ  را  وارد نمایید ", "خطا",
                        MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        sabt2()
        If DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 4 Then
            Dim dt As New DataTable
            ' Sums mab1 into t5 and mab2 into t6 across every line of the current code_d. For
            ' example, lines with mab1 of 100 and 250 give t5 = "350".
            dt = objDbfunctions.FunQry(" SELECT  sum(mab1),sum(mab2)  FROM        Takhsis2 where code_d='" & Val(t1.Text) & "' and salmali='" & set_data.id_salmali & "' " & _
                                        " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & _
                                        " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                        " and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' SUM without GROUP BY returns one row even when no line matches. Its NULLs become ""
            ' through ToString, and Val turns that into 0, so t5 and t6 show 0.
            If dt.Rows.Count > 0 Then
                t5.Clear()
                t5.Text = Val(dt.Rows(0).Item(0).ToString)
                t6.Clear()
                t6.Text = Val(dt.Rows(0).Item(1).ToString)
            Else
                t6.Clear()
                t5.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs when a typed value cannot be stored in the cell's type. It warns that input must be
    ''' numeric, except in column 1, and then cancels the edit so the old value comes back.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Dim name As String = DataGridView1.CurrentCell.Value.ToString
            Dim column_num As String = DataGridView1.CurrentCell.ColumnIndex
            If DataGridView1.CurrentCell.ColumnIndex <> 1 Then
                Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام",
                            MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
        End Try
        Try
            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' KeyPress filter for the cell editor. In columns 1, 2, 4 and 5 it allows only digits, Enter
    ''' (13) and Backspace (8). Column 3 also allows "/". Setting Handled drops any other key.
    ''' </summary>
    Private Sub validatecell(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If DataGridView1.CurrentCell.ColumnIndex = 1 Or DataGridView1.CurrentCell.ColumnIndex = 2 _
        Or DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 4 Then
            If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 3 Then
            If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso e.KeyChar <> "/" Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The grid reuses one editing control across cells, so the filter is removed before it is
    ''' added. This keeps a single subscription. Each RemoveHandler drops only one subscription, so
    ''' calling it twice also clears a doubled one. In other columns the filter is detached so it
    ''' does not follow the reused control there.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        If DataGridView1.CurrentCell.ColumnIndex = 1 Or DataGridView1.CurrentCell.ColumnIndex = 2 _
       Or DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 4 Then
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            AddHandler e.Control.KeyPress, AddressOf validatecell
        Else
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
        End If
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            ' Does nothing when the grid is empty or the current cell is not selected. If
            ' CurrentCell is Nothing, the check throws and the handler returns.
            If (DataGridView1.Rows.Count < 1) Or DataGridView1.CurrentCell.Selected = False Then Return

        Catch ex As Exception
            Return
        End Try
        ' F1 in column 2 while editing, when column 1 contains either "607002" or "608002", opens
        ' the linked lookup dialog. Its filter is built from columns 8 to 12: row values 1, 2, 3,
        ' 4 and 5 give " and (code_g='1' and code_k='2' and  code_m='3' and  code_t='4' and
        ' code_t2='5' ) ". noe is set before the modal dialog and reset to 0 after it closes.
        If e.KeyCode = Keys.F1 AndAlso Val(t4.Text) = 0 AndAlso
                DataGridView1.CurrentCell.ColumnIndex = 2 _
                AndAlso (InStr(Convert.ToString(DataGridView1.CurrentRow.Cells(1).Value).Trim, "607002") > 0 Or InStr(Convert.ToString(DataGridView1.CurrentRow.Cells(1).Value).Trim, "608002") > 0) Then
            Form_entakhab_hasab_vabasteMarkazHazine3.noe = 2000
            Form_entakhab_hasab_vabasteMarkazHazine3.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "'" & _
                                                                                " and  code_m='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & "'" & _
                                                                                " and code_t2='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) & "' ) "

            Form_entakhab_hasab_vabasteMarkazHazine3.ShowDialog()
            Form_entakhab_hasab_vabasteMarkazHazine3.noe = 0
        End If

        ' F1 in column 1 while editing clears Form_sanad_ha1a.s3 and opens the main lookup dialog
        ' with noe 2005. noe is reset to 0 once the dialog closes.
        If DataGridView1.CurrentCell.ColumnIndex = 1 And e.KeyCode = Keys.F1 And Val(t4.Text) = 0 Then
            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = 2005
            Form_entakhab_hasab_asli.ShowDialog()
            Form_entakhab_hasab_asli.noe = 0
        End If

        ' Enter resets k and j to -1 and recomputes i. It then repeats the column tests and the
        ' amount check from CellEndEdit, but here a missing amount returns early so insert1 is not
        ' reached.
        If e.KeyCode = Keys.Enter Then
            k = -1
            j = -1
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            If (DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1) Then
                i = 0
            Else : i = 1
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 1 And DataGridView1.CurrentCell.ReadOnly = False Then
                test_code_hasab_1()
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 2 And DataGridView1.CurrentCell.ReadOnly = False Then
                test_code_hasab_2()
            End If
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            If (DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1) Then
                i = 0
            Else : i = 1
            End If
            If (DataGridView1.CurrentCell.ColumnIndex = 5 And Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) = 0 And Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) = 0) Then
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "لطفا مبلغ را  وارد نمایید ", "خطا",
                            MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End If
            Try
                ' A new line is inserted only when Enter is pressed in column 5 of the last row.
                ' Handled stays False so the grid still processes the key itself. Failures in
                ' insert1 are swallowed.
                If (DataGridView1.CurrentCell.ColumnIndex = 5 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1) Then
                    e.Handled = False
                    insert1()
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class
