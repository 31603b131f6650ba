' Runs an editable item-request grid: a code typed in column 3 is looked up in the kala table,
' quantity and unit price in columns 6 and 7 are checked, and column 8 gets their rounded product.
' After each edit, sabt2 runs and the sums of tadad and mab_k for the current request code are
' read back from Darkhastkharid into two text boxes. When a check fails, the fields j and k hold
' that cell's position, and the Enter key-up handler moves the current cell back to it. The field
' i records whether the edit was on the last grid row, which tells that handler whether to step
' back a row. CellEnter sets, cell by cell, which columns may be edited, based on matching
' g_anbar2 rows, TextBox10 and the item group's amval flag.
Partial Public Class Form_DarkhastKharid2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 0 when the edited cell is on the grid's last row and to 1 otherwise. KeyUp reads it
    ''' after Enter to choose between staying on the row and stepping back one row.
    ''' </summary>
    Public i As Integer
    ''' <summary>
    ''' Row index of the cell that failed a check, written just before an error message is shown.
    ''' KeyUp moves the current cell to row j, column k and then sets j to -1, which means nothing
    ''' is pending.
    ''' </summary>
    Public j As Integer
    ''' <summary>
    ''' Column index paired with j. It is written at the same places as j and read only together
    ''' with it in KeyUp.
    ''' </summary>
    Dim k As Integer
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue


            ' DisplayedRowCount guards against an empty grid, where CurrentCell and CurrentRow
            ' would be Nothing. Any exception that still occurs is swallowed by the empty Catch.
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                ' A click on column 0 selects the whole row, so that column works like a row
                ' header.
                If DataGridView1.CurrentCell.ColumnIndex = 0 Then
                    DataGridView1.CurrentRow.Selected = True
                End If
            End If
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                Call check_tadad()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs when an edit of column 3 ends. It returns True only when exactly one kala row matches.
    ''' On no match it clears the row and returns False. On several matches it clears the row and
    ''' opens Form_select_kalaa so the user can pick one.
    ''' </summary>
    Private Function test_code_kala() As Boolean
        Try
            Dim da = New SqlClient.SqlDataAdapter
            Dim ds = New DataSet
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' Only kala rows for the current codesalmali whose code1 is a groh_kala code with
            ' khadamat other than '1' are loaded. Codes outside those groups are therefore
            ' reported as not found.
            da.SelectCommand.CommandText = "SELECT * FROM kala where  ( salmali=@salmali) and code1 in ( select code from groh_kala where  salmali=@salmali  and (khadamat<>'1' )    ) "
            ' A Nothing codesalmali is sent as an empty string, because AddWithValue with Nothing
            ' would leave the parameter without a value.
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, String.Empty))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "kala")
            Dim i, satr, found, tedad As Integer
            found = 0
            tedad = 0
            For i = 0 To ds.Tables("kala").Rows.Count - 1
                ' The catalogue key is the two code parts joined after trimming. For example, item
                ' 0 "12" and item 1 "345" match a typed code "12345". tedad counts every match,
                ' because the same joined text can come from different splits such as "1" +
                ' "2345".
                If Trim(Trim(ds.Tables("kala").Rows(i).Item(0).ToString) & Trim(ds.Tables("kala").Rows(i).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) Then
                    found = 1
                    satr = i
                    tedad = tedad + 1
                End If
            Next
            ' When nothing matches, j and k are set before the message so that KeyUp returns the
            ' user to the rejected code cell. Columns 3, 4, 10, 11 and 12 are cleared so no part
            ' of an earlier item stays on the row.
            If found = 0 Then

                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
                Me.j = Me.DataGridView1.CurrentCell.RowIndex
                Me.k = Me.DataGridView1.CurrentCell.ColumnIndex
                Call ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentRow.Cells(3).Value = 0
                DataGridView1.CurrentRow.Cells(4).Value = ""
                DataGridView1.CurrentRow.Cells(12).Value = ""
                DataGridView1.CurrentRow.Cells(10).Value = 0
                DataGridView1.CurrentRow.Cells(11).Value = 0
                Return False
            Else
                If tedad = 1 Then
                    ' A unique match copies kala columns 2 and 3 into grid cells 4 and 12. The two
                    ' code parts, items 0 and 1, go into cells 10 and 11, and CellEnter later uses
                    ' cell 10 to look up the item's group.
                    DataGridView1.CurrentRow.Cells(4).Value = Trim(ds.Tables("kala").Rows(satr).Item(2).ToString)
                    DataGridView1.CurrentRow.Cells(12).Value = Trim(ds.Tables("kala").Rows(satr).Item(3).ToString)
                    DataGridView1.CurrentRow.Cells(10).Value = Trim(ds.Tables("kala").Rows(satr).Item(0).ToString)
                    DataGridView1.CurrentRow.Cells(11).Value = Trim(ds.Tables("kala").Rows(satr).Item(1).ToString)
                    Return True
                Else
                    ' The filter fragment for the selection dialog is built from Val of the typed
                    ' code. Val reads the leading digits, so "12345" gives " and code_k=12345 "
                    ' and "12a3" gives " and code_k=12 ".
                    Form_select_kalaa.s = " and code_k=" & Val(DataGridView1.CurrentRow.Cells(3).Value.ToString) & " "
                    Me.j = Me.DataGridView1.CurrentCell.RowIndex
                    Me.k = Me.DataGridView1.CurrentCell.ColumnIndex
                    test_code_kala = False
                    DataGridView1.CurrentRow.Cells(4).Value = ""
                    DataGridView1.CurrentRow.Cells(3).Value = 0
                    DataGridView1.CurrentRow.Cells(12).Value = ""
                    DataGridView1.CurrentRow.Cells(10).Value = 0
                    DataGridView1.CurrentRow.Cells(11).Value = 0
                    ' The row is cleared before the dialog opens, so the code column reads 0
                    ' unless the dialog writes a choice back.
                    Form_select_kalaa.ShowDialog()
                End If
            End If
            ds = Nothing
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Performs the same lookup as test_code_kala and is called from the Enter key handler. When
    ''' the typed code matches more than one row, it leaves the row as it is and opens no dialog.
    ''' </summary>
    Private Function test_code_kala1() As Boolean
        Try
            Dim da = New SqlClient.SqlDataAdapter
            Dim ds = New DataSet
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT * FROM kala where  ( salmali=@salmali) and code1 in ( select code from groh_kala where  salmali=@salmali  and (khadamat<>'1' )   ) "
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, String.Empty))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "kala")
            Dim i, satr, found, tedad As Integer
            found = 0
            tedad = 0
            For i = 0 To ds.Tables("kala").Rows.Count - 1
                If Trim(Trim(ds.Tables("kala").Rows(i).Item(0).ToString) & Trim(ds.Tables("kala").Rows(i).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) Then
                    found = 1
                    satr = i
                    tedad = tedad + 1
                End If
            Next
            If found = 0 Then

                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
                Me.j = Me.DataGridView1.CurrentCell.RowIndex
                Me.k = Me.DataGridView1.CurrentCell.ColumnIndex
                Call ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentRow.Cells(3).Value = 0
                DataGridView1.CurrentRow.Cells(4).Value = ""
                DataGridView1.CurrentRow.Cells(12).Value = ""
                DataGridView1.CurrentRow.Cells(10).Value = 0
                DataGridView1.CurrentRow.Cells(11).Value = 0
                Return False
            Else
                If tedad = 1 Then
                    DataGridView1.CurrentRow.Cells(4).Value = Trim(ds.Tables("kala").Rows(satr).Item(2).ToString)
                    DataGridView1.CurrentRow.Cells(12).Value = Trim(ds.Tables("kala").Rows(satr).Item(3).ToString)
                    DataGridView1.CurrentRow.Cells(10).Value = Trim(ds.Tables("kala").Rows(satr).Item(0).ToString)
                    DataGridView1.CurrentRow.Cells(11).Value = Trim(ds.Tables("kala").Rows(satr).Item(1).ToString)
                    Return True
                Else

                End If
            End If
            ds = Nothing
        Catch ex As Exception

        End Try
    End Function
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' A negative quantity or price is turned positive. For example "-5" becomes 5 and "abc"
        ' becomes 0 through Val.
        If DataGridView1.CurrentCell.ColumnIndex = 6 Or DataGridView1.CurrentCell.ColumnIndex = 7 Then
            Try
                DataGridView1.CurrentCell.Value = Math.Abs(Val(DataGridView1.CurrentCell.Value.ToString))
            Catch ex As Exception
            End Try
        End If
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.White

        ' This decides i for KeyUp. With 4 rows, editing row 3 gives i = 0, and editing rows 0 to
        ' 2 gives i = 1.
        If Me.DataGridView1.CurrentCell.RowIndex = (Me.DataGridView1.RowCount - 1) Then
            Me.i = 0
        Else
            Me.i = 1

        End If

        If Me.DataGridView1.CurrentCell.ColumnIndex = 3 Then
            Call test_code_kala()
        End If
        ' A zero quantity or zero unit price only produces a message and sets j and k. The value
        ' is kept, and column 8 is still worked out below as 0.
        If Me.DataGridView1.CurrentCell.ColumnIndex = 6 AndAlso Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) = 0 Then
            Me.j = Me.DataGridView1.CurrentCell.RowIndex
            Me.k = Me.DataGridView1.CurrentCell.ColumnIndex
            Call ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        If Me.DataGridView1.CurrentCell.ColumnIndex = 7 AndAlso Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 0 Then
            Me.j = Me.DataGridView1.CurrentCell.RowIndex
            Me.k = Me.DataGridView1.CurrentCell.ColumnIndex
            Call ShowMessage(1, "لطفا مبلغ واحد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If


        Dim da = New SqlClient.SqlDataAdapter
        Dim ds = New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con


        If Me.DataGridView1.CurrentCell.ColumnIndex = 6 Then
            ds = Nothing
        End If
        Try
            ' Unit prices above 99999999999.99 are reset to 0. For example 100000000000 is
            ' rejected.
            If Me.DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentCell.Value.ToString) > 99999999999.99 Then
                Call ShowMessage(1, " مبلغ وارده بیشتر از یازده رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(7).Value = 0
                Me.j = Me.DataGridView1.CurrentCell.RowIndex
                Me.k = Me.DataGridView1.CurrentCell.ColumnIndex

            End If
        Catch ex As Exception

        End Try
        ' t10 is refreshed only at the end of this method. The new total is worked out from it by
        ' swapping this row's old amount in column 8 for the amount from columns 6 and 7.
        Dim jamKol As Double = Val(Replace(Me.t10.Text, ",", "")) - Val(Convert.ToString(DataGridView1.CurrentRow.Cells(8).Value)) + Math.Round(Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(6).Value)), 4) * Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(7).Value)), 4))
        ' t10 may hold thousands separators, so commas are removed before Val. The limit counts
        ' integer digits after rounding: 999,999,999,999 has 12 digits and passes, while
        ' 1,000,000,000,000 has 13 and is rejected. The cell being edited and column 9 are reset
        ' to 0, and column 8 is rewritten from the new values a few lines below.
        If Len(Format(Math.Round(jamKol), "0")) > 12 Then
            Call ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentCell.Value = 0
            DataGridView1.CurrentRow.Cells(9).Value = 0
            Me.j = Me.DataGridView1.CurrentCell.RowIndex
            Me.k = Me.DataGridView1.CurrentCell.ColumnIndex

        End If
        Try
            ' Quantities above 9999999.99 are reset to 0. For example 10000000 is rejected, while
            ' 9999999 passes.
            If Me.DataGridView1.CurrentCell.ColumnIndex = 6 And Val(DataGridView1.CurrentCell.Value.ToString) > 9999999.99 Then
                Call ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(6).Value = 0
                Me.j = Me.DataGridView1.CurrentCell.RowIndex
                Me.k = Me.DataGridView1.CurrentCell.ColumnIndex

            End If

        Catch ex As Exception

        End Try

        ' Both factors are rounded to 4 decimals and the product to a whole number.
        ' Math.Round(Double) rounds halves to even, so 2.5 × 1200 gives 3000, but 0.5 × 5 = 2.5
        ' gives 2 and 0.5 × 7 = 3.5 gives 4.
        DataGridView1.CurrentRow.Cells(8).Value = Math.Round(Math.Round(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString), 4) * Math.Round(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString), 4))
        ' sabt2 runs before the two sums below are read back, so they are computed from the table
        ' as sabt2 leaves it.
        Call sabt2()
        Try

            ' SUM returns NULL when no Darkhastkharid rows match. Convert.ToDecimal then throws on
            ' DBNull, and the Catch shows an empty box instead of 0.
            Me.t9.Text = Math.Round(Convert.ToDecimal(FillTable("SELECT sum(tadad) FROM  Darkhastkharid where  code_g=@p0 and salmali=@p1  ", CStr(Val(t1.Text)), If(codesalmali, String.Empty)).Rows(0).Item(0)), 2)
        Catch ex As Exception
            Me.t9.Text = ""
        End Try

        Try

            ' The request total is rounded to a whole number, while the quantity sum above keeps 2
            ' decimals.
            Me.t10.Text = Math.Round(Convert.ToDecimal(FillTable("SELECT sum(mab_k) FROM  Darkhastkharid where  code_g=@p0 and salmali=@p1  ", CStr(Val(t1.Text)), If(codesalmali, String.Empty)).Rows(0).Item(0)))
        Catch ex As Exception
            Me.t10.Text = ""
        End Try

    End Sub

    Private Function FillTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim da As New SqlClient.SqlDataAdapter(sql, Form_voroda.con)
        For n As Integer = 0 To values.Length - 1
            da.SelectCommand.Parameters.AddWithValue("@p" & n, values(n))
        Next
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try

            Dim dt = New DataTable
            ' If any g_anbar2 row points back to this grid row (by rKh, request code and
            ' codesalmali), the whole grid becomes read-only. A nonzero TextBox10 does the same.
            dt = FillTable("select * from g_anbar2 where rKh=@p0 and salmaliKh=@p1 and code_gKh=@p2 ", CStr(Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)), If(codesalmali, String.Empty), CStr(Val(t1.Text)))
            If dt.Rows.Count > 0 Then
                DataGridView1.ReadOnly = True
            Else
                If Val(Me.TextBox10.Text) <> 0 Then
                    DataGridView1.ReadOnly = True

                Else
                    ' Otherwise the grid can be edited, except columns 0, 4 and 8. Those three
                    ' hold the row number, the looked-up item name and the computed amount, none
                    ' of which the user types.
                    DataGridView1.ReadOnly = False
                    DataGridView1.Columns(0).ReadOnly = True
                    DataGridView1.Columns(4).ReadOnly = True
                    DataGridView1.Columns(8).ReadOnly = True

                End If

            End If
        Catch ex As Exception

        End Try
        Try

            Dim dt = New DataTable
            ' The item's group is found through the code part kept in cell 10. Groups flagged
            ' amval = '1' get special quantity handling.
            dt = FillTable("select * from groh_kala where code=@p0 and salmali=@p1 and amval='1' ", CStr(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)), If(codesalmali, String.Empty))
            If dt.Rows.Count > 0 Then
                Dim dt1 As New DataTable
                dt1 = objDbfunctions.FunQry("SELECT *  FROM   sabt_asnad where ShAmval='1' ", ClsFunction.DataType.DataTable)
                ' When any sabt_asnad row has ShAmval = '1', items in such a group have their
                ' quantity locked and forced to 1.
                If dt1.Rows.Count > 0 Then
                    DataGridView1.Columns(6).ReadOnly = True
                    DataGridView1.CurrentRow.Cells(6).Value = 1
                Else
                    If Val(Me.TextBox10.Text) <> 0 Then
                        DataGridView1.Columns(6).ReadOnly = True

                    Else
                        DataGridView1.Columns(6).ReadOnly = False
                    End If
                End If
            Else
                If Val(Me.TextBox10.Text) <> 0 Then
                    DataGridView1.Columns(6).ReadOnly = True


                Else

                    DataGridView1.Columns(6).ReadOnly = False

                End If
            End If
        Catch ex As Exception

        End Try


    End Sub
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Call ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            ' CancelEdit throws away the value that failed to parse, so the cell shows its earlier
            ' value again.
            Me.DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            ' The Enter checks follow CellEndEdit but use test_code_kala1, so several matching
            ' codes open no selection dialog here. A zero unit price on this path only marks j and
            ' k and shows no message.
            If e.KeyCode = Keys.Enter Then

                If Me.DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.White

                    If Me.DataGridView1.CurrentCell.RowIndex = (Me.DataGridView1.RowCount - 1) Then
                        Me.i = 0
                    Else
                        Me.i = 1
                    End If
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 3 Then
                        Call test_code_kala1()
                    End If
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 6 AndAlso Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) = 0 Then
                        Me.j = Me.DataGridView1.CurrentCell.RowIndex
                        Me.k = Me.DataGridView1.CurrentCell.ColumnIndex
                        Call ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 7 AndAlso Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 0 Then
                        Me.j = Me.DataGridView1.CurrentCell.RowIndex
                        Me.k = Me.DataGridView1.CurrentCell.ColumnIndex


                    End If
                    Call sabt2()

                    If e.KeyCode <> Keys.Tab Then
                        Call insert2()
                    End If

                End If
            End If
            ' The F1 lookup dialogs open only when the grid is editable and the current cell is
            ' column 3 or column 1.
            If Me.DataGridView1.Rows.Count > 0 And Me.DataGridView1.ReadOnly <> True Then
                If e.KeyCode = Keys.F1 And Me.DataGridView1.CurrentCell.ColumnIndex = 3 Then
                    Form_entakhab_goroh_kala_a.ShowDialog()
                End If
                If e.KeyCode = Keys.F1 And Me.DataGridView1.CurrentCell.ColumnIndex = 1 Then
                    Form_entakhab_DarkhatA.ShowDialog()
                End If

            End If
            ' The function keys F4, F5, F2, F8 and F6 are dispatched to form-level routines
            ' whatever cell is current.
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
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then


                If Me.DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.LightSkyBlue
                    ' After Enter in column 0, focus jumps straight to the code column 3.
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 0 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(3)
                        Exit Sub
                    End If

                    ' On the last row, or on row 0, focus moves to the next column of the same
                    ' row, up to column 8. When column 7 is hidden, the jump from column 6 goes
                    ' straight to column 9.
                    If (Me.i = 0 Or Me.DataGridView1.CurrentCell.RowIndex = 0) And Me.DataGridView1.CurrentCell.ColumnIndex + 1 < 9 Then
                        If Me.DataGridView1.CurrentCell.ColumnIndex = 6 And Me.DataGridView1.Columns(7).Visible = False Then
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(9)
                        Else
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 1)
                        End If
                    End If


                    ' On other rows the grid's own Enter handling has already moved the current
                    ' cell down one row by the time KeyUp fires. Focus is therefore put on the
                    ' previous row, one column to the right. After column 9 it wraps to column 3
                    ' of the current row.
                    If Me.i = 1 And Me.DataGridView1.CurrentCell.RowIndex > 0 And Me.DataGridView1.CurrentCell.ColumnIndex + 1 < 10 Then
                        If Me.DataGridView1.CurrentCell.ColumnIndex = 6 And Me.DataGridView1.Columns(7).Visible = False Then
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex - 1).Cells(9)
                        Else
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex - 1).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 1)

                        End If
                    Else
                        If Me.i = 1 And Me.DataGridView1.CurrentCell.RowIndex > 0 And Me.DataGridView1.CurrentCell.ColumnIndex + 1 = 10 Then
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(3)
                        End If
                    End If
                    ' Columns 8, 4 and 2 are skipped one step forward. The checks run in this
                    ' order, so landing on 8 moves to 9, and landing on 4 moves to 5.
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 8 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 4 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 2 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    ' A cell marked by a failed check overrides all of the moves above. Focus
                    ' returns to it, the selection color is restored, and the mark is cleared with
                    ' -1 so it is used only once.
                    If Me.j > -1 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.j).Cells(Me.k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.LightSkyBlue

                        Me.j = -1
                    End If

                End If
            End If
            If Me.DataGridView1.DisplayedRowCount(True) > 0 Then
                ' Tab leaves the grid and puts focus on the save button in the binding navigator.
                If e.KeyCode = Keys.Tab Then
                    DataGridView1.CurrentCell.Selected = False
                    ActiveControl = Me.BindingNavigator1
                    SaveToolStripButton.Select()
                End If
            End If

        Catch ex As Exception
        End Try
        Me.Focus()
    End Sub

End Class
