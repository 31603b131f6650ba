' Drives a data-entry form for records in darkhast1. Each record is identified by code_d and
' scoped by salmali and the code_a, code_sh, code_b, code_da and code_dy fields. The toolbar steps
' between saved numbers with MAX/MIN queries and writes the found number into t1. The t4 text box
' serves as the shared saved flag: a nonzero value locks the grid and navigation is allowed, while
' blank or zero means the grid rows can still be edited. Grid events restrict keystrokes and lock
' columns per row. F1 opens account pickers. Enter validates the amount column and appends a line
' through insert1, and editing that column refreshes the mab total in t5 from darkhast2.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Kh_Darkhast1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reset to -1, together with k, whenever Enter is pressed in the grid.
    ''' </summary>
    Public j As Integer
    ''' <summary>
    ''' Set by CellEndEdit and by the Enter key: 0 when the current cell is on the grid's last row,
    ''' 1 otherwise.
    ''' </summary>
    Public i As Integer

    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Jumps to the highest saved number in the current scope; set_sabt turns it and buttons 6, 7
    ''' and 8 on or off as a group.
    ''' </summary>
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Finds the largest code_d below the current one in the same scope, for example saved numbers
    ''' 10, 12 and 20 with t1 = 15 give 12.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Commits any pending cell edit first, so the grid's CellEndEdit work runs before t1
        ' changes; a failure here is ignored.
        Try : DataGridView1.EndEdit() : Catch ex As Exception : End Try
        ' Navigation is allowed only when the shown record is saved (t4 not blank) or no number is
        ' typed yet.
        If Trim(t4.Text) <> "" Or Trim(t1.Text) = "" Then

            Dim asel As New SqlDataAdapter
            Dim DS As New DataSet
            asel.SelectCommand = New SqlCommand
            asel.SelectCommand.Connection = ClsFunction.setcon
            If Trim(t1.Text) = "" Then
                asel.SelectCommand.CommandText = "SELECT max(code_d) FROM  darkhast1  where  code_d < @code_d" _
                    & " and code_a=@code_a " _
                    & " and code_sh=@code_sh" _
                    & " and code_b=@code_b" _
                    & " and code_da=@code_da" _
                    & " and code_dy=@code_dy   " _
                    & " and salmali=@salmali"
                ' With an empty t1 there is no current number, so the upper bound comes from
                ' max_code() instead.
                asel.SelectCommand.Parameters.AddWithValue("@code_d", CStr(max_code()))
            Else
                asel.SelectCommand.CommandText = "SELECT max(code_d) FROM  darkhast1  where  code_d < @code_d" _
                          & " and salmali=@salmali " _
                    & " and code_a=@code_a " _
                    & " and code_sh=@code_sh" _
                    & " and code_b=@code_b" _
                    & " and code_da=@code_da" _
                    & " and code_dy=@code_dy  "
                asel.SelectCommand.Parameters.AddWithValue("@code_d", CStr(Val(t1.Text)))
            End If
            ' If(x, "") turns a Nothing scope field into an empty string, so every parameter
            ' carries a value and the filter compares against ''.
            asel.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
            asel.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))

            asel.SelectCommand.CommandType = CommandType.Text
            asel.Fill(DS, "factor_forosh1")
            ' MAX over no matching rows still returns one row holding NULL, so t1 is left
            ' unchanged when no lower number exists.
            If Not IsDBNull(DS.Tables("factor_forosh1").Rows(0).Item(0)) Then
                t1.Text = DS.Tables("factor_forosh1").Rows(0).Item(0)

            End If

            DS = Nothing


        Else
            ' Reached when t1 holds a number but t4 is blank, meaning the typed number has not
            ' been saved.
            ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If


    End Sub

    ''' <summary>
    ''' Finds the smallest code_d above the current one in the same scope. With an empty t1, Val
    ''' gives 0, so the first positive number is found.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try : DataGridView1.EndEdit() : Catch ex As Exception : End Try
        If Trim(t4.Text) <> "" Or Trim(t1.Text) = "" Then
            Dim asel As New SqlDataAdapter
            Dim DS As New DataSet
            asel.SelectCommand = New SqlCommand
            asel.SelectCommand.Connection = ClsFunction.setcon

            asel.SelectCommand.CommandText = "SELECT min(code_d)  FROM  darkhast1  where  code_d > @code_d" _
                                               & "  and code_a=@code_a " _
                      & " and code_sh=@code_sh" _
                      & " and code_b=@code_b" _
                      & " and code_da=@code_da" _
                             & " and code_dy=@code_dy  " _
                                  & " and salmali=@salmali"
            asel.SelectCommand.Parameters.AddWithValue("@code_d", CStr(Val(t1.Text)))
            asel.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
            asel.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))

            asel.SelectCommand.CommandType = CommandType.Text
            asel.Fill(DS, "factor_forosh1")
            ' MIN over no rows yields NULL, so at the last record t1 keeps its value.
            If Not IsDBNull(DS.Tables("factor_forosh1").Rows(0).Item(0)) Then

                t1.Text = DS.Tables("factor_forosh1").Rows(0).Item(0)
            End If

            DS = Nothing
        Else
            ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If

    End Sub

    ''' <summary>
    ''' Moves to the highest code_d in the scope, under the same saved-or-empty guard as the other
    ''' navigation buttons.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try : DataGridView1.EndEdit() : Catch ex As Exception : End Try
        If Trim(t4.Text) <> "" Or Trim(t1.Text) = "" Then


        Else
            ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            Dim asel As New SqlDataAdapter
            Dim DS As New DataSet
            asel.SelectCommand = New SqlCommand
            asel.SelectCommand.Connection = ClsFunction.setcon
            asel.SelectCommand.CommandText = "SELECT max(code_d) FROM  darkhast1  where  salmali=@salmali " _
                                                & " and code_a=@code_a " _
                                                & " and code_sh=@code_sh" _
                                                & " and code_b=@code_b" _
                                                & " and code_da=@code_da" _
                                                & " and code_dy=@code_dy  "
            asel.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
            asel.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
            asel.SelectCommand.CommandType = CommandType.Text
            asel.Fill(DS, "darkhast1")
            ' When nothing matches, the NULL becomes "" through ToString and Val turns that into
            ' 0, so t1 shows 0. Any query error is swallowed by the Catch.
            t1.Text = Val(DS.Tables("darkhast1").Rows(0).Item(0).ToString())
            DS = Nothing

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Switches the form between its saved state (Val(t4) nonzero) and its editing state. When
    ''' editing, the number and navigation are locked only once the grid has rows, so a started
    ''' record cannot be left by navigating.
    ''' </summary>
    Sub set_sabt()
        Try
            If Val(t4.Text) <> 0 Then ' sabt shode
                DataGridView1.ReadOnly = True
                t2.Enabled = False : t3.Enabled = False : t1.Enabled = True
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

                ' Rows already entered for an unsaved number: t1 and navigation are locked and
                ' only saving is offered.
                If DataGridView1.Rows.Count > 0 Then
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
                ' Overrides the assignments in both inner branches, so ToolStripButton1 always
                ' ends disabled for an unsaved record.
                ToolStripButton1.Enabled = False
                t2.Enabled = True : t3.Enabled = True
                ToolStripButton9.Enabled = False
                ' Columns 0–4 stay read-only while editing; CellEnter applies the same rule again
                ' on each row entered.
                DataGridView1.Columns(0).ReadOnly = True
                DataGridView1.Columns(1).ReadOnly = True
                DataGridView1.Columns(2).ReadOnly = True
                DataGridView1.Columns(3).ReadOnly = True
                DataGridView1.Columns(4).ReadOnly = True
            End If

        Catch ex As Exception

        End Try

    End Sub


    Private Sub t4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        ' Shows a zero saved value as blank, so the Trim(t4.Text) <> "" checks in the navigation
        ' handlers treat 0 as unsaved.
        If Trim(t4.Text) = "0" Then
            t4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The first Try unlocks the entered cell. The second Try then re-applies the per-row rule: for
    ''' an unsaved record columns 0–4 are locked and 5–6 unlocked, and for a saved record the whole
    ''' row is locked. Errors, such as a missing current row, are ignored.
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
                DataGridView1.CurrentRow.Cells(4).ReadOnly = True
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
    ''' sabt2 runs both before and after the column-specific checks. When the amount column (6) is
    ''' edited, the total of mab for the current code_d and scope is reloaded into t5.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        sabt2()

        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
            test_code_hasab_1()
        End If

        If DataGridView1.CurrentCell.ColumnIndex = 2 Then
            test_code_hasab_2()
        End If
        ' Clears the highlight set by CellClick once editing ends.
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else
            i = 1
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 6 And Val(Convert.ToString(DataGridView1.CurrentRow.Cells(6).Value)) = 0 Then

        End If

        ' Records the edited amount cell's row in m and its column in k, but only while the record
        ' is unsaved.
        If DataGridView1.CurrentCell.ColumnIndex = 6 And Val(t4.Text) = 0 Then
            m = DataGridView1.CurrentCell.RowIndex : k = DataGridView1.CurrentCell.ColumnIndex
        End If

        sabt2()

        If DataGridView1.CurrentCell.ColumnIndex = 6 Then
            Dim DT As New DataTable
            Dim asel As New SqlDataAdapter
            asel.SelectCommand = New SqlCommand
            asel.SelectCommand.Connection = ClsFunction.setcon
            asel.SelectCommand.CommandText = " SELECT  sum(mab)  FROM        darkhast2 where code_d=@code_d and salmali=@salmali " & " and code_a=@code_a " _
                       & " and code_sh=@code_sh" _
                       & " and code_b=@code_b" _
                       & " and code_da=@code_da" _
                       & " and code_dy=@code_dy  "
            asel.SelectCommand.Parameters.AddWithValue("@code_d", CStr(Val(t1.Text)))
            asel.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
            asel.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
            asel.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
            asel.SelectCommand.CommandType = CommandType.Text
            asel.Fill(DT)
            ' An aggregate without GROUP BY always returns one row. An empty sum comes back as
            ' NULL, which Val turns into 0, so t5 shows 0.
            If DT.Rows.Count > 0 Then
                t5.Clear() : t5.Text = Val(DT.Rows(0).Item(0).ToString)
            Else
                t5.Clear()
            End If

        End If


    End Sub

    ''' <summary>
    ''' Warns about non-numeric input on every column except 1, then cancels the edit so the cell
    ''' returns to its previous value. If the current cell holds no value, ToString throws, so the
    ''' message is skipped, but the cancel in the second Try still runs.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Dim g As String = DataGridView1.CurrentCell.Value.ToString
            Dim g1 As String = DataGridView1.CurrentCell.ColumnIndex
            If DataGridView1.CurrentCell.ColumnIndex <> 1 Then
                ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception

        End Try

        Try

            DataGridView1.CancelEdit()


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' KeyPress filter attached by EditingControlShowing. In columns 1, 2 and 6 it keeps only
    ''' digits, Enter (13) and Backspace (8); setting e.Handled drops any other key before it
    ''' reaches the editing control.
    ''' </summary>
    Private Sub validatecell(ByVal sender As Object, ByVal e As KeyPressEventArgs)


        If DataGridView1.CurrentCell.ColumnIndex = 1 Or DataGridView1.CurrentCell.ColumnIndex = 2 Or DataGridView1.CurrentCell.ColumnIndex = 6 Then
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
    ''' The grid reuses its editing control across cells, so the handler is removed before it is
    ''' added. Without this, each edit would stack another subscription. Removing a handler that is
    ''' not attached does nothing, and other columns end up with no filter.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing

        If DataGridView1.CurrentCell.ColumnIndex = 1 Or DataGridView1.CurrentCell.ColumnIndex = 2 Or DataGridView1.CurrentCell.ColumnIndex = 6 Then
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            AddHandler e.Control.KeyPress, AddressOf validatecell
        Else
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
        End If


    End Sub

    ''' <summary>
    ''' Highlights selected rows after a click; CellEndEdit and Enter set the color back to white.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
    End Sub

    ''' <summary>
    ''' Handles F1 pickers and Enter in the grid. The early exit covers an empty grid, an unselected
    ''' cell and a missing current cell (the Catch).
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If DataGridView1.Rows.Count < 1 Or DataGridView1.CurrentCell.Selected = False Then
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try


        ' F1 in column 2 of an unsaved record opens the dependent picker, but only when column 1
        ' contains one of the two listed codes.
        If e.KeyCode = Keys.F1 And Val(t4.Text) = 0 And DataGridView1.CurrentCell.ColumnIndex = 2 And (InStr(Convert.ToString(DataGridView1.CurrentRow.Cells(1).Value).Trim, "607002") > 0 Or InStr(Convert.ToString(DataGridView1.CurrentRow.Cells(1).Value).Trim, "608002") > 0) Then

            Form_entakhab_hasab_vabasteMarkazHazine3.noe = 1000
            ' Builds the picker's filter from cells 8–12, each passed through Val so only the
            ' leading number is kept, for example a cell "12a" gives code_g='12'.
            Form_entakhab_hasab_vabasteMarkazHazine3.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and  code_m='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) & "' ) "
            Form_entakhab_hasab_vabasteMarkazHazine3.ShowDialog()
            ' noe is reset after the modal dialog closes, so the picker's mode is set only for
            ' this call.
            Form_entakhab_hasab_vabasteMarkazHazine3.noe = 0

        End If

        ' F1 in column 1 or in column 4 opens the same main picker in mode 1005 or 1006, after
        ' clearing Form_sanad_ha1a.s3.
        If DataGridView1.CurrentCell.ColumnIndex = 1 And e.KeyCode = Keys.F1 And Val(t4.Text) = 0 Then
            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = 1005

            Form_entakhab_hasab_asli.ShowDialog()
            Form_entakhab_hasab_asli.noe = 0
        End If

        If DataGridView1.CurrentCell.ColumnIndex = 4 And e.KeyCode = Keys.F1 And Val(t4.Text) = 0 Then

            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = 1006
            Form_entakhab_hasab_asli.ShowDialog()
            Form_entakhab_hasab_asli.noe = 0

        End If

        If e.KeyCode = Keys.Enter Then
            ' k and j are reset on every Enter; k is set again below only when the amount is
            ' missing.
            k = -1 : j = -1

            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White


            If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                i = 0
            Else
                i = 1
            End If

            If DataGridView1.CurrentCell.ColumnIndex = 1 And DataGridView1.CurrentCell.ReadOnly = False Then
                test_code_hasab_1()
            End If

            If DataGridView1.CurrentCell.ColumnIndex = 2 And DataGridView1.CurrentCell.ReadOnly = False Then
                test_code_hasab_2()
            End If
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

            If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                i = 0
            Else
                i = 1
            End If
            ' A zero or empty amount stops Enter: m and k record the cell's position and an error
            ' message asks for the amount.
            If DataGridView1.CurrentCell.ColumnIndex = 6 And Val(Convert.ToString(DataGridView1.CurrentRow.Cells(6).Value)) = 0 Then

                m = DataGridView1.CurrentCell.RowIndex : k = DataGridView1.CurrentCell.ColumnIndex
                ShowMessage(1, "لطفا مبلغ را  وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End If
            Try
                ' Enter on the amount cell of the last row calls insert1. Errors from it are
                ' shown to the user.
                If DataGridView1.CurrentCell.ColumnIndex = 6 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                    ' Leaves the key unhandled, so the grid still applies its normal Enter
                    ' movement after insert1.
                    e.Handled = False
                    insert1()

                End If
            Catch ex As Exception
                ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try

        End If
    End Sub


End Class
