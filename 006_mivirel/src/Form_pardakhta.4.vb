' Handles entry of a payment's check rows in DataGridView2 and saves the payment header and check
' rows to pardakht1 and pardakht2. CellEndEdit corrects and validates the edited cell, calls
' sabt_chek1 or sabt_chek2 depending on which column changed, then runs sabt2 and sum_show. On
' Enter, KeyDown repeats the validation and appends a new empty check row through insert1 once the
' last row is complete. KeyUp then moves the current cell using the field i and the error cell
' kept in j and k. insert writes a header row only when none exists with the same code_p and
' fiscal year.
Imports System.Data.SqlClient
Imports System.Globalization
Partial Public Class Form_pardakhta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 0 when the cell just edited or entered was in the last grid row, 1 otherwise; CellEndEdit
    ''' and KeyDown set it and KeyUp reads it to choose where Enter moves.
    ''' </summary>
    Dim i As Integer
#Region "دریافت اقلام چک"
    ''' <summary>
    ''' Runs after each edit in the check grid. The columns used are 1 bank code, 2 bank name, 3
    ''' amount, 4 check number and 5 Persian date. Each branch below tests the column on its own, so
    ''' several can run for one edit, in the order written.
    ''' </summary>
    Private Sub DataGridView2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        sabt_chek2(sh_chek, code_b)
        Try
            If DataGridView2.CurrentCell.ColumnIndex = 3 Then
                ' A negative amount is stored as positive, e.g. -500 becomes 500; if this throws,
                ' the error is ignored and the cell keeps what was typed.
                DataGridView2.CurrentCell.Value = Math.Abs(DataGridView2.CurrentCell.Value)
            End If
        Catch ex As Exception

        End Try
        Try
            If DataGridView2.CurrentCell.ColumnIndex = 5 Then
                ' The digits are punctuated again as a Persian date, so "14020315" and
                ' "1402/03/15" both become "1402/03/15".
                DataGridView2.CurrentCell.Value() = Format(Val(Replace(Trim(DataGridView2.CurrentCell.Value.ToString), "/", "")), "####/##/##")
            End If
        Catch ex As Exception

        End Try
        DataGridView2.RowsDefaultCellStyle.SelectionBackColor = Color.White
        If DataGridView2.CurrentCell.RowIndex = DataGridView2.RowCount - 1 Then
            i = 0
        Else
            i = 1
        End If
        ' ShamsiToMiladi returns "0" for any malformed date and IsDate("0") is False, so a bad
        ' date clears the cell; j and k keep the cell so that KeyUp can return focus to it.
        If DataGridView2.CurrentCell.ColumnIndex = 5 And IsDate(ShamsiToMiladi(DataGridView2.CurrentRow.Cells(5).Value.ToString)) = False Then
            j = DataGridView2.CurrentCell.RowIndex
            k = DataGridView2.CurrentCell.ColumnIndex
            DataGridView2.CurrentRow.Cells(5).Value = ""
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
        End If
        ' A zero amount passes the row's current check number to sabt_chek2 before that number is
        ' reset to 0.
        If DataGridView2.CurrentCell.ColumnIndex = 3 And Val(DataGridView2.CurrentRow.Cells(3).Value.ToString) = 0 Then

            sabt_chek2(Val(DataGridView2.CurrentRow.Cells(4).Value.ToString), DataGridView2.CurrentCell.RowIndex)
            DataGridView2.CurrentRow.Cells(4).Value = 0

            j = DataGridView2.CurrentCell.RowIndex
            k = DataGridView2.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا مبلغ چک را  وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
        End If
        If DataGridView2.CurrentCell.ColumnIndex = 4 And Val(DataGridView2.CurrentRow.Cells(4).Value.ToString) = 0 Then
            DataGridView2.CurrentRow.Cells(4).Value = 0
            j = DataGridView2.CurrentCell.RowIndex
            k = DataGridView2.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا شماره چک را  وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
        End If


        ' A positive amount on a row with no check number gets the next number from max_sh_chek,
        ' which is then passed to sabt_chek1. The zero-amount branch above can't lead here in the
        ' same edit, because it needs an amount of 0.
        If DataGridView2.CurrentCell.ColumnIndex = 3 And Val(DataGridView2.CurrentRow.Cells(3).Value.ToString) > 0 And Val(DataGridView2.CurrentRow.Cells(4).Value.ToString) = 0 Then
            DataGridView2.CurrentRow.Cells(4).Value = max_sh_chek()
            sabt_chek1(CDec(DataGridView2.CurrentRow.Cells(4).Value.ToString), DataGridView2.CurrentCell.RowIndex)
        End If
        If DataGridView2.CurrentCell.ColumnIndex = 4 Then

            ' The typed number is compared with sh_chek. When they differ and test_sh_chek returns
            ' True, sabt_chek1 gets the new number and then sabt_chek2 gets sh_chek. When
            ' test_sh_chek returns False, neither is called.
            If CDec(DataGridView2.CurrentRow.Cells(4).Value.ToString) <> sh_chek Then
                If test_sh_chek() = True Then
                    sabt_chek1(CDec(DataGridView2.CurrentRow.Cells(4).Value.ToString), DataGridView2.CurrentCell.RowIndex)
                    sabt_chek2(sh_chek, DataGridView2.CurrentCell.RowIndex)

                End If
            Else
                sabt_chek1(CDec(DataGridView2.CurrentRow.Cells(4).Value.ToString), DataGridView2.CurrentCell.RowIndex)

            End If


        End If


        If DataGridView2.CurrentCell.ColumnIndex = 5 Then
            sabt_chek1(CDec(DataGridView2.CurrentRow.Cells(4).Value.ToString), DataGridView2.CurrentCell.RowIndex)
        End If
        ' A changed bank code passes the row's check number and code_b to sabt_chek2 and clears
        ' amount and number to 0 before test_code_bank runs.
        If DataGridView2.CurrentCell.ColumnIndex = 1 Then
            sabt_chek2(Val(DataGridView2.CurrentRow.Cells(4).Value.ToString), code_b)
            DataGridView2.CurrentRow.Cells(3).Value = 0
            DataGridView2.CurrentRow.Cells(4).Value = 0
            test_code_bank()
        End If
        If DataGridView2.CurrentCell.ColumnIndex = 3 And Val(DataGridView2.CurrentRow.Cells(3).Value.ToString) > 0 And Val(DataGridView2.CurrentRow.Cells(4).Value.ToString) > 0 Then
            sabt_chek1(CDec(DataGridView2.CurrentRow.Cells(4).Value.ToString), DataGridView2.CurrentCell.RowIndex)
        End If

        ' sabt2 and sum_show run after every edit, whichever column changed.
        sabt2()
        sum_show()
    End Sub
    ''' <summary>
    ''' Converts a Persian date written exactly as yyyy/mm/dd (10 characters) to a Gregorian short
    ''' date string in the current culture, e.g. "1402/01/01" gives 21 March 2023. Any other input,
    ''' or a day that does not exist, returns "0", because the Integer 0 is converted to the String
    ''' return type. Callers test the result with IsDate.
    ''' </summary>
    Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then
            Return 0
        End If
        Try
            If ShamsiDate.Length <> 10 Then

                Return 0
            Else

                Dim PerCal As New PersianCalendar()
                Dim MiDt As DateTime
                ' The fixed positions assume a two-digit month and day: year at 0-3, month at 5-6,
                ' day at 8-9. The substrings are converted to Integer implicitly.
                MiDt = PerCal.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, PersianCalendar.PersianEra)
                Return MiDt.ToShortDateString
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' On Enter this repeats the checks of CellEndEdit without changing any cell and sets i, j and
    ''' k for KeyUp. The highlight is made white here and restored in KeyUp, so the cell the grid
    ''' passes through in between isn't shown as selected.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Enter Then
            If DataGridView2.Rows.Count > 0 Then
                DataGridView2.RowsDefaultCellStyle.SelectionBackColor = Color.White
                If DataGridView2.CurrentCell.RowIndex = DataGridView2.RowCount - 1 Then
                    i = 0
                Else
                    i = 1
                End If
                If DataGridView2.CurrentCell.ColumnIndex = 5 And IsDate(ShamsiToMiladi(DataGridView2.CurrentRow.Cells(5).Value.ToString)) = False Then
                    j = DataGridView2.CurrentCell.RowIndex
                    k = DataGridView2.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                End If
                If DataGridView2.CurrentCell.ColumnIndex = 3 And Val(DataGridView2.CurrentRow.Cells(3).Value.ToString) = 0 Then
                    j = DataGridView2.CurrentCell.RowIndex
                    k = DataGridView2.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "لطفا مبلغ چک را  وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                End If
                If DataGridView2.CurrentCell.ColumnIndex = 4 And Val(DataGridView2.CurrentRow.Cells(4).Value.ToString) = 0 Then
                    j = DataGridView2.CurrentCell.RowIndex
                    k = DataGridView2.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "لطفا شماره چک را  وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                End If


                If DataGridView2.CurrentCell.ColumnIndex = 1 Then
                    test_code_bank()
                End If
                sabt2()
                ' A new empty check row is added only from the date column of the last row, and
                ' only when TextBox10 is 0 and the row has a non-zero bank code, a bank name, a
                ' valid date and a non-zero check number. The amount is not tested here.
                If DataGridView2.CurrentCell.ColumnIndex = 5 And Val(TextBox10.Text) = 0 Then
                    If Val(DataGridView2.CurrentRow.Cells(1).Value.ToString) <> 0 And Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString) <> "" And IsDate(ShamsiToMiladi(DataGridView2.CurrentRow.Cells(5).Value.ToString)) And Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString) <> "" And Val(DataGridView2.CurrentRow.Cells(4).Value.ToString) <> 0 And DataGridView2.CurrentCell.RowIndex = DataGridView2.Rows.Count - 1 Then

                        insert1()

                    End If
                End If
            End If
        End If
        Try
            ' F1 on the bank code column opens Form_entakhab_bank_pardakht_a modally, under the
            ' same TextBox10 condition as insert1.
            If DataGridView2.CurrentCell.ColumnIndex = 1 And e.KeyCode = Keys.F1 And Val(TextBox10.Text) = 0 Then

                Form_entakhab_bank_pardakht_a.ShowDialog()

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Moves the current cell after Enter and maps function keys to form actions: F2 ne1, F4
    ''' sabt_a, F5 del, F6 print, F8 b_sabt. Escape reloads the grid with db_show.
    ''' </summary>
    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        If e.KeyCode = Keys.Escape Then
            db_show()
        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView2.Rows.Count > 0 Then
                DataGridView2.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                ' The grid's own Enter handling moves down one row before KeyUp runs. On the last
                ' row (i = 0) there is no row below, so the cell moves right in the same row.
                ' Otherwise (i = 1) it goes back up a row and one column right, so Enter walks
                ' across the row. E.g. Enter on row 2 column 3 lands the grid on row 3, and this
                ' puts it on row 2 column 4.
                If (i = 0 Or DataGridView2.CurrentCell.RowIndex = 0) And DataGridView2.CurrentCell.ColumnIndex + 1 < 6 Then
                    DataGridView2.CurrentCell = DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex).Cells(DataGridView2.CurrentCell.ColumnIndex + 1)
                End If
                If i = 1 And DataGridView2.CurrentCell.RowIndex > 0 And DataGridView2.CurrentCell.ColumnIndex + 1 < 6 Then
                    DataGridView2.CurrentCell = DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex - 1).Cells(DataGridView2.CurrentCell.ColumnIndex + 1)
                Else
                    ' After the date column (5) with i = 1, the cell goes to the bank code (column
                    ' 1) of the row the grid moved down to, which is the next row.
                    If i = 1 And DataGridView2.CurrentCell.RowIndex > 0 And DataGridView2.CurrentCell.ColumnIndex + 1 = 6 Then
                        DataGridView2.CurrentCell = DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex).Cells(1)
                    End If
                End If


                ' A cell that failed validation overrides the move above. j is reset to -1 so the
                ' jump happens only once, and an index that is no longer valid is ignored.
                If j > -1 Then
                    Try
                        DataGridView2.CurrentCell = DataGridView2.Rows(j).Cells(k)

                        DataGridView2.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    Catch ex As Exception

                    End Try
                    j = -1

                End If

            End If
        End If
        Try
            ' Enter never leaves the cursor on the bank name column; it moves on to the amount.
            If DataGridView2.CurrentCell.ColumnIndex = 2 And e.KeyCode = Keys.Enter Then
                DataGridView2.CurrentCell = DataGridView2.CurrentRow.Cells(3)

            End If
        Catch ex As Exception

        End Try
        If e.KeyCode = Keys.F4 Then
            sabt_a()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        If e.KeyCode = Keys.F2 Then
            ne1()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
        If e.KeyCode = Keys.Escape Then
            ' The position is saved before db_show reloads the grid and restored afterwards. If
            ' the old row no longer exists, the exception is ignored.
            Dim r, c As Integer
            r = 0
            c = 0
            Try
                r = DataGridView2.CurrentCell.RowIndex
                c = DataGridView2.CurrentCell.ColumnIndex
            Catch ex As Exception

            End Try

            db_show()
            Try

                Me.ActiveControl = DataGridView2
                DataGridView2.CurrentCell = DataGridView2.Rows(r).Cells(c)

            Catch ex As Exception

            End Try


        End If

    End Sub
    ''' <summary>
    ''' Writes the payment header to pardakht1 only if no row with code_p = Val(TextBox1.Text)
    ''' exists for the fiscal year; an existing header is left unchanged. i1 and i2 decide whether
    ''' the codes of the open Form_factor_kharid_a and Form_factor_b_forosh_a are stored (1) or 0 is
    ''' stored (-2).
    ''' </summary>
    Public Sub insert()
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        Dim i1, i2 As Integer
        i1 = -1
        i2 = -1

        ' The purchase invoice code is linked only when Form_factor_kharid_a is visible and no
        ' pardakht1 row for that year already holds it, so this method never stores an invoice
        ' code that is already present.
        If Form_factor_kharid_a.Visible Then
            da.SelectCommand.CommandText = "SELECT code_f_kh FROM  pardakht1  where code_f_kh=@code_f_kh and salmali=@salmali"
            da.SelectCommand.Parameters.Clear()
            da.SelectCommand.Parameters.AddWithValue("@code_f_kh", Form_factor_kharid_a.TextBox1.Text)
            ' If(codesalmali, "") sends an empty string when codesalmali is Nothing.
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da.SelectCommand.CommandType = CommandType.Text
            ' Each query fills its own DataTable name in the shared DataSet, so the row counts
            ' don't mix.
            da.Fill(ds, "factor_forosh2")

            If ds.Tables("factor_forosh2").Rows.Count <= 0 Then
                i1 = 1
            Else
                i1 = -2
            End If
        Else
            i1 = -2

        End If

        If Form_factor_b_forosh_a.Visible Then
            da.SelectCommand.CommandText = "SELECT code_f_b_fo FROM  pardakht1 where code_f_b_fo=@code_f_b_fo and salmali=@salmali"
            da.SelectCommand.Parameters.Clear()
            da.SelectCommand.Parameters.AddWithValue("@code_f_b_fo", Form_factor_b_forosh_a.TextBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_forosh3")

            If ds.Tables("factor_forosh3").Rows.Count <= 0 Then
                i2 = 1

            Else
                i2 = -2
            End If

        Else
            i2 = -2
        End If


        da.SelectCommand.CommandText = "SELECT * FROM  pardakht1  where code_p=@code_p and salmali=@salmali"
        da.SelectCommand.Parameters.Clear()
        da.SelectCommand.Parameters.AddWithValue("@code_p", CStr(Val(TextBox1.Text)))
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_forosh1")

        If ds.Tables("factor_forosh1").Rows.Count < 1 Then
            Dim cmd3 As New SqlCommand
            cmd3.Connection = Form_voroda.con

            cmd3.CommandText = "insert into pardakht1(salmali,code_p,date,code_k_d,code_m_d,code_k_p,code_m_p,vaghe_nagde,chek_shercat,chek_moshtary,sharh,code_f_kh,code_f_b_fo,sum,sum_ch_sh,sum_ch_mo)values(@salmali,@code_p,@date,@code_k_d,@code_m_d,@code_k_p,@code_m_p,@vaghe_nagde,@chek_shercat,@chek_moshtary,@sharh,@code_f_kh,@code_f_b_fo,@sum,@sum_ch_sh,@sum_ch_mo)"
            cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            Dim cod As Integer

            ' A blank TextBox1 takes a new code from max_code; otherwise the typed value is used
            ' as a number.
            If Trim(TextBox1.Text) = "" Then
                cod = max_code()
                cmd3.Parameters.AddWithValue("@code_p", cod)
            Else
                cmd3.Parameters.AddWithValue("@code_p", Val(TextBox1.Text))
                cod = Val(TextBox1.Text)
            End If
            cmd3.Parameters.AddWithValue("@date", TextBox2.Text)
            cmd3.Parameters.AddWithValue("@code_k_d", TextBox9.Text)
            cmd3.Parameters.AddWithValue("@code_m_d", TextBox7.Text)
            cmd3.Parameters.AddWithValue("@code_k_p", TextBox11.Text)
            cmd3.Parameters.AddWithValue("@code_m_p", TextBox8.Text)
            ' Thousands separators are removed before Val, e.g. "1,250,000" becomes 1250000.
            cmd3.Parameters.AddWithValue("@vaghe_nagde", Val(Replace(TextBox12.Text, ",", "")))
            cmd3.Parameters.AddWithValue("@chek_shercat", True)
            cmd3.Parameters.AddWithValue("@chek_moshtary", True)
            cmd3.Parameters.AddWithValue("@sharh", TextBox13.Text)
            If i1 = 1 Then
                cmd3.Parameters.AddWithValue("@code_f_kh", Trim(Form_factor_kharid_a.TextBox1.Text))
            Else
                cmd3.Parameters.AddWithValue("@code_f_kh", 0)
            End If
            If i2 = 1 Then
                cmd3.Parameters.AddWithValue("@code_f_b_fo", Trim(Form_factor_b_forosh_a.TextBox1.Text))
            Else
                cmd3.Parameters.AddWithValue("@code_f_b_fo", 0)
            End If
            ' All three totals start at 0.
            cmd3.Parameters.AddWithValue("@sum", 0)
            cmd3.Parameters.AddWithValue("@sum_ch_sh", 0)
            cmd3.Parameters.AddWithValue("@sum_ch_mo", 0)
            Try


                cmd3.ExecuteNonQuery()


                ' The code is written back to TextBox1 and TextBox22 only after the insert
                ' succeeds, and then sabt1 runs. On failure the database message is shown and the
                ' boxes keep their values.
                TextBox1.Text = cod
                TextBox22.Text = cod
                sabt1()

            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)

            End Try

        End If
        ds = Nothing
    End Sub
    ''' <summary>
    ''' Adds one empty check row to pardakht2 for the current payment code, then reloads the grid
    ''' and selects column 0 of its last row. Nothing happens unless TextBox10 is 0.
    ''' </summary>
    Private Sub insert1()
        If Val(TextBox10.Text) = 0 Then
            Dim cmd3 As New SqlCommand
            cmd3.Connection = Form_voroda.con


            cmd3.CommandText = "insert into pardakht2(salmali,code_p,r,date_chek,code_bank,name_bank,code_chek,sh_chek)values(@salmali,@code_p,@r,@date_chek,@code_bank,@name_bank,@code_chek,@sh_chek)"
            cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            cmd3.Parameters.AddWithValue("@code_p", TextBox1.Text)
            ' r is one more than the grid's row count, e.g. 3 rows give r = 4.
            cmd3.Parameters.AddWithValue("@r", DataGridView2.Rows.Count + 1)
            Dim data12 As String = RTrim(Form_main.data1)
            cmd3.Parameters.AddWithValue("@date_chek", data12)
            Try


                ' Bank code and name are copied from the current row. A cell with no value makes
                ' ToString throw, and the catch then supplies empty strings.
                cmd3.Parameters.AddWithValue("@code_bank", Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString))
                cmd3.Parameters.AddWithValue("@name_bank", Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString))
            Catch ex As Exception
                cmd3.Parameters.AddWithValue("@code_bank", "")
                cmd3.Parameters.AddWithValue("@name_bank", "")
            End Try

            ' code_chek is the number after max_code_chek. sh_chek starts at 0, the value
            ' CellEndEdit treats as a missing check number.
            cmd3.Parameters.AddWithValue("@code_chek", max_code_chek() + 1)
            cmd3.Parameters.AddWithValue("@sh_chek", 0)
            Try


                cmd3.ExecuteNonQuery()
                db_show()
                Me.ActiveControl = DataGridView2
                DataGridView2.CurrentCell = DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(0)

            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            End Try

        End If
    End Sub
#End Region
End Class
