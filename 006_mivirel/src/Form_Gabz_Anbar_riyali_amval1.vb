' Backs a form where receipt lines for numbered assets are typed into a grid and checked, priced
' and totalled. Each edit is validated, the line total is recomputed and sabt2 is called. The
' form's receipt totals are then read back from g_anbar. CellEndEdit and KeyDown record in the
' fields i, j and k where the cursor was and which cell failed; KeyUp, which fires after the grid
' has already moved the cursor, reads them to decide where the cursor goes next. Function keys
' hand off to the save, delete, new, print and confirm routines. sabt_havale turns the ticked grid
' lines into an issue document and opens the issue form on it.
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class Form_Gabz_Anbar_riyali_amval1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 0 when Enter or an edit happens on the grid's last row and 1 otherwise; KeyUp reads
    ''' it to tell whether the grid moved the cursor down a row.
    ''' </summary>
    Public i As Integer

    ''' <summary>
    ''' Row of a cell that failed validation, so KeyUp can put the cursor back on it; KeyUp resets
    ''' it to -1 once it has done so.
    ''' </summary>
    Public j As Integer

    ''' <summary>
    ''' Column paired with j for the cell KeyUp returns the cursor to.
    ''' </summary>
    Private k As Integer

    ''' <summary>
    ''' Pasted verbatim between WHERE and code_a= in every query below, so a non-empty value must
    ''' end with a connector such as AND for the SQL to parse.
    ''' </summary>
    Private shartsalmalideh As String

    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Validates the edited cell and rounds line amounts, then refreshes the quantity and amount
    ''' totals. Column roles follow from the checks: 3 holds the request number, 4 the asset number,
    ''' 7 the quantity, 8 the unit amount and 9 the line total.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Quantity-side columns 6 and 7 are forced non-negative; a value Val cannot parse becomes
        ' 0, and any exception is ignored.
        If (DataGridView1.CurrentCell.ColumnIndex = 6) Or (DataGridView1.CurrentCell.ColumnIndex = 7) Then
            Try
                DataGridView1.CurrentCell.Value = Math.Abs(Val(DataGridView1.CurrentCell.Value.ToString))
            Catch ex As Exception

            End Try
        End If
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        ' Taken before KeyUp runs, while CurrentCell is still the cell just edited.
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else
            i = 1
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
            Call test_code_kala()
        End If

        ' Each blank or zero required field stores its cell in j and k so the next Enter in KeyUp
        ' returns the cursor there after the message.
        If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 8 And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا مبلغ واحد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If


        If DataGridView1.CurrentCell.ColumnIndex = 3 And Val(DataGridView1.CurrentRow.Cells(3).Value.ToString) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا شماره درخواست را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        check_tadad()

        Dim adp As New SqlDataAdapter
        Dim ds As New DataSet
        adp.SelectCommand = New SqlCommand

        adp.SelectCommand.Connection = Form_voroda.con

        If DataGridView1.CurrentCell.ColumnIndex = 6 Then
            adp.SelectCommand.CommandText = "SELECT forosh_ba_mojode_manfi FROM sabt_asnad "
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds, "anbar")
            check_tadad()
            ds = Nothing
        End If
        Try

            ' Unit amounts above eleven integer digits are zeroed in both the current cell and
            ' column 8, and the cell is marked for KeyUp to revisit.
            If DataGridView1.CurrentCell.ColumnIndex = 8 And Val(DataGridView1.CurrentCell.Value.ToString) > 99999999999.99 Then
                Pmsgbox.ShowMessage(1, " مبلغ وارده بیشتر از یازده رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(8).Value = 0

                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If


        Catch ex As Exception

        End Try
        ' TextBox4 is refreshed only at the end of this handler, so this starts from the total
        ' before the current edit and swaps this row's previous line total (9) for its new one.
        If Math.Abs(Val(Replace(TextBox4.Text, ",", "")) - Val(Convert.ToString(DataGridView1.CurrentRow.Cells(9).Value)) + Round(Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(7).Value)), 2) * Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(8).Value)), 2))) > 999999999999 Then
            ' The current cell and the unit amount are both cleared, so the line total recomputed
            ' below becomes 0 and the grand total stays within twelve digits.
            Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentCell.Value = 0
            DataGridView1.CurrentRow.Cells(8).Value = 0
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex

        End If
        Try

            ' Quantities above seven integer digits are zeroed the same way.
            If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentCell.Value.ToString) > 9999999.99 Then
                Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(7).Value = 0

                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex

            End If


        Catch ex As Exception

        End Try

        ' An asset number is rejected if it already appears in either sh_amval or
        ' mojode_aval_dore_amval_vahedha; the edit is cancelled and the cell set to 0.
        If DataGridView1.CurrentCell.ColumnIndex = 4 Then
            Dim dt As New DataTable
            Dim dt1 As New DataTable

            dt = objDbfunctions.FunQry(" select * from sh_amval where sh_amval=" & Val(DataGridView1.CurrentCell.Value.ToString) & "   ", ClsFunction.DataType.DataTable)
            dt1 = objDbfunctions.FunQry(" select * from mojode_aval_dore_amval_vahedha where sh_amval=" & Val(DataGridView1.CurrentCell.Value.ToString) & "   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Or dt1.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "شماره اموال تکراری می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CancelEdit()
                DataGridView1.CurrentCell.Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        End If
        ' Quantity and unit price are each rounded to two places, and their product is rounded to
        ' a whole number with Math.Round's default to-even rule. For example, 1.5 × 3 = 4.5 gives
        ' 4, while 2.5 × 3 = 7.5 gives 8.
        DataGridView1.CurrentRow.Cells.Item(9).Value = Round(Round(Val(DataGridView1.CurrentRow.Cells.Item(7).Value.ToString), 2) * Round(Val(DataGridView1.CurrentRow.Cells.Item(8).Value.ToString), 2))
        ' The totals below are re-read from g_anbar after sabt2 runs, so they reflect stored rows
        ' rather than a sum over the grid.
        sabt2()
        Try
            ' Quantity total is kept to two decimals and the amount total to whole units; any
            ' exception from the query or the conversion blanks the box instead.
            TextBox5.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  g_anbar where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "'  and noe='b' ", ClsFunction.DataType.Desimal), 2)
        Catch ex As Exception
            TextBox5.Text = ""
        End Try
        Try
            TextBox4.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(mab_k) FROM  g_anbar where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "'  and noe='b' ", ClsFunction.DataType.Desimal))
        Catch ex As Exception
            TextBox4.Text = ""
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the grid's default data-error dialog with a request for numeric input and drops the
    ''' bad value by cancelling the edit.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError

        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' On Enter, repeats the required-field checks of CellEndEdit, then calls sabt2 and insert2.
    ''' Function keys start the form's actions, and every exception is swallowed.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White


                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                        i = 0
                    Else
                        i = 1
                    End If


                    If DataGridView1.CurrentCell.ColumnIndex = 1 Then
                        Call test_code_kala1()


                    End If

                    If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 3 And Val(DataGridView1.CurrentRow.Cells(3).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "لطفا شماره درخواست را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If

                    ' For the unit amount column the test is on the line total in column 9 and
                    ' shows no message; it only marks the cell for KeyUp to return to.
                    If DataGridView1.CurrentCell.ColumnIndex = 8 And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                    End If

                    ' Runs on every Enter while the grid has rows, whatever the outcome of the
                    ' checks above.
                    sabt2()
                    If e.KeyCode <> Keys.Tab Then
                        insert2()
                    End If
                End If
            End If

            ' F1 on the item-code column opens the group picker, but only while the grid is
            ' editable.
            If DataGridView1.Rows.Count > 0 And DataGridView1.ReadOnly = False Then
                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 Then
                    Form_entakhab_goroh_kala_a.ShowDialog()
                End If
            End If
            ' F4, F5, F2, F8 and F6 call sabt_a, del, ne, b_sabt and print, whichever cell has
            ' focus.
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


    ''' <summary>
    ''' Runs after the grid's own Enter handling and turns its move to the next row into a move to
    ''' the next column. It then skips columns not meant for typing and finally jumps back to any
    ''' cell marked in j and k.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp

        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

                    ' Worked case: Enter on row 2, column 3 with i = 1 leaves the grid on row 3.
                    ' The first test fails and the next one moves to row 2, column 4. On the last
                    ' row (i = 0) the grid does not move down, so the cursor simply steps right.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 9 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    End If
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 9 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    Else

                        ' From column 8 the next column would be 9, so the cursor goes to column 1
                        ' of the row the grid moved to, starting the next line.
                        If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 9 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)

                        End If
                    End If
                    ' Columns 2 and 9 are stepped over, and from column 6 the cursor jumps two
                    ' places, skipping column 7. The checks run in sequence on the updated cell.
                    If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 9 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 6 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 2)

                    End If
                    ' A failed validation overrides all navigation above; clearing j afterwards
                    ' makes the jump happen only once.
                    If j > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If

                End If
            End If
            ' Tab leaves the grid and puts focus on the navigator's save button.
            If e.KeyCode = Keys.Tab Then
                DataGridView1.CurrentCell.Selected = False
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            End If
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                check_tadad()
            End If

        Catch ex As Exception

        End Try

        Me.Focus()

    End Sub



    ''' <summary>
    ''' Builds an issue document from the receipt in TextBox1. It writes one header row to havale_a1
    ''' and one havale_a2 row for each ticked grid line, then opens the issue form on the new issue
    ''' number. It does nothing unless g_anbar2 has a matching row flagged havale_moshatgim = '1'.
    ''' </summary>
    Private Sub sabt_havale()
        Try
            ' Clearing the current cell ends any open edit, so the loop below reads committed grid
            ' values; failure is ignored.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try




        Dim dats As New DataTable
        dats = objDbfunctions.FunQry(" select * from g_anbar2 where code_g='" & Val(TextBox1.Text) & "' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & "   and noe='b' and havale_moshatgim='1' ", ClsFunction.DataType.DataTable)

        If dats.Rows.Count < 1 Then
            Exit Sub
        End If


        ' These locals hide the form's i and j fields, so the navigation state is not touched.
        Dim i, j As Integer
        i = 1
        ' A positive number in TextBox6 is reused as the issue number. Otherwise the highest
        ' code_h in havale_a1 plus one is used; an empty result parses as 0, giving 1.
        If Val(TextBox6.Text) > 0 Then
            i = Val(TextBox6.Text)
        Else
            dats = objDbfunctions.FunQry(" select max(code_h) from havale_a1 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & "  and noe='b' ", ClsFunction.DataType.DataTable)
            If dats.Rows.Count > 0 Then
                i = Val(dats.Rows(0).Item(0).ToString) + 1
            End If
        End If

        j = 1
        ' j is the first free line number, and each ticked grid row is numbered from it by
        ' position.
        dats = objDbfunctions.FunQry(" select max(r) from havale_a2 where  code_h=" & Val(TextBox6.Text) & "  and   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & "  and noe='b' ", ClsFunction.DataType.DataTable)
        If dats.Rows.Count > 0 Then
            j = Val(dats.Rows(0).Item(0).ToString) + 1
        End If
        Dim cmd As New SqlCommand
        cmd.Connection = Form_voroda.con
        cmd.CommandText = "insert into havale_a1(salmali,code_h,date,sharh,code_a,falag,sh_gabz,noe)values(@salmali,@code_h,@date,@sharh,@code_a,@falag,@sh_gabz,@noe)"

        cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmd.Parameters.AddWithValue("@code_h", i)
        cmd.Parameters.AddWithValue("@date", TextBox2.Text)
        cmd.Parameters.AddWithValue("@sharh", "")
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        cmd.Parameters.AddWithValue("@falag", 0)
        cmd.Parameters.AddWithValue("@sh_gabz", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@noe", "b")
        ' An exception from the header insert is ignored, so the line inserts still run.
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Dim mab_k_naraft As Boolean = False
        Dim dt9 As New DataTable

        ' When the CopyMabHavale setting is true, the unit amount typed in the grid is copied to
        ' the issue. Otherwise it is replaced by the m_v_m value that Form_kardaks_kalaa1 computes
        ' for the item and date.
        dt9 = objDbfunctions.FunQry("select CopyMabHavale from sabt_asnad  ", ClsFunction.DataType.DataTable)
        If dt9.Rows.Count > 0 Then
            If dt9.Rows(0).Item(0) = True Then
                mab_k_naraft = True

            End If
        End If
        If DataGridView1.Rows.Count > 0 Then


            For ii As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Column 5 is the tick box that selects which lines are issued.
                If DataGridView1.Rows(ii).Cells(5).Value = True Then


                    Dim cmd2 As New SqlCommand


                    cmd2.Connection = Form_voroda.con
                    cmd2.CommandText = "insert into havale_a2(salmali,code_h,code_a,r,code_k_k,code_m_k,code_h_k,tadad,mab_v,noe,sh_gabz,sh_amval)values(@salmali,@code_h,@code_a,@r,@code_k_k,@code_m_k,@code_h_k,@tadad,@mab_v,@noe,@sh_gabz,@sh_amval)"

                    cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd2.Parameters.AddWithValue("@code_h", i)
                    cmd2.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))

                    ' Line numbers follow grid position, so unticked rows leave gaps: with j = 1
                    ' and rows 0 and 2 ticked, r is 1 and 3.
                    cmd2.Parameters.AddWithValue("@r", ii + j)
                    cmd2.Parameters.AddWithValue("@code_k_k", Val(DataGridView1.Rows(ii).Cells(10).Value.ToString))
                    cmd2.Parameters.AddWithValue("@code_m_k", Val(DataGridView1.Rows(ii).Cells(11).Value.ToString))
                    cmd2.Parameters.AddWithValue("@code_h_k", Val(DataGridView1.Rows(ii).Cells(1).Value.ToString))
                    cmd2.Parameters.AddWithValue("@tadad", Val(DataGridView1.Rows(ii).Cells(7).Value.ToString))
                    Dim mab_v_havale As Double = Val(DataGridView1.Rows(ii).Cells(8).Value.ToString)

                    If mab_k_naraft = False Then

                        ' The ledger form is reset and loaded with the warehouse, the two item
                        ' codes from columns 10 and 11, and the receipt date before kardex runs.
                        Call Form_kardaks_kalaa1.new1()

                        Form_kardaks_kalaa1.TextBox6.Text = Val(TextBox7.Text)
                        Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.Rows(ii).Cells(10).Value.ToString)
                        Form_kardaks_kalaa1.c_m_k = Val(DataGridView1.Rows(ii).Cells(11).Value.ToString)
                        Form_kardaks_kalaa1.TextBox13.Text = Trim(TextBox2.Text)


                        Form_kardaks_kalaa1.TextBox4.Text = ""
                        Call Form_kardaks_kalaa1.kardaks()
                        mab_v_havale = Form_kardaks_kalaa1.m_v_m

                    End If
                    ' The unit amount is rounded to the number of decimals held in
                    ' TadadMablagVahed.
                    cmd2.Parameters.AddWithValue("@mab_v", Math.Round(mab_v_havale, Convert.ToInt32(TadadMablagVahed)))
                    cmd2.Parameters.AddWithValue("@noe", "b")
                    cmd2.Parameters.AddWithValue("@sh_gabz", Val(TextBox1.Text))
                    cmd2.Parameters.AddWithValue("@sh_amval", Val(DataGridView1.Rows(ii).Cells(4).Value.ToString))

                    cmd2.ExecuteNonQuery()
                End If
            Next
            ' The issue form is opened modally with the warehouse, the text of TextBox8 and the
            ' issue number just used.
            Form_Havale_Anbar_riyali_amval.TextBox7.Text = Val(TextBox7.Text)
            Form_Havale_Anbar_riyali_amval.TextBox10.Text = Trim(TextBox8.Text)


            Form_Havale_Anbar_riyali_amval.TextBox1.Text = i
            Call Form_Havale_Anbar_riyali_amval.ShowDialog()

        End If
    End Sub

End Class
