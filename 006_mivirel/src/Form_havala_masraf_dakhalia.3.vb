' Checks and saves the rows of a voucher grid. Each row holds a warehouse code (column 1), an item
' code (column 3), a quantity (column 6), a unit price (column 7) and an amount (column 8). When a
' cell edit ends, CellEndEdit looks the warehouse up in anbar and the item up in kala for the
' current codesalmali, and fills the unit price from Form_kardaks_kalaa1.m_v_m after running its
' kardaks. It then checks the quantity and price, computes the amount and writes the row to
' havala_masraf_dakhali2 through sabt2, while sabt1 writes the header fields to
' havala_masraf_dakhali1. Every query shares Form_voroda.con, and both writers act only while
' TextBox1 and TextBox22 hold the same trimmed text.
Imports System.Data.SqlClient

Partial Public Class Form_havala_masraf_dakhalia
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by CellEndEdit to 0 when the edited cell is in the grid's last row and to 1 otherwise;
    ''' no other method here reads it.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Read only after check_tadad has run; a non-empty table makes CellEndEdit report that the
    ''' entered quantity would make warehouse stock negative.
    ''' </summary>
    Dim mojo As DataTable
    ''' <summary>
    ''' Value that CellEndEdit writes back into the quantity cell when negative stock is not
    ''' allowed.
    ''' </summary>
    Dim mojode As Single

    ''' <summary>
    ''' Resolves the item code typed in column 3 of the current row against kala. No match clears
    ''' the item cells and returns False. One match fills the item columns and the unit price and
    ''' returns True. Several matches open Form_select_kalaa so the user can choose, and return
    ''' False.
    ''' </summary>
    Private Function test_code_kala() As Boolean

        Try

            ' All kala rows of the fiscal year are loaded and matched in memory, because the code
            ' being compared is built from two columns and is not stored as one value.
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT *FROM kala where  ( salmali=@salmali)"
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "kala")

            Dim b As Integer = 0
            Dim found As Integer = 0
            Dim tedad As Integer = 0
            Dim satr As Integer
            For b = 0 To ds.Tables("kala").Rows.Count - 1
                ' An item code is columns 0 and 1 of kala, each trimmed and joined. For example,
                ' "12" and "345" match "12345" typed in column 3. tedad counts how many rows match, so
                ' duplicate codes are detected.
                If Trim(Trim(ds.Tables("kala").Rows(b).Item(0).ToString) & Trim(ds.Tables("kala").Rows(b).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) Then
                    found = 1
                    satr = b
                    tedad = tedad + 1
                End If
            Next
            ' With no match, the item code, name, unit and both code parts are reset, so a later
            ' sabt2 never stores an unknown code.
            If found = 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                ' Records the edited cell's row and column in j and k before the message box takes
                ' focus; every error path below does the same.
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentRow.Cells(3).Value = 0
                DataGridView1.CurrentRow.Cells(4).Value = ""
                DataGridView1.CurrentRow.Cells(5).Value = ""
                DataGridView1.CurrentRow.Cells(9).Value = 0
                DataGridView1.CurrentRow.Cells(10).Value = 0
                Return False
            End If
            ' satr keeps the last matching row, so it is only reliable here, where exactly one row
            ' matched. Columns 2 and 3 of kala become the name and unit, and columns 0 and 1
            ' become the two code parts in cells 9 and 10.
            If tedad = 1 Then
                DataGridView1.CurrentRow.Cells(4).Value = Trim(ds.Tables("kala").Rows(satr).Item(2).ToString)
                DataGridView1.CurrentRow.Cells(5).Value = Trim(ds.Tables("kala").Rows(satr).Item(3).ToString)
                DataGridView1.CurrentRow.Cells(9).Value = Trim(ds.Tables("kala").Rows(satr).Item(0).ToString)
                DataGridView1.CurrentRow.Cells(10).Value = Trim(ds.Tables("kala").Rows(satr).Item(1).ToString)
                test_code_kala = True
                ' new1 runs first, then the inputs are set: warehouse from cell 1, the two code
                ' parts, the date from TextBox2 and an empty TextBox4. kardaks then runs and m_v_m
                ' is read after it.
                Form_kardaks_kalaa1.new1()
                Form_kardaks_kalaa1.TextBox6.Text = Val(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                Form_kardaks_kalaa1.c_m_k = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                Form_kardaks_kalaa1.TextBox13.Text = Trim(TextBox2.Text)
                Form_kardaks_kalaa1.TextBox4.Text = ""
                Form_kardaks_kalaa1.kardaks()
                ' The unit price is taken as m_v_m rounded to two decimals, for example 1520.456
                ' becomes 1520.46.
                DataGridView1.CurrentRow.Cells(7).Value = Math.Round(Form_kardaks_kalaa1.m_v_m, 2)
            Else
                ' The filter is built from cell 3 before the next lines zero that cell, so the
                ' selection dialog still sees the typed code. With "12345", s becomes " and
                ' code_k=12345 ".
                Form_select_kalaa.s = " and code_k=" & Val(DataGridView1.CurrentRow.Cells(3).Value.ToString) & " "
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                test_code_kala = False
                DataGridView1.CurrentRow.Cells(4).Value = ""
                DataGridView1.CurrentRow.Cells(3).Value = 0
                DataGridView1.CurrentRow.Cells(5).Value = ""
                DataGridView1.CurrentRow.Cells(9).Value = 0
                DataGridView1.CurrentRow.Cells(10).Value = 0
                ' ShowDialog is modal, so this method does not return until the selection form
                ' closes, and it still returns False.
                Form_select_kalaa.ShowDialog()
            End If
            ' An exception anywhere in the Try is swallowed, and the function then returns the
            ' Boolean default, False.
            ds = Nothing
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Same lookup as test_code_kala, except that an ambiguous code opens no dialog. The row is
    ''' left unchanged and the function returns False.
    ''' </summary>
    Private Function test_code_kala1() As Boolean

        Try
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT *FROM kala where  ( salmali=@salmali)"
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "kala")

            Dim b As Integer = 0
            Dim found As Integer = 0
            Dim tedad As Integer = 0
            Dim satr As Integer
            For b = 0 To ds.Tables("kala").Rows.Count - 1
                If Trim(Trim(ds.Tables("kala").Rows(b).Item(0).ToString) & Trim(ds.Tables("kala").Rows(b).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) Then
                    found = 1
                    satr = b
                    tedad = tedad + 1
                End If
            Next
            If found = 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentRow.Cells(3).Value = 0
                DataGridView1.CurrentRow.Cells(4).Value = ""
                DataGridView1.CurrentRow.Cells(5).Value = ""
                DataGridView1.CurrentRow.Cells(9).Value = 0
                DataGridView1.CurrentRow.Cells(10).Value = 0
                Return False
            End If
            ' When tedad is greater than 1, neither branch runs, so the name, unit, code parts and
            ' price keep their previous values.
            If tedad = 1 Then
                DataGridView1.CurrentRow.Cells(4).Value = Trim(ds.Tables("kala").Rows(satr).Item(2).ToString)
                DataGridView1.CurrentRow.Cells(5).Value = Trim(ds.Tables("kala").Rows(satr).Item(3).ToString)
                DataGridView1.CurrentRow.Cells(9).Value = Trim(ds.Tables("kala").Rows(satr).Item(0).ToString)
                DataGridView1.CurrentRow.Cells(10).Value = Trim(ds.Tables("kala").Rows(satr).Item(1).ToString)
                test_code_kala1 = True
                Form_kardaks_kalaa1.new1()
                Form_kardaks_kalaa1.TextBox6.Text = Val(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                Form_kardaks_kalaa1.c_m_k = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                Form_kardaks_kalaa1.TextBox13.Text = Trim(TextBox2.Text)
                Form_kardaks_kalaa1.TextBox4.Text = ""
                Form_kardaks_kalaa1.kardaks()
                DataGridView1.CurrentRow.Cells(7).Value = Math.Round(Form_kardaks_kalaa1.m_v_m, 2)
            End If
            ds = Nothing
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Checks the warehouse code in column 1 of the current row against anbar for the fiscal year.
    ''' If found, it fills the name in column 2 and refreshes the unit price in column 7.
    ''' </summary>
    Private Function test_code_anbar() As Boolean


        ' Nothing here catches a query failure, so an exception reaches CellEndEdit.
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT *FROM anbar where code=@code and  salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@code", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "anbar")
        ' With no match, the name is blanked and the code in cell 1 is set to 0 before the error
        ' message is shown.
        If ds.Tables("anbar").Rows.Count < 1 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            DataGridView1.CurrentRow.Cells(2).Value = ""
            DataGridView1.CurrentRow.Cells(1).Value = 0
            Pmsgbox.ShowMessage(1, "انبار موجود نمی باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            test_code_anbar = False
        Else
            ' Only the first matching row is used, and its column 1 becomes the warehouse name.
            DataGridView1.CurrentRow.Cells(2).Value = Trim(ds.Tables("anbar").Rows(0).Item(1).ToString)
            test_code_anbar = True
            Form_kardaks_kalaa1.new1()
            Form_kardaks_kalaa1.TextBox6.Text = Val(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            ' Unlike test_code_kala, this passes the whole item code from cell 3 through TextBox7
            ' instead of setting c_g_k and c_m_k.
            Form_kardaks_kalaa1.TextBox7.Text = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
            Form_kardaks_kalaa1.TextBox13.Text = Trim(TextBox2.Text)
            Form_kardaks_kalaa1.TextBox4.Text = ""
            Form_kardaks_kalaa1.kardaks()
            ' Only the copy of m_v_m into cell 7 is guarded; if it fails, cell 7 keeps its old
            ' value.
            Try
                DataGridView1.CurrentRow.Cells(7).Value = Math.Round(Form_kardaks_kalaa1.m_v_m, 2)
            Catch ex As Exception
            End Try
        End If
        ds = Nothing
    End Function

    ''' <summary>
    ''' Updates the header row of havala_masraf_dakhali1 whose code_h is TextBox1. It needs a date
    ''' in TextBox2 and values in TextBox1 and TextBox8; otherwise it writes nothing.
    ''' </summary>
    Private Sub sabt1()


        ' Both writers stop at once unless TextBox1 and TextBox22 match after trimming.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Exit Sub
        End If
        Try
            If Trim(TextBox2.Text) <> "" Then
                If Trim(TextBox1.Text) <> "" And Trim(TextBox8.Text) <> "" Then
                    Dim cmd1 As New SqlCommand
                    cmd1.Connection = Form_voroda.con
                    ' Val turns TextBox1 into a number, so leading digits are kept and text with
                    ' no leading digits gives 0.
                    cmd1.CommandText = " update havala_masraf_dakhali1 set date=@date,code1=@code1,sharh=@sharh,name1=@name1,code_k=@code_k,code_m=@code_m,sum_mab=@sum_mab where code_h=" & Val(TextBox1.Text) & " and salmali=@salmali"
                    cmd1.CommandType = CommandType.Text
                    cmd1.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
                    cmd1.Parameters.AddWithValue("@code1", Val(TextBox6.Text))
                    cmd1.Parameters.AddWithValue("@sharh", Trim(TextBox3.Text))
                    cmd1.Parameters.AddWithValue("@name1", Trim(TextBox8.Text))
                    ' TextBox6 is split by position: "101205" gives code_k 101 from the first
                    ' three characters and code_m 205 from the rest.
                    cmd1.Parameters.AddWithValue("@code_k", Val(Mid(Trim(TextBox6.Text), 1, 3)))
                    cmd1.Parameters.AddWithValue("@code_m", Val(Mid(Trim(TextBox6.Text), 4)))
                    ' The total is stored without its separators: "1,250,000" is saved as 1250000.
                    cmd1.Parameters.AddWithValue("@sum_mab", Val(Replace(Trim(TextBox4.Text), ",", "")))
                    cmd1.Parameters.AddWithValue("@salmali", codesalmali & "")
                    cmd1.ExecuteNonQuery()
                End If
            End If
        Catch ex As Exception
            ' Any failure, including a connection that is not open when ExecuteNonQuery runs, is
            ' shown to the user instead of thrown.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the grid's current row back to havala_masraf_dakhali2, mapping cells 1 to 10 onto the
    ''' table's columns in order. It runs after every CellEndEdit and on every cell value change.
    ''' </summary>
    Private Sub sabt2()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Exit Sub
        End If
        ' No update is issued while the grid shows no columns.
        If DataGridView1.DisplayedColumnCount(True) > 0 Then
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Form_voroda.con
            ' The target row is chosen by voucher number, fiscal year and the row number in cell
            ' 0. This only updates existing rows, so a grid row with no stored counterpart changes
            ' nothing.
            cmd2.CommandText = " update havala_masraf_dakhali2 set code_a=@code_a,name_a=@name_a,code_k=@code_k,name_k=@name_k,vahad=@vahad,tadad=@tadad,mablag_v=@mablag_v,mablag_k=@mablag_k,code_k_g=@code_k_g,code_k_k=@code_k_k   where code_h='" & Val(TextBox1.Text) & "' and salmali=@salmali and r='" & Val(DataGridView1.CurrentRow.Cells(0).Value) & "'"
            cmd2.CommandType = CommandType.Text
            cmd2.Parameters.AddWithValue("@code_a", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
            cmd2.Parameters.AddWithValue("@name_a", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
            cmd2.Parameters.AddWithValue("@code_k", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
            cmd2.Parameters.AddWithValue("@name_k", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
            cmd2.Parameters.AddWithValue("@vahad", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
            cmd2.Parameters.AddWithValue("@tadad", Val(DataGridView1.CurrentRow.Cells(6).Value.ToString))
            cmd2.Parameters.AddWithValue("@mablag_v", Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
            cmd2.Parameters.AddWithValue("@mablag_k", Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))
            cmd2.Parameters.AddWithValue("@code_k_g", Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString))
            cmd2.Parameters.AddWithValue("@code_k_k", Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString))
            cmd2.Parameters.AddWithValue("@salmali", codesalmali & "")
            cmd2.ExecuteNonQuery()
        End If

    End Sub

    ''' <summary>
    ''' Handles the end of an edit in this order: normalize the sign, look up the code, warn about a
    ''' zero quantity or price, check stock and size limits, compute the amount, then save the row.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

        ' Negative quantities and prices are turned positive, for example "-5" becomes 5. A value
        ' that Val cannot read leaves the cell as it is.
        If DataGridView1.CurrentCell.ColumnIndex = 6 Or DataGridView1.CurrentCell.ColumnIndex = 7 Then
            Try
                DataGridView1.CurrentCell.Value = Math.Abs(Val(DataGridView1.CurrentCell.Value.ToString))
            Catch ex As Exception
            End Try
        End If

        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else : i = 1
        End If

        ' Only the edited column decides which lookup runs: 3 checks the item and 1 checks the
        ' warehouse.
        If DataGridView1.CurrentCell.ColumnIndex = 3 Then
            test_code_kala()
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
            test_code_anbar()
        End If
        ' A zero quantity only triggers a warning; the value is kept and later saved.
        If DataGridView1.CurrentCell.ColumnIndex = 6 AndAlso Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 7 AndAlso Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا مبلغ واحد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If


        ' Runs for every edited column. The stock check below runs it again before reading mojo.
        check_tadad()


        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' The stock-sign, quantity-size and total-length checks run only after column 6 has been edited.
        If DataGridView1.CurrentCell.ColumnIndex = 6 Then
            ' The negative-stock setting is read from the first row of sabt_asnad, even though it
            ' is stored in the dataset under the name "anbar".
            da.SelectCommand.CommandText = "SELECT forosh_ba_mojode_manfi FROM sabt_asnad "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "anbar")

            check_tadad()
            If mojo.Rows.Count > 0 Then
                ' A bit column reads as "False" only when it is 0. That case blocks the entry: the
                ' quantity is reset to mojode and check_tadad runs again. NULL or 1 leads to the
                ' information-only branch.
                If ds.Tables("anbar").Rows(0).Item(0).ToString = "False" Then
                    DataGridView1.CurrentRow.Cells(6).Value = mojode
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "تعداد وارده موجودی انبار را منفی می کند ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    check_tadad()
                Else
                    ' When negative stock is allowed, the same text is shown only as information,
                    ' and the entered quantity is kept.
                    Pmsgbox.ShowMessage(1, "تعداد وارده موجودی انبار را منفی می کند ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If

            Try
                ' Quantities above 9999999.99 are reset to 0.
                If DataGridView1.CurrentCell.ColumnIndex = 6 And Val(DataGridView1.CurrentCell.Value.ToString) > 9999999.99 Then
                    Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView1.CurrentCell.Value = 0
                    DataGridView1.CurrentRow.Cells(6).Value = 0
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                End If
            Catch ex As Exception
            End Try

            ' The total is measured as TextBox4 without commas. "1,234,567,890,123" has 13 digits,
            ' so the quantity and the amount cell are zeroed.
            If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then
                Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(8).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
            ds = Nothing
        End If

        Try
            ' Applies to any edit of column 7: unit prices above 99999999999.99 are reset to 0.
            If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentCell.Value.ToString) > 99999999999.99 Then
                Pmsgbox.ShowMessage(1, " مبلغ وارده بیشتر از یازده رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(7).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        Catch ex As Exception
        End Try

        ' Both factors are rounded to two decimals, and the product is rounded to a whole number
        ' using Math.Round's round-half-to-even rule: 2.5 × 1 gives 2, and 3.5 × 1 gives 4.
        DataGridView1.CurrentRow.Cells(8).Value = Math.Round(Math.Round(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString), 2) * Math.Round(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString), 2))

        ' Each value this handler writes also raises CellValueChanged, so the row can be written
        ' several times during one edit.
        sabt2()
    End Sub

    ''' <summary>
    ''' Saves the current row on any value change, including changes made in code, as long as at
    ''' least one row is displayed.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            sabt2()
        End If
    End Sub

End Class
