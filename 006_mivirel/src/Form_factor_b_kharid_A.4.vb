' Runs the line grid and header fields of an invoice form, here called a purchase-return invoice
' (factor_b_kharid1 holds headers and factor_b_kharid2 holds lines). Editing a grid cell checks
' the item and warehouse codes, rejects zero or oversized quantities and prices, and checks the
' negative-stock setting. It then recomputes the line amount, saves, sums the stored lines into
' TextBox5 and TextBox4, and derives the discount in TextBox10. Every query uses the shared
' connection Form_voroda.con, and most filter by the fiscal year in codesalmali. Saving through
' ComboBox1 and deleting both first require TextBox1 to equal TextBox22. TextBox9 switches the
' form between locked and editable.
Imports System.Data.sqlclient
Partial Public Class Form_factor_b_kharid_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CellEndEdit reads its row count right after calling check_tadad; any row there leads to the
    ''' negative-stock handling.
    ''' </summary>
    Dim mojo As DataTable

    ''' <summary>
    ''' Checks the code in cell 2 against every item of the fiscal year. With no match it resets the
    ''' code and clears the dependent cells, and with one or more matches it leaves the row as it
    ''' is. It sets no return value, so callers get False, and any error is caught and dropped.
    ''' </summary>
    Function test_code_kala1() As Boolean
        Try
            Dim da1 As New SqlClient.SqlDataAdapter
            Dim ds1 As New DataSet
            da1.SelectCommand = New SqlClient.SqlCommand
            da1.SelectCommand.Connection = Form_voroda.con
            ' The query filters only by fiscal year, so the code match itself is done in the loop
            ' below.
            da1.SelectCommand.CommandText = "SELECT *FROM kala where  ( salmali=@salmali)"
            ' Appending "" turns a Nothing fiscal-year code into an empty string, so the parameter
            ' always has a value.
            da1.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(ds1, "kala")

            Dim found As Integer = 0
            Dim satr As Integer = 0
            Dim tedad As Integer = 0

            For ii As Integer = 0 To ds1.Tables("kala").Rows.Count - 1
                ' An item matches when its first two columns, trimmed and joined, equal the code
                ' typed in cell 2. For example, columns "12" and "05" match "1205". found marks a hit
                ' and tedad counts the hits.
                If Trim(Trim(ds1.Tables("kala").Rows(ii).Item(0).ToString) + Trim(ds1.Tables("kala").Rows(ii).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) Then
                    found = 1
                    satr = ii
                    tedad = tedad + 1
                End If
            Next
            ' Without a match, the code goes to 0 and cells 6, 3, 10 and 11 are cleared, so no
            ' stale item data stays on the line.
            If found = 0 Then
                DataGridView1.CurrentRow.Cells(2).Value = 0
                DataGridView1.CurrentRow.Cells(6).Value = ""
                DataGridView1.CurrentRow.Cells(3).Value = ""
                DataGridView1.CurrentRow.Cells(10).Value = 0
                DataGridView1.CurrentRow.Cells(11).Value = 0
            ElseIf tedad = 1 Then
            Else
            End If
            ds1 = Nothing
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Looks up the warehouse code in cell 4 for the fiscal year in Form_main.TextBox5. If no
    ''' warehouse row is found, it sets the code to 0 and clears cell 5.
    ''' </summary>
    Function test_code_anbar1() As Boolean
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT code FROM sal_mali  where  name=@name"
        da.SelectCommand.Parameters.AddWithValue("@name", Trim(ComboBox1.Text))
        da.Fill(ds, "sal_mali")
        ' Val turns the cell text into a number before it goes into the SQL text, so " 7 " becomes
        ' 7 and non-numeric text becomes 0. The command and its parameters are reused from the
        ' first fill.
        da.SelectCommand.CommandText = "SELECT *FROM anbar where code='" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' and  salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@salmali", Trim(Form_main.TextBox5.Text))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "anbar")

        If ds.Tables("anbar").Rows.Count < 1 Then
            DataGridView1.CurrentRow.Cells(5).Value = ""
            DataGridView1.CurrentRow.Cells(4).Value = 0
        Else
        End If
        ds = Nothing

    End Function

    ''' <summary>
    ''' Handles the end of every cell edit in this order: sign cleanup, code lookups, zero checks,
    ''' the stock-setting check and digit limits. Then it computes the line amount, saves, re-sums
    ''' all lines, computes the discount and saves the header. Later steps read cells that earlier
    ''' steps may have zeroed.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 7 Or DataGridView1.CurrentCell.ColumnIndex = 8 Then
                ' Quantity (7) and unit price (8) are stored as absolute values, so -3 becomes 3.
                ' A non-numeric value throws, and the catch leaves it as typed.
                DataGridView1.CurrentCell.Value = Math.Abs(DataGridView1.CurrentCell.Value)
            End If
        Catch ex As Exception
        End Try
        ' Undoes the LightSkyBlue highlight that CellClick sets.
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else
            i = 1
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
        End If

        ' Column 7 triggers both lookups, so entering a quantity also re-checks the item and the
        ' warehouse of that line.
        If DataGridView1.CurrentCell.ColumnIndex = 2 Or DataGridView1.CurrentCell.ColumnIndex = 7 Then
            test_code_kala()
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 7 Then
            test_code_anbar()
        End If
        ' Val of an empty or non-numeric cell is 0, so a blank quantity shows the same "enter the
        ' quantity" error as an explicit 0.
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
        ' When the line amount in cell 9 is still 0 after a price edit, nothing is shown.
        If DataGridView1.CurrentCell.ColumnIndex = 8 And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If

        da = New SqlClient.SqlDataAdapter
        ds = New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' Only quantity edits read the negative-stock flag from the first row of sabt_asnad. If
        ' mojo has rows, the flag decides between blocking the quantity and only warning.
        If DataGridView1.CurrentCell.ColumnIndex = 7 Then
            da.SelectCommand.CommandText = "SELECT forosh_ba_mojode_manfi FROM sabt_asnad "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "anbar")
            check_tadad()
            If mojo.Rows.Count > 0 Then
                ' A bit column gives "False" through ToString. Only an explicit false blocks, by
                ' zeroing quantity and amount, while true or NULL (which gives "") only shows an
                ' information message.
                If ds.Tables("anbar").Rows(0).Item(0).ToString = "False" Then
                    DataGridView1.CurrentRow.Cells(7).Value = 0
                    DataGridView1.CurrentRow.Cells(9).Value = 0
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "تعداد وارده موجودی انبار را منفی می کند ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    check_tadad()
                Else
                    Pmsgbox.ShowMessage(1, "تعداد وارده موجودی انبار را منفی می کند ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If
        End If
        Try
            ' The limit allows at most 11 integer digits, so 99999999999 passes and 100000000000
            ' resets the price and amount to 0.
            If DataGridView1.CurrentCell.ColumnIndex = 8 And Val(DataGridView1.CurrentCell.Value.ToString) > 99999999999.99 Then
                Pmsgbox.ShowMessage(1, " مبلغ وارده بیشتر از یازده رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(9).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        Catch ex As Exception
        End Try
        Try
            ' The quantity limit is seven integer digits: 9999999 passes and 10000000 resets the
            ' quantity and amount to 0.
            If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentCell.Value.ToString) > 9999999.99 Then
                Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(9).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        Catch ex As Exception

        End Try
        ' Price and quantity are each rounded to two decimals, and the product is rounded to a
        ' whole number with banker's rounding. Example: 1500.5 × 3 = 4501.5, which gives 4502, and
        ' 2.5 would give 2.
        DataGridView1.CurrentRow.Cells(9).Value = Math.Round(Math.Round(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString), 2) * Math.Round(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString), 2))
        ' Runs before the totals query below, which reads the stored lines from factor_b_kharid2
        ' rather than the grid.
        sabt2()
        '-----------------------------------------------مجموع قیمت ردیفها
        da.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  factor_b_kharid2 where code_f_b=@code_f_b and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        da.SelectCommand.CommandType = CommandType.Text
        ' An aggregate without GROUP BY always returns one row, with NULL sums when no lines
        ' exist. Val("") then gives 0, so both totals become 0.
        da.Fill(ds, "factor_kh92")
        If ds.Tables("factor_kh92").Rows.Count > 0 Then
            ' Setting TextBox5 fires TextBox5_TextChanged_1, which adds thousands separators to
            ' the quantity total.
            TextBox5.Text = Val(ds.Tables("factor_kh92").Rows(0).Item(0).ToString)
            TextBox4.Text = Val(ds.Tables("factor_kh92").Rows(0).Item(1).ToString)
        End If
        ds = Nothing

        ' Commas are removed first because Val stops at a comma: Val("1,200,000") is 1. With a
        ' total of 1,200,000 and 5 in TextBox12, the discount is 1200000 × 5 / 100 = 60000.
        TextBox10.Text = Val(Replace(TextBox4.Text, ",", "")) * Val(TextBox12.Text) / 100

        sabt1()
        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
            cheke_factor()
        End If
        ' Counts characters of the total without commas, so 1234567890123 (13 characters) fails. A
        ' decimal point also counts, so 1234567890.55 fails as well.
        If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then
            Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentCell.Value = 0
            DataGridView1.CurrentRow.Cells(8).Value = 0
            DataGridView1.CurrentRow.Cells(9).Value = 0
            ' CellValueChanged has saved the zeroed line and summed TextBox5 and TextBox4 again;
            ' the discount and the header follow the new total.
            TextBox10.Text = Val(Replace(TextBox4.Text, ",", "")) * Val(TextBox12.Text) / 100
            sabt1()
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If
    End Sub
    ''' <summary>
    ''' Pressing Enter in ComboBox1 saves the header and the lines, moves focus to the first grid
    ''' cell and saves the header again. If TextBox1 and TextBox22 differ, it only shows a message
    ''' that another user has the invoice open.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
                insert_a()
                insert2()
                ' Deselecting first and then setting CurrentCell leaves the grid at row 0, column
                ' 0 without a selection highlight left over from before.
                DataGridView1.Rows(0).Cells(0).Selected = False
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                Me.ActiveControl = DataGridView1
                DataGridView1.Focus()
                sabt1()
            Else
                Pmsgbox.ShowMessage(1, " فاکتور شماره " + TextBox1.Text + " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End If
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Replaces every typed character with Chr(0), so ComboBox1 text cannot be typed. KeyDown
        ' still runs first, so Enter keeps working.
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' A click turns the selection colour to LightSkyBlue and selects the whole row when column 0
    ''' is clicked. On a non-empty grid it also clears TextBox21 and calls check_tadad. Any error is
    ''' caught and dropped.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

            If DataGridView1.DisplayedRowCount(True) > 0 Then
                If DataGridView1.CurrentCell.ColumnIndex = 0 Then
                    DataGridView1.CurrentRow.Selected = True
                End If
            End If
            If DataGridView1.Rows.Count > 0 Then
                TextBox21.Clear()
                check_tadad()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes the invoice in TextBox1 only when several guards pass. TextBox1 must equal TextBox22
    ''' and must not be blank, TextBox9 must be empty, the header must exist for the fiscal year,
    ''' and the user must confirm. Each failed guard shows its own message.
    ''' </summary>
    Private Sub del()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " + TextBox1.Text + " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox1.Text) <> "" Then
            If TextBox9.Text = "" Then
                Dim da As New SqlClient.SqlDataAdapter
                Dim ds As New DataSet
                Dim cmd As SqlClient.SqlCommand
                da.SelectCommand = New SqlClient.SqlCommand
                da.SelectCommand.Connection = Form_voroda.con
                da.SelectCommand.CommandText = "SELECT * FROM  factor_b_kharid1  where code_f_b=@code_f_b and salmali=@salmali"
                da.SelectCommand.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
                da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "factor_b_kharid1")
                If ds.Tables("factor_b_kharid1").Rows.Count > 0 Then
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فاکتور برگشت از خرید شماره" + TextBox1.Text + "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        cmd = New SqlClient.SqlCommand
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " delete from factor_b_kharid1 where code_f_b=@code_f_b and salmali=@salmali"
                        cmd.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
                        cmd.Parameters.AddWithValue("@salmali", codesalmali & "")
                        cmd.CommandType = CommandType.Text
                        cmd.ExecuteNonQuery()
                        ' The same command still carries @code_f_b and @salmali from the header
                        ' delete, so the lines are removed under the same invoice and year.
                        cmd.CommandText = " delete from factor_b_kharid2 where code_f_b=@code_f_b and salmali=@salmali"
                        cmd.CommandType = CommandType.Text
                        cmd.ExecuteNonQuery()
                        ' Sets code_f_b_kh back to 0 on the daryaft1 rows linked to this invoice.
                        ' This filter takes the fiscal year from Form_main.TextBox5, while the
                        ' deletes above use codesalmali.
                        modPublic.objDbfunctions.FunQry(" update daryaft1 set code_f_b_kh =0   where code_f_b_kh=" & Val(TextBox1.Text) & " and salmali=" & Val(Form_main.TextBox5.Text) & "", ClsFunction.DataType.DataTable)
                        TextBox1.Text = ""
                        ne()

                    End If
                Else
                    Pmsgbox.ShowMessage(1, "فاکتور شماره " + TextBox1.Text + " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
                ds = Nothing
            Else
                Pmsgbox.ShowMessage(1, "فاکتور شماره " + TextBox1.Text + " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        Else
            Pmsgbox.ShowMessage(1, "لطفا شماره فاکتور را وارد نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub CheckBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Enter
        CheckBox1.BackColor = Color.Blue
    End Sub
    Private Sub CheckBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Leave
        CheckBox1.BackColor = Color.AliceBlue
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' A non-zero TextBox9 makes the grid read-only and disables the header fields. Zero or empty
    ''' reopens editing, but keeps columns 0, 3, 5, 6 and 9 read-only and applies the CheckBox1 rule
    ''' to TextBox6 through TextBox8.
    ''' </summary>
    Private Sub TextBox9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        If Val(TextBox9.Text) <> 0 Then
            DataGridView1.ReadOnly = True
            TextBox2.Enabled = False
            TextBox4.Enabled = False
            TextBox5.Enabled = False
            TextBox6.Enabled = False
            TextBox7.Enabled = False
            TextBox10.Enabled = False
            TextBox12.Enabled = False
            TextBox17.Enabled = False
            CheckBox1.Enabled = False
            TextBox1.BackColor = Color.White
            TextBox2.BackColor = Color.White
            TextBox4.BackColor = Color.White
            TextBox5.BackColor = Color.White
            TextBox6.BackColor = Color.White
            TextBox7.BackColor = Color.White
            TextBox8.BackColor = Color.White
            TextBox17.BackColor = Color.White
        Else
            If CheckBox1.Checked = True Then
                TextBox6.Clear()
                TextBox7.Clear()
                TextBox8.Clear()
                TextBox6.Enabled = False
                TextBox7.Enabled = False
                TextBox7.BackColor = Color.White
                TextBox8.BackColor = Color.White
            Else
                TextBox6.Enabled = True
                TextBox7.Enabled = True
            End If
            DataGridView1.ReadOnly = False
            DataGridView1.Columns(9).ReadOnly = True
            DataGridView1.Columns(6).ReadOnly = True
            DataGridView1.Columns(5).ReadOnly = True
            DataGridView1.Columns(3).ReadOnly = True
            DataGridView1.Columns(0).ReadOnly = True
            TextBox2.Enabled = True
            TextBox10.Enabled = True
            TextBox12.Enabled = True
            CheckBox1.Enabled = True
            TextBox17.Enabled = True

        End If
        ' Clearing "0" fires this handler again with an empty text. Val("") is 0, so the same
        ' unlocked branch runs once more.
        If Trim(TextBox9.Text) = "0" Then TextBox9.Clear()
    End Sub

    ''' <summary>
    ''' While CheckBox1 is checked, the account code boxes are disabled and cleared together with
    ''' the name in TextBox8.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            TextBox6.Enabled = False
            TextBox7.Enabled = False
            TextBox6.Clear()
            TextBox7.Clear()
            TextBox8.Clear()

            TextBox7.BackColor = Color.White
        Else
            TextBox6.Enabled = True
            TextBox7.Enabled = True
        End If
    End Sub

    Private Sub TextBox5_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Re-formats the quantity total with separators, so 1234567 becomes 1,234,567. Assigning
        ' the same text again raises no further TextChanged, which ends the loop.
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,#.##")
        ' Puts the caret at the end, because replacing the text would otherwise move it to the
        ' start while typing.
        TextBox5.SelectionStart = Len(TextBox5.Text)
        If TextBox5.Text = "0" Then TextBox5.Clear()
    End Sub
    ''' <summary>
    ''' Deletes only the invoice lines whose code_f is non-empty and not NULL. Lines without a
    ''' code_f stay in factor_b_kharid2.
    ''' </summary>
    Private Sub del2()
        Try
            Dim cmd = New SqlClient.SqlCommand
            cmd.Connection = Form_voroda.con
            ' Any error from this delete is passed on to the caller.
            cmd.CommandText = " delete from factor_b_kharid2 where code_f_b=@code_f_b and salmali=@salmali and (code_f<>'' and code_f is not null) "
            cmd.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
            cmd.Parameters.AddWithValue("@salmali", codesalmali & "")
            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Shows in TextBox8 the name of the account typed in TextBox6 and TextBox7. With TextBox7
    ''' empty or 0, it looks up the top-level code in hasab_kol; otherwise it looks up the
    ''' code1/code2 pair in hasab_moein. If nothing is found or the query fails, TextBox8 is emptied
    ''' or left as it was.
    ''' </summary>
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        ' Clearing "0" fires this handler again with an empty text, and that pass does the lookup.
        If TextBox7.Text = "0" Then TextBox7.Clear()
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        If Val(TextBox7.Text) = 0 Then
            ' The row with id=1 matches whatever the fiscal year, so that account name is found in
            ' every year.
            da.SelectCommand.CommandText = "SELECT name FROM hasab_kol where code=" & Val(TextBox6.Text) & "   and (salmali=@salmali or id=1 )"
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        Else
            da.SelectCommand.CommandText = "SELECT name2 FROM hasab_moein where code1=" & Val(TextBox6.Text) & " and code2=@code2" & "  and salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@code2", Val(TextBox7.Text))
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        End If
        da.SelectCommand.CommandType = CommandType.Text
        Try

            da.Fill(ds, "hasab_moein2")
            If ds.Tables("hasab_moein2").Rows.Count > 0 Then
                TextBox8.Text = Trim(ds.Tables("hasab_moein2").Rows(0).Item(0).ToString)
            Else
                TextBox8.Text = ""
            End If
        Catch ex As Exception

        End Try
        ds = Nothing
    End Sub

End Class
