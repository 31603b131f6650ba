Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports System.Data.OleDb

Partial Public Class Form_factor_forosh_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the edit handler: 0 when the edited cell is in the grid's last row, 1 for any other
    ''' row.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Read after check_tadad runs; the edit handler treats any row in it as a quantity it must
    ''' block or warn about.
    ''' </summary>
    Dim mojo As DataTable

    ''' <summary>
    ''' Creates the invoice header only if none exists yet, so calling it again for the same invoice
    ''' inserts nothing.
    ''' </summary>
    Private Sub insert_avl()

        Dim cmd4 As SqlDataAdapter = New SqlDataAdapter
        Dim ds4 As DataSet = New DataSet
        ' Creating a command
        cmd4.SelectCommand = New SqlCommand
        ' Specifying a command string
        cmd4.SelectCommand.Connection = Form_voroda.con

        ' The existence check is keyed on TextBox1 and codesalmali, while the insert below takes
        ' salmali from Form_main.TextBox5.
        cmd4.SelectCommand.CommandText = "SELECT code_f_f FROM  factor_forosh1  where code_f_f=@code_f_f and salmali=@salmali"
        cmd4.SelectCommand.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
        cmd4.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        cmd4.SelectCommand.CommandType = CommandType.Text
        ' Executing the command, and filling
        cmd4.Fill(ds4, "sanad50")
        If ds4.Tables("sanad50").Rows.Count < 1 Then
            Dim command1 As SqlCommand
            Dim ex As Exception

            command1 = New SqlCommand
            command1.Connection = Form_voroda.con
            command1.CommandText = "insert into factor_forosh1(salmali,code_f_f,date,nagde,code1,code2,sum_t,sum_k,sharh,darsad,tachphiph,mablag_k,name_m,code_b,darsad_b,tachphiph_b,falag)values(@salmali,@code_f_f,@date,@nagde,@code1,@code2,@sum_t,@sum_k,@sharh,@darsad,@tachphiph,@mablag_k,@name_m,@code_b,@darsad_b,@tachphiph_b,@falag)"
            command1.Parameters.AddWithValue("@salmali", (Form_main.TextBox5.Text))
            ' With a blank invoice number the header takes its number from max_code() instead.
            If Trim(TextBox1.Text) = "" Then
                command1.Parameters.AddWithValue("@code_f_f", max_code())
            Else
                command1.Parameters.AddWithValue("@code_f_f", (TextBox1.Text))
            End If
            command1.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
            If CheckBox1.Checked = False Then
                command1.Parameters.AddWithValue("@nagde", False)
            Else
                command1.Parameters.AddWithValue("@nagde", True)
            End If
            command1.Parameters.AddWithValue("@code1", Val(TextBox6.Text))
            command1.Parameters.AddWithValue("@code2", Val(TextBox7.Text))
            command1.Parameters.AddWithValue("@sum_t", Val(TextBox5.Text))
            ' Commas are stripped first because Val stops at the first non-numeric character:
            ' Val("1,250,000") gives 1, while Val("1250000") gives 1250000.
            command1.Parameters.AddWithValue("@sum_k", Val(Replace(TextBox4.Text, ",", "")))
            command1.Parameters.AddWithValue("@sharh", Trim(TextBox17.Text))
            ' The percentage goes in as raw text, not through Val like the amount fields.
            command1.Parameters.AddWithValue("@darsad", TextBox12.Text)
            command1.Parameters.AddWithValue("@tachphiph", Val(Replace(TextBox10.Text, ",", "")))
            command1.Parameters.AddWithValue("@mablag_k", Val(Replace(TextBox11.Text, ",", "")))
            command1.Parameters.AddWithValue("@name_m", Trim(TextBox8.Text))
            command1.Parameters.AddWithValue("@code_b", Trim(TextBox21.Text))
            command1.Parameters.AddWithValue("@darsad_b", TextBox23.Text)
            command1.Parameters.AddWithValue("@tachphiph_b", Val(Replace(TextBox24.Text, ",", "")))
            ' Every header written here has falag set to True.
            command1.Parameters.AddWithValue("@falag", True)
            ' A failed insert is shown to the user, so a missing header row is not hidden.
            Try
                command1.ExecuteNonQuery()
            Catch ex
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Writes the grid's current row back to its factor_forosh2 record, matched by invoice number,
    ''' salmali and the row number r held in cell 0; an empty grid writes nothing.
    ''' </summary>
    Private Sub sabt2()
        Dim command2 As SqlCommand

        If DataGridView1.Rows.Count > 0 Then
            ' The row is saved only when quantity is at most 9999999.99 and unit price at most
            ' 99999999999.99; a row over either limit is left unsaved, which the range checks at
            ' the end of the edit handler then zero.
            If Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) <= 9999999.99 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) <= 99999999999.99 Then
                command2 = New SqlCommand
                command2.Connection = Form_voroda.con
                ' The key values go through Val and are joined into the SQL text, so a blank
                ' invoice number matches code_f_f = 0.
                command2.CommandText = " update factor_forosh2 set code_k=@code_k,name_k=@name_k,code_a=@code_a,name_a=@name_a,vahad=@vahad,tadad=@tadad,mablag_v=@mablag_v,mablag_k=@mablag_k,code_k_g=@code_k_g,code_k_k=@code_k_k   where code_f_f=" & Val(TextBox1.Text) & " and salmali=" & Val(Form_main.TextBox5.Text) & " and r=" & Val(DataGridView1.CurrentRow.Cells(0).Value)
                command2.CommandType = CommandType.Text

                command2.Parameters.AddWithValue("@code_k", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
                command2.Parameters.AddWithValue("@name_k", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
                command2.Parameters.AddWithValue("@code_a", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
                command2.Parameters.AddWithValue("@name_a", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
                command2.Parameters.AddWithValue("@vahad", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                command2.Parameters.AddWithValue("@tadad", Val(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                command2.Parameters.AddWithValue("@mablag_v", Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                command2.Parameters.AddWithValue("@mablag_k", Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                command2.Parameters.AddWithValue("@code_k_g", Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString))
                command2.Parameters.AddWithValue("@code_k_k", Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString))
                command2.ExecuteNonQuery()

            End If
        End If
    End Sub


    ''' <summary>
    ''' Order matters here: normalise the sign, run the lookups, warn on zero, check stock, then
    ''' compute the line total. After that the line is saved, the invoice totals and discount are
    ''' refreshed, the header is saved, and the range checks run last.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

        ' Quantity (column 6) and unit price (column 7) are forced positive; a value Math.Abs
        ' cannot convert raises an exception that the empty Catch discards, leaving the cell as
        ' typed.
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 6 Or DataGridView1.CurrentCell.ColumnIndex = 7 Then
                DataGridView1.CurrentCell.Value = Math.Abs(DataGridView1.CurrentCell.Value)
            End If
        Catch ex As Exception

        End Try

        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

        ' Records whether the edit was in the last grid row, which is the row insert1 extends.
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else
            i = 1
        End If

        ' Edits to column 1 and column 3 each run their own lookup before any total is computed.
        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
            test_code_kala()
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 3 Then
            test_code_anbar()
        End If
        ' Creating the adapter
        Dim cmd2 As SqlDataAdapter = New SqlDataAdapter
        ' Creating a dataset
        Dim ds2 As DataSet = New DataSet
        ' Creating a command
        cmd2.SelectCommand = New SqlCommand
        ' Specifying a command string
        cmd2.SelectCommand.Connection = Form_voroda.con
        Try
            ' A zero quantity or unit price only warns; j and k keep the cell's row and column,
            ' and the edit goes on to save the row.
            If DataGridView1.CurrentCell.ColumnIndex = 6 And Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) = 0 Then
                j = DataGridView1.CurrentCell.RowIndex

                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 0 Then
                j = DataGridView1.CurrentCell.RowIndex

                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "لطفا مبلغ واحد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If


            ' The stock check runs only for quantity edits; the setting read from sabt_asnad
            ' decides whether a row in mojo zeroes the quantity or only shows a notice.
            If DataGridView1.CurrentCell.ColumnIndex = 6 Then
                cmd2.SelectCommand.CommandText = "SELECT forosh_ba_mojode_manfi FROM sabt_asnad "
                cmd2.SelectCommand.CommandType = CommandType.Text
                cmd2.Fill(ds2, "anbar")
                check_tadad()
                If mojo.Rows.Count > 0 Then
                    ' The bit column comes back as the text "False", so only that exact value
                    ' blocks the quantity; any other value falls to the notice branch.
                    If ds2.Tables("anbar").Rows(0).Item(0).ToString = "False" Then


                        DataGridView1.CurrentRow.Cells(6).Value = 0
                        DataGridView1.CurrentRow.Cells(8).Value = 0

                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "تعداد وارده موجودی انبار را منفی می کند ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        ' check_tadad runs again after the quantity is zeroed, so mojo reflects
                        ' the corrected line.
                        check_tadad()
                    Else
                        Pmsgbox.ShowMessage(1, "تعداد وارده موجودی انبار را منفی می کند ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
        ' Both factors are rounded to two places and the product to a whole number: quantity 2.5
        ' and unit price 1000.333 give 2.5 × 1000.33 = 2500.825, stored as 2501.
        DataGridView1.CurrentRow.Cells(8).Value = Math.Round(Math.Round(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString), 2) * Math.Round(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString), 2))

        cmd2.SelectCommand.CommandText = "SELECT *FROM sabt_asnad "
        cmd2.SelectCommand.CommandType = CommandType.Text
        cmd2.Fill(ds2, "sabt_asnad")

        ' The line is saved only after its total is set, so the mablag_k written matches cell 8.
        sabt2()

        ' These sums are read from factor_forosh2 after sabt2 writes the edited row, so the totals
        ' include it.
        cmd2.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  factor_forosh2 where code_f_f=@code_f_f and salmali=@salmali"
        cmd2.SelectCommand.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
        cmd2.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        cmd2.SelectCommand.CommandType = CommandType.Text
        ' Executing the command, and filling
        cmd2.Fill(ds2, "factor_kh92")


        ' An aggregate query always returns one row; for an invoice with no lines the sums are
        ' NULL, whose text is empty, and Val turns that into 0.
        If ds2.Tables("factor_kh92").Rows.Count > 0 Then
            TextBox5.Text = ds2.Tables("factor_kh92").Rows(0).Item(0).ToString
            TextBox4.Text = ds2.Tables("factor_kh92").Rows(0).Item(1).ToString

        End If

        ' The total is reshown with thousands separators, for example 1250000 becomes "1,250,000",
        ' and the caret goes to the end of the text.
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)

        ' Discount is total times percentage over 100: a total of "1,250,000" with 8 in TextBox12
        ' gives 100000.
        TextBox10.Text = Val(Replace(TextBox4.Text, ",", "")) * Val(TextBox12.Text) / 100
        ds2 = Nothing

        ' The header is written only after the totals and discount above are in place.
        sabt1()

        Try
            ' These limits are the same ones sabt2 checks, so a unit price outside 0 to
            ' 99999999999.99 was not saved and is zeroed here along with the line total.
            If DataGridView1.CurrentCell.ColumnIndex = 7 And (0 > Val(DataGridView1.CurrentCell.Value.ToString) Or Val(DataGridView1.CurrentCell.Value.ToString) > 99999999999.99) Then
                Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از یازده رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(8).Value = 0
                j = DataGridView1.CurrentCell.RowIndex

                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        Catch ex As Exception

        End Try
        Try
            ' Same for quantity: above 9999999.99 the row was not saved, so quantity and total are
            ' reset to 0.
            If DataGridView1.CurrentCell.ColumnIndex = 6 And Val(DataGridView1.CurrentCell.Value.ToString) > 9999999.99 Then
                Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(8).Value = 0
                j = DataGridView1.CurrentCell.RowIndex

                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        Catch ex As Exception

        End Try

        ' The total may have at most 12 digits once commas are removed: "1,000,000,000,000" has 13
        ' and is rejected, zeroing the edited cell and the line total.
        If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then
            Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentCell.Value = 0
            DataGridView1.CurrentRow.Cells(8).Value = 0
            ' CellValueChanged has saved the zeroed line and summed TextBox4 again; the discount
            ' and the header follow the new total.
            TextBox10.Text = Val(Replace(TextBox4.Text, ",", "")) * Val(TextBox12.Text) / 100
            sabt1()
            j = DataGridView1.CurrentCell.RowIndex

            k = DataGridView1.CurrentCell.ColumnIndex
        End If
    End Sub



    ''' <summary>
    ''' Appends a blank line after the last row, but only when the user finishes the unit-price
    ''' column of a last row that has codes in columns 1, 3 and 5 and nonzero quantity and unit
    ''' price.
    ''' </summary>
    Private Sub insert1()

        ' When TextBox1 and TextBox27 differ, no line is added and the message names the invoice
        ' number.
        If Trim(TextBox1.Text) <> Trim(TextBox27.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' TextBox9 must be zero and the invoice number must not be blank; if any condition fails,
        ' nothing is inserted.
        If Val(TextBox9.Text) = 0 And Trim(TextBox1.Text) <> "" And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 7 And Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) <> 0 Then

            ' Creating the adapter
            Dim cmd3 As SqlDataAdapter = New SqlDataAdapter
            ' Creating a dataset
            Dim ds3 As DataSet = New DataSet
            ' Creating a command
            cmd3.SelectCommand = New SqlCommand

            ' Specifying a command string
            cmd3.SelectCommand.Connection = Form_voroda.con

            ' The next row number is the largest existing r value plus one. With rows r = 1 and 2,
            ' the new row gets 3.
            cmd3.SelectCommand.CommandText = "SELECT max(r) FROM  factor_forosh2 where code_f_f=" & Val(TextBox1.Text) & " and salmali=" & Val(Form_main.TextBox5.Text)
            cmd3.SelectCommand.CommandType = CommandType.Text
            ' Executing the command, and filling
            cmd3.Fill(ds3, "factor_kh929")

            ' max(r) on an invoice with no lines returns NULL, so Val gives 0 and the new line
            ' gets r = 1.
            If ds3.Tables("factor_kh929").Rows.Count > 0 Then


                Dim com4 As SqlCommand
                Dim ex As Exception

                com4 = New SqlCommand
                com4.Connection = Form_voroda.con
                com4.CommandText = "insert into factor_forosh2(salmali,code_f_f,r,code_k,code_a,name_a,tadad,mablag_v)values(@salmali,@code_f_f,@r,@code_k,@code_a,@name_a,@tadad,@mablag_v)"
                com4.Parameters.AddWithValue("@salmali", (Form_main.TextBox5.Text))

                com4.Parameters.AddWithValue("@code_f_f", (TextBox1.Text))
                com4.Parameters.AddWithValue("@r", Val(ds3.Tables("factor_kh929").Rows(0).Item(0).ToString) + 1)

                ' The new line starts with zero item code, quantity and unit price, but copies the
                ' column 3 and column 4 values from the row just completed.
                com4.Parameters.AddWithValue("@code_k", 0)

                Try


                    com4.Parameters.AddWithValue("@code_a", Val(DataGridView1.CurrentRow.Cells(3).Value.ToString))

                    com4.Parameters.AddWithValue("@name_a", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
                Catch ex

                End Try
                com4.Parameters.AddWithValue("@tadad", 0)
                com4.Parameters.AddWithValue("@mablag_v", 0)
                com4.ExecuteNonQuery()
                ' After the grid reloads, the caret goes to column 1 of the new last row so the
                ' next item code can be typed.
                db_show()
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(1)
                DataGridView1.CurrentCell.Selected = True

            End If
        End If

    End Sub


    ''' <summary>
    ''' Seeds an invoice that has a number but no lines with one zeroed line numbered 1, then
    ''' reloads the grid; a grid that already has rows is left untouched.
    ''' </summary>
    Private Sub insert2()

        If Trim(TextBox1.Text) <> "" And DataGridView1.RowCount < 1 Then
            Dim com5 As SqlCommand

            com5 = New SqlCommand
            com5.Connection = Form_voroda.con
            com5.CommandText = "insert into factor_forosh2(salmali,code_f_f,r,code_k,code_a,tadad,mablag_v)values(@salmali,@code_f_f,@r,@code_k,@code_a,@tadad,@mablag_v)"
            com5.Parameters.AddWithValue("@salmali", (Form_main.TextBox5.Text))

            com5.Parameters.AddWithValue("@code_f_f", (TextBox1.Text))
            com5.Parameters.AddWithValue("@r", 1)

            com5.Parameters.AddWithValue("@code_k", 0)
            com5.Parameters.AddWithValue("@code_a", 0)
            com5.Parameters.AddWithValue("@tadad", 0)
            com5.Parameters.AddWithValue("@mablag_v", 0)
            com5.ExecuteNonQuery()
            db_show()
        End If
    End Sub


End Class
