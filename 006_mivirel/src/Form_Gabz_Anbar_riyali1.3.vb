' Handles editing and keyboard flow for a line-item grid. When the code cell (column 3) is
' finished, the code looks the value up in the kala table for the current salmali and either fills
' columns 4, 7, 11 and 12 or clears the row and shows a message. Quantity (column 8) and unit
' price (column 9) are kept non-negative, range-checked and multiplied into column 10, after which
' the totals in TextBox5 and TextBox4 are re-read from g_anbar. Checks that fail store a row in j
' and a column in k, and the KeyUp handler later moves the current cell there, so the KeyDown or
' CellEndEdit work must come before KeyUp. i records whether the edited row was the last one,
' which KeyUp uses to pick the next cell after Enter.
Imports System.Data.SqlClient
Partial Public Class Form_Gabz_Anbar_riyali1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The KeyUp handler moves focus to BindingNavigator1 and selects SaveToolStripButton when Tab
    ''' is pressed.
    ''' </summary>
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton


    ''' <summary>
    ''' Holds the column half of the cell that KeyUp returns to; j holds the row and is only acted
    ''' on while it is above -1.
    ''' </summary>
    Dim k As Integer


    ''' <summary>
    ''' Returns True only when exactly one kala row matches the code typed in column 3. Any
    ''' exception is caught and the function returns False. When several rows match, it opens
    ''' Form_select_kalaa after setting a filter on it.
    ''' </summary>
    Private Function test_code_kala() As Boolean
        Try
            Dim da As New SqlDataAdapter, ds As New DataSet

            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' Keeps only kala rows of the current salmali whose code1 belongs to a groh_kala group
            ' of the same salmali with amval other than '1' or null. If modPublic.codesalmali is
            ' Nothing, an empty string is bound instead.
            da.SelectCommand.CommandText = "SELECT * FROM kala where  ( salmali=@salmali) and code1 in ( select code from groh_kala where  salmali=@salmali  and (amval<>'1' or amval is null)) "
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(modPublic.codesalmali, ""))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "kala")
            Dim found As Integer, tedad As Integer, p, satr As Integer
            found = 0 : tedad = 0
            For p = 0 To ds.Tables("kala").Rows.Count - 1
                ' The code in the grid is the first two kala columns trimmed and joined. tedad counts
                ' matches and satr keeps the index of the last one, so duplicates are detected rather
                ' than silently picking one.
                If Trim(Trim(ds.Tables("kala").Rows(p).Item(0).ToString) + Trim(ds.Tables("kala").Rows(p).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) Then
                    ' For example, a kala row with "12" in the first column and "005" in the
                    ' second matches a column 3 value of "12005".
                    found = 1 : satr = p
                    tedad = tedad + 1
                End If
            Next
            If found = 0 Then

                ' Hides the selection highlight while the message is shown. KeyUp sets it back to
                ' LightSkyBlue on Enter.
                Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Resets the code and the filled columns so that a code that was not found leaves
                ' no old item data in the row.
                DataGridView1.CurrentRow.Cells(3).Value = 0
                DataGridView1.CurrentRow.Cells(4).Value = ""
                DataGridView1.CurrentRow.Cells(7).Value = ""
                DataGridView1.CurrentRow.Cells(11).Value = 0
                DataGridView1.CurrentRow.Cells(12).Value = 0
                Return False
            ElseIf tedad = 1 Then
                ' Copies the third and fourth kala columns into cells 4 and 7, and the two code
                ' parts into cells 11 and 12, so the row keeps the split form of the code it
                ' matched.
                DataGridView1.CurrentRow.Cells(4).Value = Trim(ds.Tables("kala").Rows(satr).Item(2).ToString)
                DataGridView1.CurrentRow.Cells(7).Value = Trim(ds.Tables("kala").Rows(satr).Item(3).ToString)
                DataGridView1.CurrentRow.Cells(11).Value = Trim(ds.Tables("kala").Rows(satr).Item(0).ToString)
                DataGridView1.CurrentRow.Cells(12).Value = Trim(ds.Tables("kala").Rows(satr).Item(1).ToString)

                Return True
            Else
                ' The filter must be built here, before cell 3 is zeroed below. Val turns "12005"
                ' into 12005, giving " and code_k=12005 ".
                Form_select_kalaa.s = " and code_k=" & Val(DataGridView1.CurrentRow.Cells(3).Value.ToString) & " "
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex

                ' The result is set to False now because ShowDialog blocks, and the row stays
                ' cleared unless the dialog fills it.
                test_code_kala = False
                DataGridView1.CurrentRow.Cells(4).Value = ""
                DataGridView1.CurrentRow.Cells(3).Value = 0
                DataGridView1.CurrentRow.Cells(7).Value = ""
                DataGridView1.CurrentRow.Cells(11).Value = 0
                DataGridView1.CurrentRow.Cells(12).Value = 0

                Form_select_kalaa.ShowDialog()

            End If
            ds = Nothing
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Does the same lookup as test_code_kala and is used for Enter in KeyDown. When more than one
    ''' row matches it leaves the row unchanged, opens no dialog, and returns the default False.
    ''' </summary>
    Private Function test_code_kala1() As Boolean
        Dim found As Integer, tedad As Integer, p, satr As Integer
        Try

            Dim da As New SqlDataAdapter, ds As New DataSet

            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT * FROM kala where  ( salmali=@salmali) and code1 in ( select code from groh_kala where  salmali=@salmali  and (amval<>'1' or amval is null)) "
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(modPublic.codesalmali, ""))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "kala")

            found = 0 : tedad = 0
            For p = 0 To ds.Tables("kala").Rows.Count - 1
                If Trim(Trim(ds.Tables("kala").Rows(p).Item(0).ToString) + Trim(ds.Tables("kala").Rows(p).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) Then
                    found = 1 : satr = p
                    tedad = tedad + 1
                End If
            Next
            If found = 0 Then

                Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentRow.Cells(3).Value = 0
                DataGridView1.CurrentRow.Cells(4).Value = ""
                DataGridView1.CurrentRow.Cells(7).Value = ""
                DataGridView1.CurrentRow.Cells(11).Value = 0
                DataGridView1.CurrentRow.Cells(12).Value = 0
                Return False
            ElseIf tedad = 1 Then
                DataGridView1.CurrentRow.Cells(4).Value = Trim(ds.Tables("kala").Rows(satr).Item(2).ToString)
                DataGridView1.CurrentRow.Cells(7).Value = Trim(ds.Tables("kala").Rows(satr).Item(3).ToString)
                DataGridView1.CurrentRow.Cells(11).Value = Trim(ds.Tables("kala").Rows(satr).Item(0).ToString)
                DataGridView1.CurrentRow.Cells(12).Value = Trim(ds.Tables("kala").Rows(satr).Item(1).ToString)
                Return True

            Else


            End If
            ds = Nothing

        Catch ex As Exception

        End Try
    End Function

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Turns quantity and price into absolute numbers. For example, "-3" becomes 3, and text
        ' that Val cannot read becomes 0.
        If DataGridView1.CurrentCell.ColumnIndex = 8 Or DataGridView1.CurrentCell.ColumnIndex = 9 Then

            Try
                DataGridView1.CurrentCell.Value = Math.Abs(Val(DataGridView1.CurrentCell.Value.ToString))
            Catch ex As Exception

            End Try
        End If

        Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        ' i = 0 means the edit happened on the last row and i = 1 means it did not. KeyUp uses
        ' this to decide whether to step back a row.
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else
            i = 1
        End If
        ' Runs the lookup that can open the selection dialog when a code has several matches.
        If DataGridView1.CurrentCell.ColumnIndex = (3) Then test_code_kala()
        ' A zero quantity, unit price or column 5 value shows a message and stores this cell in j
        ' and k, so KeyUp brings the user back to it.
        If DataGridView1.CurrentCell.ColumnIndex = (8) And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex

            Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

        If DataGridView1.CurrentCell.ColumnIndex = (9) And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 0 Then

            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex


            Pmsgbox.ShowMessage(1, "لطفا مبلغ واحد را وارد نمایید ", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
        If DataGridView1.CurrentCell.ColumnIndex = (5) And Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) = 0 Then

            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex


            Pmsgbox.ShowMessage(1, "لطفا شماره درخواست را وارد نمایید ", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
        check_tadad()
        Dim da As New SqlDataAdapter, ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        If DataGridView1.CurrentCell.ColumnIndex = 8 Then
            da.SelectCommand.CommandText = "SELECT forosh_ba_mojode_manfi FROM sabt_asnad "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "anbar")
            check_tadad()
            ds = Nothing

        End If
        Try
            ' Allows at most eleven digits. 99999999999 passes and 100000000000 is reset to 0.
            If DataGridView1.CurrentCell.ColumnIndex = (9) And Val(DataGridView1.CurrentCell.Value.ToString) > 99999999999 Then
                Pmsgbox.ShowMessage(1, " مبلغ وارده بیشتر از یازده رقم می باشد  ", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(9).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        Catch ex As Exception

        End Try
        ' This starts from the total amount shown before this edit, because TextBox4 is refreshed only
        ' further down, and swaps this row's previous line total for its new one. Commas are stripped first.
        If Math.Abs(Val(Replace(TextBox4.Text, ",", "")) - Val(Convert.ToString(DataGridView1.CurrentRow.Cells(10).Value)) + Math.Round(Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(8).Value)), 4) * Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(9).Value)), 4))) > 999999999999 Then

            Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Both CurrentCell and cell 9 are zeroed because the current cell may be column 8
            ' rather than the price.
            DataGridView1.CurrentCell.Value = 0
            DataGridView1.CurrentRow.Cells(9).Value = 0
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If

        Try
            ' Allows at most seven digits for quantity. 9999999 passes and 10000000 is reset to 0.
            If DataGridView1.CurrentCell.ColumnIndex = (8) And Val(DataGridView1.CurrentCell.Value.ToString) > 9999999 Then

                Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(8).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If


        Catch ex As Exception

        End Try

        ' The line total is rounded to a whole number with Math.Round's default
        ' round-half-to-even. A quantity of 2.5 at price 1 gives 2, and 3.5 × 1 gives 4. Inputs
        ' are first rounded to four decimals.
        DataGridView1.CurrentRow.Cells(10).Value = Math.Round(Math.Round(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString), 4) * Math.Round(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString), 4))
        ' sabt2 runs after column 10 is updated and before the totals are re-queried, so the sums
        ' below can reflect this row.
        sabt2()

        Try

            ' Single quotes in codesalmali are doubled so the value stays inside its quoted SQL
            ' literal. The quantity sum is rounded to two decimals, and any failure, such as a
            ' NULL sum, leaves the box empty.
            TextBox5.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  g_anbar where code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "' and salmali='" + Replace(modPublic.codesalmali, "'", "''") + "' and noe='a' ", ClsFunction.DataType.Desimal), 2)
        Catch ex As Exception
            TextBox5.Text = ""
        End Try

        Try

            ' The amount sum is rounded to a whole number. This refreshed value is what the
            ' twelve-digit check above reads on the next edit.
            TextBox4.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(mab_k) FROM  g_anbar where code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "' and salmali='" + Replace(modPublic.codesalmali, "'", "''") + "' and noe='a' ", ClsFunction.DataType.Desimal))
        Catch ex As Exception
            TextBox4.Text = ""
        End Try

    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try

            ' A nonzero TextBox10 makes the whole grid read-only. Otherwise, only the code column
            ' is locked, and only when cell 13 holds a positive value.
            If Val(TextBox10.Text) <> 0 Then
                DataGridView1.ReadOnly = True
            Else
                If Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) > 0 Then
                    DataGridView1.Columns(3).ReadOnly = True
                    DataGridView1.Columns(8).ReadOnly = False
                    DataGridView1.Columns(9).ReadOnly = False
                Else
                    DataGridView1.Columns(3).ReadOnly = False
                    DataGridView1.Columns(8).ReadOnly = False
                    DataGridView1.Columns(9).ReadOnly = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Showing the message and then cancelling the edit puts the cell back to its value
            ' before the edit, so a non-numeric entry is never committed.
            Me.DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then

                ' Enter repeats the CellEndEdit checks but uses test_code_kala1, so a code with
                ' several matches opens no dialog here. It then calls sabt2 followed by insert2.
                If DataGridView1.Rows.Count > 0 Then
                    Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                        i = 0
                    Else
                        i = 1
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 3 Then test_code_kala1()

                    If DataGridView1.CurrentCell.ColumnIndex = (8) And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex

                        Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    End If

                    If DataGridView1.CurrentCell.ColumnIndex = (5) And Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex

                        Pmsgbox.ShowMessage(1, "لطفا شماره درخواست را وارد نمایید ", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    End If
                    ' A price entered with a zero line total gives no message here, but the cell
                    ' is still stored in j and k so KeyUp returns to it.
                    If DataGridView1.CurrentCell.ColumnIndex = (9) And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                    End If
                    sabt2()
                    If e.KeyCode <> Keys.Tab Then
                        insert2()
                    End If
                End If
            End If
            ' F1 opens a picker only while the grid is editable. On column 3 it opens only for
            ' rows whose cell 13 is 0, which matches the rows CellEnter leaves editable.
            If DataGridView1.Rows.Count > 0 And DataGridView1.ReadOnly = False Then
                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 3 Then

                    If Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) = 0 Then
                        ' The result of ClsFunction.test_NomayeshKala decides which of the two
                        ' selection dialogs opens.
                        If ClsFunction.test_NomayeshKala() = False Then
                            Form_entakhab_goroh_kala_a.ShowDialog()
                        Else

                            Form_entakhab_kala1.ShowDialog()
                        End If

                    End If
                End If


                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 Then
                    Form_entakhab_DarkhatA.ShowDialog()


                End If


            End If
            ' The F4, F5, F2, F8 and F6 keys work in any column, even when the grid is read-only.
            If e.KeyCode = Keys.F4 Then
                sabt_a()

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


        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp

        Try
            If e.KeyCode = 13 Then

                If DataGridView1.Rows.Count > 0 Then
                    Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    ' The grid's own Enter handling moves one row down unless the row is the last.
                    ' With i = 0, or on row 0, this step only moves one column right within the
                    ' current row.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 10 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)


                    End If
                    ' With i = 1, the grid has already moved one row down. Going to RowIndex - 1
                    ' and the next column keeps entry on the edited row. From column 9, the ElseIf
                    ' goes to column 1 of the row the grid moved to.
                    If (i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 10) Then


                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    ElseIf (i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 10) Then

                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)
                    End If
                    ' Columns 2, 4 and 7 are skipped by stepping one more cell to the right, so
                    ' Enter never stops on them. The checks run in column order, so moving from 4
                    ' to 5 is not checked again for 2.
                    If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 4 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 30 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 7 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If

                    ' A cell recorded by a failed check overrides the movement above. Setting j
                    ' back to -1 makes the return happen only once.
                    If j > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If

                End If
            End If
            If e.KeyCode = Windows.Forms.Keys.Tab Then
                ' Tab leaves the grid and selects the save button, after the grid cell is
                ' deselected.
                Me.DataGridView1.CurrentCell.Selected = False
                Me.ActiveControl = BindingNavigator1
                Me.SaveToolStripButton.Select()

            End If
            ' DisplayedRowCount(True) counts partially shown rows as well, so check_tadad runs
            ' whenever any row is visible.
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                check_tadad()
            End If


        Catch ex As Exception

        End Try
        Me.Focus()
    End Sub

End Class
