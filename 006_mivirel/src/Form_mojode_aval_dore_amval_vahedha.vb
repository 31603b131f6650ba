' Edits the opening-period asset rows of one form in a grid. Each finished cell edit is cleaned
' up, checked and totalled, and then sabt2 runs. The key handlers move the Enter key across the
' columns and send function keys to the form's actions. When a check fails, the failing cell is
' stored in j and k, and the next Enter release in KeyUp moves the cursor back to it. A timer
' keeps the sum boxes up to date and enables or disables TextBox1, and del removes a whole form by
' the code in TextBox1. Most queries place shartsalmalideh directly before their first column
' test, so it must be empty or end in a connective such as "and".
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Partial Public Class Form_mojode_aval_dore_amval_vahedha
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' TextBox5 and TextBox4 show the sums of tadad and mablag_k that the timer fills in. A nonzero
    ''' value in TextBox10 blocks deletion, and TextBox1 holds the form code that every per-form
    ''' query filters on.
    ''' </summary>
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox22 is compared, after trimming, with TextBox1. The timer refreshes and del deletes
    ''' only when the two match.
    ''' </summary>
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    Dim con As SqlConnection
    ''' <summary>
    ''' This text is concatenated just before the first column test of most WHERE clauses, with no
    ''' separator, so an empty value or a condition ending in "and" is required for the SQL to
    ''' parse.
    ''' </summary>
    Dim shartsalmalideh As String
    Dim namekarbar As String
    ''' <summary>
    ''' i is set to 0 when the current row is the grid's last row and to 1 otherwise. It is set
    ''' before Enter moves the grid, so KeyUp can tell whether the cursor already went down one row.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' j and k hold the row and column of a cell that failed a check. KeyUp moves the cursor back
    ''' to that cell whenever j is not negative, then resets j to -1.
    ''' </summary>
    Dim j As Integer
    Dim k As Integer
    ''' <summary>The asset number (column 3) as it was before the cell's edit began.</summary>
    Dim sh_amval_ghabl As Object

    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        ' The value is captured only for column 3, so a duplicate asset number found in
        ' CellEndEdit can be put back. Edits to other columns leave the saved value untouched.
        If e.ColumnIndex = 3 Then sh_amval_ghabl = DataGridView1.Rows(e.RowIndex).Cells(3).Value
    End Sub

    ''' <summary>
    ''' Runs the column-specific steps for the cell that just left edit mode. It first normalises
    ''' the value, then validates it, then recomputes column 11 from columns 10 and 9, and finally
    ''' calls sabt2. Each failed check records j and k so the next Enter release returns to the bad
    ''' cell.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

        If _
            DataGridView1.CurrentCell.ColumnIndex = 5 _
        Or DataGridView1.CurrentCell.ColumnIndex = 4 Then

            Try

                ' Columns 4 and 5 keep only non-negative numbers, for example "-12.5" becomes 12.5
                ' and "abc" becomes 0. The Catch ignores a cell whose value is Nothing, because
                ' ToString then throws.
                DataGridView1.CurrentCell.Value = Math.Abs(Val(DataGridView1.CurrentCell.Value.ToString()))

            Catch ex As Exception

            End Try
        End If
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

        ' This is computed here because the grid has not yet moved the cursor for the Enter key
        ' that may have ended this edit.
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else
            i = 1
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
            test_code_kala()
        End If
        ' An empty or zero asset number is reported only when sabt_asnad has a row with
        ' ShAmval='1'. Without such a row, column 3 may stay zero.
        If DataGridView1.CurrentCell.ColumnIndex = 3 And Val(Convert.ToString(DataGridView1.CurrentRow.Cells(3).Value)) = 0 Then
            Dim dtmoin As New DataTable
            dtmoin = objDbfunctions.FunQry("SELECT *  FROM   sabt_asnad where ShAmval='1' ", ClsFunction.DataType.DataTable)

            If dtmoin.Rows.Count > 0 Then

                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex

                Pmsgbox.ShowMessage(1, "لطفا شماره اموال را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            End If
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 3 And Val(Convert.ToString(DataGridView1.CurrentRow.Cells(3).Value)) > 0 Then
            Dim dtmoin As New DataTable
            Dim dtmoin1 As New DataTable
            Dim dtmoin2 As New DataTable
            ' When sabt_asnad has a row with VabasteShAmval='1', the uniqueness check is limited
            ' to the code in column 12. Otherwise the number must be unique across the whole
            ' table. Both branches search this form's table and the sh_amval table.
            dtmoin2 = objDbfunctions.FunQry("SELECT VabasteShAmval FROM   sabt_asnad  where VabasteShAmval='1' ", ClsFunction.DataType.DataTable)

            If dtmoin2.Rows.Count > 0 Then
                dtmoin1 = objDbfunctions.FunQry(" select * from mojode_aval_dore_amval_vahedha where " & shartsalmalideh & " sh_amval=" & Val(DataGridView1.CurrentCell.Value.ToString()) & " and  code_k_g='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString()) & "'   ", ClsFunction.DataType.DataTable)

                dtmoin = objDbfunctions.FunQry(" select * from sh_amval where " & shartsalmalideh & "sh_amval=" & Val(DataGridView1.CurrentCell.Value.ToString()) & "  and  code_g_k='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString()) & "'   ", ClsFunction.DataType.DataTable)
            Else
                dtmoin1 = objDbfunctions.FunQry(" select * from mojode_aval_dore_amval_vahedha where " & shartsalmalideh & " sh_amval=" & Val(DataGridView1.CurrentCell.Value.ToString()) & "   ", ClsFunction.DataType.DataTable)

                dtmoin = objDbfunctions.FunQry(" select * from sh_amval where " & shartsalmalideh & " sh_amval=" & Val(DataGridView1.CurrentCell.Value.ToString()) & "   ", ClsFunction.DataType.DataTable)

            End If


            ' A match in either table counts as a duplicate. The cell is then reset to the number
            ' captured in CellBeginEdit, or to 0 if none was captured.
            If dtmoin.Rows.Count > 0 Or dtmoin1.Rows.Count > 0 Then

                Pmsgbox.ShowMessage(1, "شماره اموال تکراری می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.DataGridView1.CancelEdit()
                ' The edit has already ended, so the number it began with is put back.
                DataGridView1.CurrentCell.Value = If(sh_amval_ghabl, 0)

                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex


            End If
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 4 Then

            ' Column 4 and column 6 each trigger their own lookup, code_hasab_m and code_hasab_t
            ' respectively.
            code_hasab_m()

        End If
        If DataGridView1.CurrentCell.ColumnIndex = 6 Then

            code_hasab_t()

        End If
        ' A zero in column 10 only shows a message and marks the cell. The value is kept, so the
        ' row still computes a zero total.
        If DataGridView1.CurrentCell.ColumnIndex = 10 And Val(Convert.ToString(DataGridView1.CurrentRow.Cells(10).Value)) = 0 Then


            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex


            Pmsgbox.ShowMessage(1, "لطفا مبلغ واحد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)



        End If
        Try
            ' The limit allows eleven digits before the point, for example 123456789012 is
            ' rejected and reset to 0. Because the current cell is column 10 here, both
            ' assignments clear the same cell. The Catch covers a Nothing value.
            If DataGridView1.CurrentCell.ColumnIndex = 10 And Val(DataGridView1.CurrentCell.Value.ToString()) > 99999999999.99 Then


                Pmsgbox.ShowMessage(1, " مبلغ وارده بیشتر از یازده رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(10).Value = 0

                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex


            End If
        Catch ex As Exception

        End Try
        Try
            ' Column 9 allows seven digits before the point, for example 12345678 is rejected and
            ' reset to 0, in the same way as column 10.
            If DataGridView1.CurrentCell.ColumnIndex = 9 And Val(DataGridView1.CurrentCell.Value.ToString()) > 9999999.99 Then


                Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(9).Value = 0

                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex


            End If
        Catch ex As Exception

        End Try
        ' Both factors are rounded to two places, and the product is then rounded to a whole
        ' number with Math.Round's default round-half-to-even. For example 0.5 × 5 = 2.5 gives 2,
        ' and 2.5 × 3 = 7.5 gives 8.
        DataGridView1.CurrentRow.Cells(11).Value = Math.Round((Math.Round((Val(Convert.ToString(DataGridView1.CurrentRow.Cells(10).Value))), 2) * Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(9).Value)), 2)))
        ' A total beyond twelve digits clears both the edited cell and column 11, so the row goes
        ' back to a zero total.
        If Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) > 999999999999 Then
            Pmsgbox.ShowMessage(1, "مبلغ کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentCell.Value = 0
            DataGridView1.CurrentRow.Cells(11).Value = 0


            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex

        End If
        sabt2()
    End Sub

    ''' <summary>
    ''' sabt2 runs on every key press before any key is examined. F1 opens a picker that depends on
    ''' the column: column 1 opens one of two item selectors, chosen by
    ''' ClsFunction.test_NomayeshKala, and columns 4 and 6 open the same account picker with noe set
    ''' to 1 or 2.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown


        sabt2()

        If DataGridView1.Rows.Count > 0 And Me.DataGridView1.ReadOnly = False Then

            If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 Then

                If Not (ClsFunction.test_NomayeshKala()) Then
                    Form_entakhab_goroh_kala_a.ShowDialog()
                Else
                    Form_entakhab_kala1.ShowDialog()

                End If


            End If
            If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 4 Then

                Form_entakhab_hasab_a.noe = 1

                Form_entakhab_hasab_a.ShowDialog()


            End If
            If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 6 Then

                Form_entakhab_hasab_a.noe = 2

                Form_entakhab_hasab_a.ShowDialog()

            End If

        End If

        If e.KeyCode = Keys.Enter Then

            If DataGridView1.Rows.Count > 0 Then

                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

                If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                    i = 0
                Else
                    i = 1
                End If
                ' A new row is added only from column 10 of the last row, and only when column 2
                ' is not blank and the row total is nonzero. After insert1, the cursor goes to
                ' column 0 of whatever is then the last row.
                If Me.DataGridView1.ReadOnly = False And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 10 _
                And Trim(Convert.ToString(DataGridView1.CurrentRow.Cells(2).Value)) <> "" _
                And Val(Convert.ToString(DataGridView1.CurrentRow.Cells(11).Value)) <> 0 Then


                    insert1()
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)

                End If

                If DataGridView1.CurrentCell.ColumnIndex = 1 Then
                    test_code_kala1()
                End If
                ' This total is the plain product with no rounding, unlike the rounded total that
                ' CellEndEdit writes.
                DataGridView1.CurrentRow.Cells(11).Value = Val(Convert.ToString(DataGridView1.CurrentRow.Cells(10).Value)) * Val(Convert.ToString(DataGridView1.CurrentRow.Cells(9).Value))
                If DataGridView1.CurrentCell.ColumnIndex = 3 And Val(Convert.ToString(DataGridView1.CurrentRow.Cells(3).Value)) = 0 Then
                    Dim dtsh_m As New DataTable
                    dtsh_m = objDbfunctions.FunQry("SELECT *  FROM   sabt_asnad where ShAmval='1' ", ClsFunction.DataType.DataTable)

                    If dtsh_m.Rows.Count > 0 Then

                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex

                        Pmsgbox.ShowMessage(1, "لطفا شماره اموال را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)



                    End If
                End If
                If DataGridView1.CurrentCell.ColumnIndex = 4 Then

                    code_hasab_m()

                End If
                If DataGridView1.CurrentCell.ColumnIndex = 6 Then

                    code_hasab_t()

                End If
                ' A zero total in column 10 marks the cell for KeyUp to return to, but shows no
                ' message.
                If DataGridView1.CurrentCell.ColumnIndex = 10 And Val(Convert.ToString(DataGridView1.CurrentRow.Cells(11).Value)) = 0 Then


                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex




                End If
            End If

            If e.KeyCode = Keys.F4 Then

                sabt()
            End If
            If e.KeyCode = Keys.F5 Then
                del()
            End If
            If e.KeyCode = Keys.F2 Then
                ne()
            End If
            If e.KeyCode = Keys.F8 Then
                b_sabt()
            End If
            If e.KeyCode = Keys.F6 Then
                print()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Corrects where the grid's own Enter handling left the cursor. On the last row, or on row 0,
    ''' Enter does not move down, so the cursor steps right. Otherwise the grid has already gone
    ''' down one row, so the code goes up one row and one column right. From column 10 it goes to
    ''' column 1 of the new row instead.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp

        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then


                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    ' The column limit of 11 keeps the cursor within columns 0 to 10, because
                    ' column 11 is computed and never entered by hand.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 11 Then


                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 11 Then


                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    ElseIf i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 11 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)
                    End If
                    ' These checks run in sequence, so columns 2, 5, 7 and 8 are never left as the
                    ' landing cell. For example, landing on 7 jumps to 10, and landing on 5 moves
                    ' on to 6.
                    If DataGridView1.CurrentCell.ColumnIndex = 5 Then


                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    End If

                    If DataGridView1.CurrentCell.ColumnIndex = 7 Then


                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 3)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 8 Then


                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    ' A cell recorded by a failed check overrides all the movement above, so the
                    ' user is sent back to fix it.
                    If j > -1 Then

                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

                        j = -1

                    End If

                End If
            End If
        Catch ex As Exception

        End Try


        ' The function-key shortcuts fire when the key is released, whatever cell is current: F4
        ' runs sabt, F5 runs del, F2 runs ne, F8 runs b_sabt and F6 runs print.
        If e.KeyCode = Keys.F4 Then

            sabt()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        If e.KeyCode = Keys.F2 Then
            ne()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If
        If e.KeyCode = Keys.F6 Then

            print()
        End If
    End Sub


    ''' <summary>
    ''' Does nothing unless TextBox1 and TextBox22 match after trimming. When they match, it
    ''' refreshes the totals, then enables TextBox1 only if TextBox10 is nonzero, TextBox1 is blank
    ''' or the grid has no rows. Any exception is swallowed, so a failed query leaves the previous
    ''' totals shown.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Try
            If Not (Trim(Me.TextBox1.Text) = Trim(TextBox22.Text)) Then

            Else

                ' A code of "-1" skips the totals query. Otherwise the filter text from
                ' Form_filter_MojodiavaldoreAmvalVahed.s is appended after the code test.
                If Not (Trim(Me.TextBox1.Text) = "-1") Then
                    Dim da As New SqlDataAdapter
                    Dim ds As New DataSet
                    da.SelectCommand = New SqlCommand
                    da.SelectCommand.Connection = Form_voroda.con

                    da.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  mojode_aval_dore_amval_vahedha where " & shartsalmalideh & " code=" & Val(TextBox1.Text) & "  " & Form_filter_MojodiavaldoreAmvalVahed.s

                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "factor_kh921")
                    ' SUM over no matching rows still returns one row of NULLs. Its ToString is
                    ' empty, so both boxes go blank.
                    If ds.Tables("factor_kh921").Rows.Count > 0 Then
                        TextBox5.Text = ds.Tables("factor_kh921").Rows(0).Item(0).ToString
                        TextBox4.Text = ds.Tables("factor_kh921").Rows(0).Item(1).ToString
                    End If

                    ds = Nothing
                End If
                If Val(TextBox10.Text) <> 0 Or Trim(Me.TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then
                    TextBox1.Enabled = True
                Else
                    TextBox1.Enabled = False
                End If

            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Deletes the incomplete rows of the current form: those with zero account codes, a zero or
    ''' null mablag_k, or an empty or null code_k. A zero sh_amval counts as incomplete only when
    ''' sabt_asnad has a ShAmval='1' row, which matches the CellEndEdit check. Form_voroda.con must
    ''' already be open, or ExecuteNonQuery throws.
    ''' </summary>
    Private Sub del_k()


        Dim cmddel As New SqlCommand
        cmddel.Connection = Form_voroda.con
        Dim dtmoin As New DataTable

        dtmoin = objDbfunctions.FunQry("SELECT *  FROM   sabt_asnad where ShAmval='1' ", ClsFunction.DataType.DataTable)
        If dtmoin.Rows.Count > 0 Then
            cmddel.CommandText = " delete from  mojode_aval_dore_amval_vahedha  where " & shartsalmalideh & " code=" & Val(Me.TextBox1.Text) & "  and (code_k_m=0 or code_k_t=0 or sh_amval=0 or mablag_k=0 or mablag_k is null or code_k='' or code_k is null)  "

        Else
            cmddel.CommandText = " delete from  mojode_aval_dore_amval_vahedha  where " & shartsalmalideh & " code=" & Val(Me.TextBox1.Text) & "  and (code_k_m=0 or code_k_t=0  or mablag_k=0 or mablag_k is null or code_k='' or code_k is null)  "
        End If

        cmddel.CommandType = CommandType.Text
        cmddel.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Deletion requires three things in order. TextBox1 must match TextBox22, otherwise a message
    ''' naming namekarbar is shown. TextBox10 must be zero. No asset of the form may appear in
    ''' entagal_amval2. It then confirms that the form has rows, asks the user, and deletes every
    ''' row with that code.
    ''' </summary>
    Private Sub del()

        If Not (Trim(Me.TextBox1.Text) = Trim(TextBox22.Text)) Then


            Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)



        Else

            If Val(TextBox10.Text) = 0 Then
                Dim dtadpmoin As New DataTable
                ' A nonzero sh_amval that appears in entagal_amval2 stops the whole deletion
                ' before any row is removed.
                dtadpmoin = objDbfunctions.FunQry(" select sh_amval from mojode_aval_dore_amval_vahedha where " & shartsalmalideh & " code=" & Val(TextBox1.Text) & "      and sh_amval<>'0' and  sh_amval in (select IdAmval from entagal_amval2) ", ClsFunction.DataType.DataTable)

                If dtadpmoin.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "از اموال فوق در انتقال اموال استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub

                End If
                Dim da As New SqlDataAdapter
                Dim ds As New DataSet
                da.SelectCommand = New SqlCommand
                da.SelectCommand.Connection = Form_voroda.con

                da.SelectCommand.CommandText = "SELECT * FROM  mojode_aval_dore_amval_vahedha  where " & shartsalmalideh & " code=" & Val(TextBox1.Text) & "   "

                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "factor_kh1")
                If ds.Tables("factor_kh1").Rows.Count > 0 Then
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & Me.TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then
                        Dim cmddel As New SqlCommand
                        cmddel.Connection = Form_voroda.con
                        cmddel.CommandText = " delete from mojode_aval_dore_amval_vahedha where " & shartsalmalideh & " code=" & Val(Me.TextBox1.Text) & "   "


                        cmddel.CommandType = CommandType.Text
                        cmddel.ExecuteNonQuery()
                        ' TextBox1 is cleared before ne() is called, so the form starts again from
                        ' a blank code.
                        TextBox1.Text = ""
                        ne()

                    End If
                Else

                    Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
                ds = Nothing


            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            End If
        End If
    End Sub

    ''' <summary>
    ''' The toolbar button ToolStripButton4 runs the same deletion as F5.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' The commas are removed and the number is formatted again with grouping and up to two
        ' decimals, for example "1234567.5" becomes "1,234,567.5". The caret is then moved to the
        ' end so typing continues after the last character. A result of "0" is cleared so the box
        ' shows blank instead of zero.
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,#.##")
        TextBox5.SelectionStart = Len(TextBox5.Text)
        If TextBox5.Text = "0" Then
            TextBox5.Clear()
        End If
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

        ' This box shows whole numbers only, because the pattern has no decimal places. For
        ' example 1234.6 is displayed as "1,235".
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
        If TextBox4.Text = "0" Then
            TextBox4.Clear()
        End If
    End Sub

    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged

    End Sub
End Class
