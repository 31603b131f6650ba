' Validates and fills the rows of an item grid on a form. After each cell edit, the handler cleans
' up the quantity (column 4) and unit price (column 5) and enforces digit limits on them and on
' the running total. It then recomputes the row amount in column 6, calls sabt2 and re-reads the
' totals into t9 and t10 from the Darkhastkharid table. Separate routines check a typed item code
' against the kala table and build four description labels from code cells of the current row. The
' routines share the connection on Form_voroda, objDbfunctions and codesalmali, and they record
' the current cell's position in j and k before each error message.
Imports System.Data.SqlClient
Imports Fensaro

Partial Public Class Form_DarkhastKharid1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set on every CellEndEdit: 0 when the edited row is the grid's last row, 1 otherwise.
    ''' </summary>
    Public i As Integer
    ''' <summary>
    ''' Looks up the item code typed in column 1 of the current row. It returns True only when
    ''' exactly one item matches, and then fills the name and key columns. If nothing matches, it
    ''' shows an error, clears the row's code columns and returns False. With two or more matches,
    ''' or when an exception is caught, no result is assigned, so it returns False and leaves the
    ''' row unchanged.
    ''' </summary>
    Private Function test_code_kala1() As Boolean

        Try
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con

            ' Limits items to the current codesalmali and to items whose code1 is a group code of
            ' that same codesalmali; a Nothing codesalmali is sent as "" so the parameter always
            ' has a value.
            da.SelectCommand.CommandText = "SELECT * FROM kala where  ( salmali=@salmali) and code1 in ( select code from groh_kala where  salmali=@salmali  ) "
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "kala")
            Dim found As Integer
            Dim satr As Integer
            Dim s As Integer
            Dim tedad As Integer
            found = 0
            tedad = 0
            ' Each item's key is its first two columns, trimmed and joined: "12" and "345" give
            ' "12345", which is compared with the trimmed text of grid column 1. tedad counts the
            ' matches and satr keeps the index of the last one.
            For s = 0 To ds.Tables("kala").Rows.Count - 1
                If Trim(Trim(ds.Tables("kala").Rows(s).Item(0).ToString()) & Trim(ds.Tables("kala").Rows(s).Item(1).ToString())) = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString()) Then
                    found = 1
                    satr = s
                    tedad = tedad + 1
                End If

            Next
            ' No match: column 1 and key columns 12 and 13 go to 0 and the name column 2 is
            ' blanked.
            If found = 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentRow.Cells(1).Value = 0
                DataGridView1.CurrentRow.Cells(2).Value = ""
                DataGridView1.CurrentRow.Cells(12).Value = 0
                DataGridView1.CurrentRow.Cells(13).Value = 0
                test_code_kala1 = False
            ElseIf tedad = 1 Then
                DataGridView1.CurrentRow.Cells(2).Value = Trim(ds.Tables("kala").Rows(satr).Item(2).ToString())
                DataGridView1.CurrentRow.Cells(12).Value = Trim(ds.Tables("kala").Rows(satr).Item(0).ToString())
                DataGridView1.CurrentRow.Cells(13).Value = Trim(ds.Tables("kala").Rows(satr).Item(1).ToString())

                test_code_kala1 = True
            Else

            End If
            ds = Nothing
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Runs after any cell edit, so every branch below tests which column was edited. The order
    ''' matters: columns 4 and 5 are normalised first, then checked, then the total is tested
    ''' against t10 before column 6 and the totals are refreshed.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 5 Then

            Try
                ' Val reads only the leading number and Abs drops the sign, so "-12abc" becomes
                ' 12. A Nothing value throws on ToString, which is caught, and the cell is left as
                ' it was.
                DataGridView1.CurrentCell.Value = Math.Abs(Val(DataGridView1.CurrentCell.Value.ToString()))
            Catch ex As Exception

            End Try
        End If

        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else
            i = 1

        End If


        ' Column 1 holds the item code; test_code_kala runs only for edits there.
        If DataGridView1.CurrentCell.ColumnIndex = 1 Then

            test_code_kala()
        End If

        ' Val returns a Double, and comparing it with False treats False as 0, so the message
        ' appears when the quantity is zero, empty or not numeric. The cell keeps its value; only
        ' j and k record its position.
        If DataGridView1.CurrentCell.ColumnIndex = 4 AndAlso Val(DataGridView1.CurrentRow.Cells(4).Value.ToString()) = False Then


            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
             MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


        End If
        ' Same zero test for the unit price in column 5.
        If DataGridView1.CurrentCell.ColumnIndex = 5 AndAlso Val(DataGridView1.CurrentRow.Cells(5).Value.ToString()) = False Then


            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex

            Pmsgbox.ShowMessage(1, "لطفا مبلغ واحد را وارد نمایید ", "خطا", MessageBoxButtons.OK, _
             MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        If DataGridView1.CurrentCell.ColumnIndex = 4 Then
            ds = Nothing

        End If
        Try
            ' A unit price above 99,999,999,999.99, that is more than eleven integer digits, is
            ' replaced by 0. Because And evaluates both sides, a Nothing current cell throws here
            ' in any column and only this check is skipped.
            If DataGridView1.CurrentCell.ColumnIndex = 5 And Val(DataGridView1.CurrentCell.Value.ToString()) > 99999999999.99 Then

                Pmsgbox.ShowMessage(1, " مبلغ وارده بیشتر از یازده رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(5).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        Catch ex As Exception

        End Try

        ' t10 still holds the total shown after the previous edit, because it is refreshed only at
        ' the end of this handler. The new total is worked out from it by swapping this row's old
        ' amount in column 6 for the amount from columns 4 and 5. If that total is longer than 12
        ' digits, the current cell and column 7 are set to 0.
        Dim jamKol As Double = Val(Replace(t10.Text, ",", "")) - Val(Convert.ToString(DataGridView1.CurrentRow.Cells(6).Value)) + Math.Round(Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(4).Value)), 4) * Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(5).Value)), 4))
        ' Worked case: t10 shows "1,000,000", column 6 holds 200, and the new quantity and price
        ' are 3 and 150. The total is 1,000,000 − 200 + 450 = 1,000,250, seven digits, so it
        ' passes. Any rounded total of 1,000,000,000,000 or more fails. A price zeroed just above
        ' already counts as 0 here.
        If Len(Format(Math.Round(jamKol), "0")) > 12 Then
            Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, _
            MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentCell.Value = 0
            DataGridView1.CurrentRow.Cells(7).Value = 0
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If
        Try


            ' A quantity above 9,999,999.99 (more than seven integer digits) is set to 0. This
            ' runs after the total check, which therefore used the quantity before any capping.
            If DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentCell.Value.ToString()) > 9999999.99 Then

                Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(4).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        Catch ex As Exception

        End Try
        ' The amount is quantity times price, each rounded to 4 decimals, then rounded to a whole
        ' number with Math.Round's default round-half-to-even rule: 2.5 × 1001 = 2502.5 becomes
        ' 2502. It is recomputed on every edit, so it reflects any zeroing done above.
        DataGridView1.CurrentRow.Cells(6).Value = Math.Round(Math.Round(Val(DataGridView1.CurrentRow.Cells(4).Value.ToString), 4) * Math.Round(Val(DataGridView1.CurrentRow.Cells(5).Value.ToString), 4))
        ' sabt2 is called only after column 6 holds the recomputed amount, and before the totals
        ' are queried again.
        sabt2()

        Try
            ' t9 sums tadad over Darkhastkharid rows where code_g is Val(t1.Text) and salmali is
            ' codesalmali. Single quotes in codesalmali are doubled so the value stays inside the
            ' SQL string literal. The sum is kept to two decimals.
            t9.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  Darkhastkharid where  code_g='" & Val(t1.Text) & "' and salmali='" & Replace(codesalmali, "'", "''") & "'  ", ClsFunction.DataType.Desimal), 2)
        Catch ex As Exception
            ' A failed query blanks the box rather than keeping a stale total.
            t9.Text = ""

        End Try
        Try
            ' t10 is the mab_k sum rounded to a whole number, and it becomes the starting value
            ' for the next edit's total check. If it is blank, Val reads it as 0 there.
            t10.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(mab_k) FROM  Darkhastkharid where  code_g='" & Val(t1.Text) & "' and salmali='" & Replace(codesalmali, "'", "''") & "'  ", ClsFunction.DataType.Desimal))
        Catch ex As Exception
            t10.Text = ""

        End Try
    End Sub

    ''' <summary>
    ''' Clears ta1 to ta4 and fills each one from two lookups keyed on the current row's cells. ta1
    ''' uses cells 15–19 in code_hasab, then 20, 21 and 43–45 in zirgroh_vabaste. ta2 uses 22–26,
    ''' then 27, 28 and 46–48. ta3 uses 29–33, then 34, 35 and 49–51. ta4 uses 36–40, then 41, 42
    ''' and 52–54.
    ''' </summary>
    Private Sub entermoshakhasat()
        Try
            ' Clearing first means a label stays blank when its lookups find no row, or when an
            ' earlier exception, such as a Nothing cell value, ends the whole routine.
            ta1.Text = ""
            ta2.Text = ""
            ta3.Text = ""
            ta4.Text = ""
            Dim Dt As New DataTable
            ' Val turns each cell into a number, so an empty or non-numeric code goes into the
            ' query as 0. The table is qualified with set_data.databaseName, and only the first
            ' row's name_m is used.
            Dt = objDbfunctions.FunQry("SELECT name_m  FROM  " & set_data.databaseName & ".dbo.code_hasab  where  code_g=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(18).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString()) & "  and salmali='" & Replace(codesalmali, "'", "''") & "'  ", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                If Trim(Dt.Rows(0).Item(0).ToString()) <> "" Then
                    ta1.Text = Trim(Dt.Rows(0).Item(0).ToString())
                End If
            End If

            Dt = objDbfunctions.FunQry("SELECT name_m  FROM  " & set_data.databaseName & ".dbo.zirgroh_vabaste  where   code_groh=" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(21).Value.ToString()) & "  and code_m1=" & Val(DataGridView1.CurrentRow.Cells(43).Value.ToString()) & "  and code_m2=" & Val(DataGridView1.CurrentRow.Cells(44).Value.ToString()) & "   and code_m3=" & Val(DataGridView1.CurrentRow.Cells(45).Value.ToString()) & "  and salmali='" & Replace(codesalmali, "'", "''") & "'  ", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                If Trim(Dt.Rows(0).Item(0).ToString()) <> "" Then
                    ' The subgroup name is appended after " _ ". If the code_hasab lookup found
                    ' nothing, the label reads " _ " followed by the subgroup name.
                    ta1.Text = ta1.Text.Trim & " _ " & Trim(Dt.Rows(0).Item(0).ToString())
                End If


            End If
            Dt = objDbfunctions.FunQry("SELECT name_m  FROM  " & set_data.databaseName & ".dbo.code_hasab  where  code_g=" & Val(DataGridView1.CurrentRow.Cells(22).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(23).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(24).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(25).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(26).Value.ToString()) & "  and salmali='" & Replace(codesalmali, "'", "''") & "'  ", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                If Trim(Dt.Rows(0).Item(0).ToString()) <> "" Then
                    ta2.Text = Trim(Dt.Rows(0).Item(0).ToString())
                End If
            End If
            ' Same pair of lookups as for ta1, shifted to the next block of code cells.
            Dt = objDbfunctions.FunQry("SELECT name_m  FROM  " & set_data.databaseName & ".dbo.zirgroh_vabaste  where   code_groh=" & Val(DataGridView1.CurrentRow.Cells(27).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(28).Value.ToString()) & "  and code_m1=" & Val(DataGridView1.CurrentRow.Cells(46).Value.ToString()) & "  and code_m2=" & Val(DataGridView1.CurrentRow.Cells(47).Value.ToString()) & "   and code_m3=" & Val(DataGridView1.CurrentRow.Cells(48).Value.ToString()) & "  and salmali='" & Replace(codesalmali, "'", "''") & "'  ", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                If Trim(Dt.Rows(0).Item(0).ToString()) <> "" Then
                    ta2.Text = ta2.Text.Trim & " _ " & Trim(Dt.Rows(0).Item(0).ToString())

                End If
            End If
            Dt = objDbfunctions.FunQry("SELECT name_m  FROM  " & set_data.databaseName & ".dbo.code_hasab  where  code_g=" & Val(DataGridView1.CurrentRow.Cells(29).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(30).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(31).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(32).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(33).Value.ToString()) & "  and salmali='" & Replace(codesalmali, "'", "''") & "'  ", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                If Trim(Dt.Rows(0).Item(0).ToString()) <> "" Then
                    ta3.Text = Trim(Dt.Rows(0).Item(0).ToString())
                End If
            End If
            Dt = objDbfunctions.FunQry("SELECT name_m  FROM  " & set_data.databaseName & ".dbo.zirgroh_vabaste  where   code_groh=" & Val(DataGridView1.CurrentRow.Cells(34).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(35).Value.ToString()) & "  and code_m1=" & Val(DataGridView1.CurrentRow.Cells(49).Value.ToString()) & "  and code_m2=" & Val(DataGridView1.CurrentRow.Cells(50).Value.ToString()) & "   and code_m3=" & Val(DataGridView1.CurrentRow.Cells(51).Value.ToString()) & "  and salmali='" & Replace(codesalmali, "'", "''") & "'  ", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                If Trim(Dt.Rows(0).Item(0).ToString()) <> "" Then
                    ta3.Text = ta3.Text.Trim & " _ " & Trim(Dt.Rows(0).Item(0).ToString())

                End If
            End If
            ' Last pair, for ta4; any exception in any pair is swallowed by the single Catch
            ' below.
            Dt = objDbfunctions.FunQry("SELECT name_m  FROM  " & set_data.databaseName & ".dbo.code_hasab  where  code_g=" & Val(DataGridView1.CurrentRow.Cells(36).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(37).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(38).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(39).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(40).Value.ToString()) & "  and salmali='" & Replace(codesalmali, "'", "''") & "'  ", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                If Trim(Dt.Rows(0).Item(0).ToString()) <> "" Then
                    ta4.Text = Trim(Dt.Rows(0).Item(0).ToString())
                End If

            End If
            Dt = objDbfunctions.FunQry("SELECT name_m  FROM  " & set_data.databaseName & ".dbo.zirgroh_vabaste  where   code_groh=" & Val(DataGridView1.CurrentRow.Cells(41).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(42).Value.ToString()) & "  and code_m1=" & Val(DataGridView1.CurrentRow.Cells(52).Value.ToString()) & "  and code_m2=" & Val(DataGridView1.CurrentRow.Cells(53).Value.ToString()) & "   and code_m3=" & Val(DataGridView1.CurrentRow.Cells(54).Value.ToString()) & "  and salmali='" & Replace(codesalmali, "'", "''") & "'  ", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                If Trim(Dt.Rows(0).Item(0).ToString()) <> "" Then
                    ta4.Text = ta4.Text.Trim & " _ " & Trim(Dt.Rows(0).Item(0).ToString())
                End If

            End If



        Catch ex As Exception

        End Try
    End Sub
End Class
