' Lets a user edit a purchase invoice whose header sits in factor_kharid1 and whose item rows sit
' in factor_kharid2, writing each change straight back through the shared connection
' Form_voroda.Con. sabt1 updates the header from the text boxes, and sabt2 updates the grid's
' current row. insert appends a row numbered one past the highest r and then reloads through
' db_show. The grid's KeyDown handler drives the editing: Enter runs the code lookups, saves the
' row with sabt2 and then warns about missing values, and function keys call the other commands.
' Both sabt1 and insert act only while TextBox1 and TextBox22 hold the same text, and
' ExecuteNonQuery needs Form_voroda.Con to be open already.
Imports System.Drawing.Printing
Partial Public Class Form_factor_kharid_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set on Enter to 0 when the current cell is on the grid's last row and to 1 otherwise.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Column index of the cell that had a zero unit price when Enter was pressed.
    ''' </summary>
    Dim k As Integer

    ''' <summary>
    ''' Updates the existing header row that matches code_f and salmali; nothing is inserted, so a
    ''' missing row just means zero rows are affected.
    ''' </summary>
    Private Sub sabt1()

        ' When the two invoice-number boxes differ, the method does nothing at all and shows no
        ' message.
        If Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            If Trim(TextBox2.Text) <> "" Then
                ' And binds tighter than Or, so inside the brackets both TextBox8 and TextBox7
                ' must be filled unless CheckBox1 is checked.
                If Trim(TextBox1.Text) <> "" And (Trim(TextBox8.Text) <> "" And Trim(TextBox7.Text) <> "" Or CheckBox1.Checked) Then
                    Dim sqlstr As New SqlClient.SqlCommand

                    sqlstr.Connection = Form_voroda.Con

                    sqlstr.CommandText = " update factor_kharid1 set date=@date,nagde=@nagde,code_k=@code_k,code_m=@code_m,sharh=@sharh,darsad=@darsad,tachphiph=@tachphiph,name_m=@name_m,mande=@mande,code_h=@code_h,sum_kol=@sum_kol where code_f=@code_f and salmali=@salmali"
                    sqlstr.CommandType = CommandType.Text
                    sqlstr.Parameters.AddWithValue("@code_f", TextBox1.Text)
                    ' The year comes from codesalmali here, while sabt2 and insert read it from
                    ' Form_main.TextBox5.
                    sqlstr.Parameters.AddWithValue("@salmali", codesalmali)
                    sqlstr.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
                    If CheckBox1.Checked = False Then
                        sqlstr.Parameters.AddWithValue("@nagde", False)
                    Else
                        sqlstr.Parameters.AddWithValue("@nagde", True)

                    End If

                    Dim SqlAdapter As New SqlClient.SqlDataAdapter
                    Dim Datstr As New DataSet
                    SqlAdapter.SelectCommand = New SqlClient.SqlCommand
                    SqlAdapter.SelectCommand.Connection = Form_voroda.Con
                    SqlAdapter.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                    ' Unchecked takes the ledger codes from TextBox6 and TextBox7; checked uses
                    ' group 101 and looks up the sub-code in pish_farz for the current year.
                    If CheckBox1.Checked = False Then
                        sqlstr.Parameters.AddWithValue("@code_k", Val(TextBox6.Text))
                        sqlstr.Parameters.AddWithValue("@code_m", Val(TextBox7.Text))

                    Else


                        SqlAdapter.SelectCommand.CommandText = "SELECT code2 FROM pish_farz where ( code1=101 )  and   salmali=@salmali"
                        SqlAdapter.SelectCommand.CommandType = CommandType.Text
                        SqlAdapter.Fill(Datstr, "pish_farz")


                        sqlstr.Parameters.AddWithValue("@code_k", 101)


                        Try
                            ' Only the first returned row is used, and an error while reading it
                            ' is swallowed.
                            sqlstr.Parameters.AddWithValue("@code_m", Val(Datstr.Tables("pish_farz").Rows(0).Item(0).ToString))

                        Catch ex As Exception
                        End Try

                    End If
                    sqlstr.Parameters.AddWithValue("@sharh", Trim(TextBox3.Text))
                    sqlstr.Parameters.AddWithValue("@darsad", Val(TextBox12.Text))
                    ' Commas are removed first because Val stops at the first character that is
                    ' not numeric: "1,250,000" would give 1, but "1250000" gives 1250000.
                    sqlstr.Parameters.AddWithValue("@tachphiph", Val(Replace(TextBox10.Text, ",", "")))
                    If CheckBox1.Checked = False Then
                        sqlstr.Parameters.AddWithValue("@name_m", Trim(TextBox8.Text))
                    Else


                        ' The code2 from the first pish_farz row is joined into the SQL text, and
                        ' the matching name2 from hasab_moein becomes name_m.
                        SqlAdapter.SelectCommand.CommandText = "SELECT name2 FROM hasab_moein where ( code1=101 ) and code2=" & Val(Datstr.Tables("pish_farz").Rows(0).Item(0).ToString) & "  and   salmali=@salmali"
                        SqlAdapter.SelectCommand.CommandType = CommandType.Text
                        SqlAdapter.Fill(Datstr, "pish_farz1")
                        sqlstr.Parameters.AddWithValue("@name_m", Trim(Datstr.Tables("pish_farz1").Rows(0).Item(0).ToString))


                    End If


                    sqlstr.Parameters.AddWithValue("@mande", Val(Replace(TextBox11.Text, ",", "")))
                    If CheckBox1.Checked = False Then
                        ' The two texts are joined before Val, so TextBox6 "101" and TextBox7 "5"
                        ' give code_h 1015.
                        sqlstr.Parameters.AddWithValue("@code_h", Val(TextBox6.Text + TextBox7.Text))

                    Else
                        SqlAdapter.SelectCommand.CommandText = "SELECT code2 FROM pish_farz where ( code1=101 )  and   salmali=@salmali"
                        SqlAdapter.SelectCommand.CommandType = CommandType.Text
                        ' Filling the same table again adds rows after the earlier ones, so
                        ' Rows(0) below is still the first row fetched.
                        SqlAdapter.Fill(Datstr, "pish_farz")
                        Try
                            ' Prefixes group 101 to the sub-code, so a code2 of "3" gives code_h
                            ' 1013.
                            sqlstr.Parameters.AddWithValue("@code_h", Val("101" & Trim(Datstr.Tables("pish_farz").Rows(0).Item(0).ToString)))

                        Catch ex As Exception
                        End Try


                    End If

                    sqlstr.Parameters.AddWithValue("@sum_kol", Val(Replace(TextBox4.Text, ",", "")))
                    sqlstr.ExecuteNonQuery()
                    Datstr = Nothing
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes the grid's current row back to its factor_kharid2 record, matched by invoice, year
    ''' and the row number in cell 0.
    ''' </summary>
    Private Sub sabt2()

        If DataGridView1.Rows.Count > 0 Then


            Dim sqlstr As New SqlClient.SqlCommand

            sqlstr.Connection = Form_voroda.Con

            ' The key values pass through Val before being joined into the SQL, so only numbers
            ' reach the WHERE clause.
            sqlstr.CommandText = " update factor_kharid2 set code_k=@code_k,code_a=@code_a,name_a=@name_a,tadad=@tadad,mablag_vahad=@mablag_vahad,mablag_kol=@mablag_kol ,name_k=@name_k,vahad_k=@vahad_k,code_k_g=@code_k_g,code_k_k=@code_k_k   where code_f=" & Val(TextBox1.Text) & " and salmali=" & Val(Form_main.TextBox5.Text) & " and r=" & Val(DataGridView1.CurrentRow.Cells(0).Value)
            sqlstr.CommandType = CommandType.Text
            sqlstr.Parameters.AddWithValue("@code_k", Val(DataGridView1.CurrentRow.Cells(1).Value.ToString))
            sqlstr.Parameters.AddWithValue("@code_a", Val(DataGridView1.CurrentRow.Cells(3).Value.ToString))
            sqlstr.Parameters.AddWithValue("@name_a", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
            sqlstr.Parameters.AddWithValue("@tadad", Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString))
            sqlstr.Parameters.AddWithValue("@mablag_vahad", Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
            ' Quantity and unit price are each rounded to 2 places and the product is rounded to a
            ' whole number: 1.5 × 1200.25 = 1800.375, which is stored as 1800.
            sqlstr.Parameters.AddWithValue("@mablag_kol", Math.Round(Math.Round(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString), 2) * Math.Round(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString), 2)))
            sqlstr.Parameters.AddWithValue("@name_k", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
            sqlstr.Parameters.AddWithValue("@vahad_k", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
            sqlstr.Parameters.AddWithValue("@code_k_g", Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString))
            sqlstr.Parameters.AddWithValue("@code_k_k", Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString))

            sqlstr.ExecuteNonQuery()
        End If

    End Sub

    ''' <summary>
    ''' Adds a new factor_kharid2 row after the last one, but only when the cursor sits on a
    ''' complete last row.
    ''' </summary>
    Private Sub insert()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            ' Stops with an error when the two invoice-number boxes differ.
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Try
            ' The last row must be completed up to the unit price in column 7: cells 1, 3 and 5
            ' filled, and quantity and price not zero.
            If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 7 And Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) <> 0 Then

                ' Rows are added only while TextBox9 is zero; the Enter handler shows an "already
                ' registered" error when it is not.
                If Val(TextBox9.Text) = 0 Then

                    Dim sqlstr2 As New SqlClient.SqlCommand
                    Dim SqlAdapter3 As New SqlClient.SqlDataAdapter
                    Dim Datstr3 As New DataSet
                    SqlAdapter3.SelectCommand = New SqlClient.SqlCommand
                    SqlAdapter3.SelectCommand.Connection = Form_voroda.Con

                    ' The new row number is one past the highest r for this invoice and year; with
                    ' rows 1 to 3 present, the new row gets r = 4.
                    SqlAdapter3.SelectCommand.CommandText = "SELECT max(r) FROM  factor_kharid2 where code_f=" & Val(TextBox1.Text) & " and salmali=" & Val(Form_main.TextBox5.Text)
                    SqlAdapter3.SelectCommand.CommandType = CommandType.Text
                    SqlAdapter3.Fill(Datstr3, "factor_kh929")
                    If Datstr3.Tables("factor_kh929").Rows.Count > 0 Then
                        sqlstr2.Connection = Form_voroda.Con

                        sqlstr2.CommandText = "insert into factor_kharid2(salmali,code_f,r,code_k,code_a,name_a,tadad,mablag_vahad)values" & _
                             "(@salmali,@code_f,@r,@code_k,@code_a,@name_a,@tadad,@mablag_vahad)"
                        sqlstr2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        sqlstr2.Parameters.AddWithValue("@code_f", TextBox1.Text)
                        sqlstr2.Parameters.AddWithValue("@r", Datstr3.Tables("factor_kh929").Rows(0).Item(0) + 1)
                        ' The new row copies only the code_a and name_a of the current row; its
                        ' group, quantity and price start at 0 so the user fills them in.
                        sqlstr2.Parameters.AddWithValue("@code_k", 0)

                        sqlstr2.Parameters.AddWithValue("@code_a", Val(DataGridView1.CurrentRow.Cells(3).Value.ToString))
                        sqlstr2.Parameters.AddWithValue("@name_a", DataGridView1.CurrentRow.Cells(4).Value.ToString)
                        sqlstr2.Parameters.AddWithValue("@tadad", 0)
                        sqlstr2.Parameters.AddWithValue("@mablag_vahad", 0)

                        sqlstr2.ExecuteNonQuery()

                    End If
                    ' db_show reloads the grid, so the cursor is then moved to column 1 of the
                    ' last row, which is the row just added.
                    db_show()

                    Me.ActiveControl = DataGridView1
                    Try

                        ' The Try keeps an empty grid after the reload from raising an error.
                        DataGridView1.CurrentCell = DataGridView1.Rows((DataGridView1.Rows.Count - 1)).Cells(1)
                    Catch ex As Exception

                    End Try

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try


            ' The function-key commands run before any check on the current cell, so they work
            ' even when no cell is current.
            If e.KeyCode = Keys.F4 Then sabt_a()
            If e.KeyCode = Keys.F5 Then del()
            If e.KeyCode = Keys.F2 Then ne1()
            If e.KeyCode = Keys.F8 Then bargasht_sabt()
            If e.KeyCode = Keys.F6 Then print()

            ' After t_ch (a save, for example) no cell is current; the cell checks below then
            ' have nothing to check.
            If DataGridView1.Rows.Count > 0 AndAlso DataGridView1.CurrentCell IsNot Nothing Then
                ' F1 opens the group picker from column 1 and the warehouse picker from column 3,
                ' but only while the grid is editable.
                If DataGridView1.ReadOnly = False Then
                    If (e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1) Then
                        Form_entakhab_goroh_kala_a.ShowDialog()

                    End If
                    If (e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 3) Then
                        Form_entakhab_anbar_a1.ShowDialog()

                    End If

                End If


                If (e.KeyCode = Keys.End) Then


                End If
                If (e.KeyCode = Keys.Home) Then


                End If
                If (e.KeyCode = Keys.Enter) Then
                    ' And does not short-circuit, so every cell is read; a cell holding Nothing
                    ' throws here, and the Catch at the end shows the exception text.
                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 7 And Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) <> 0 Then

                        If Val(TextBox9.Text) = 0 Then
                        Else
                            Pmsgbox.ShowMessage(1, "فاکتور فوق ثبت شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        End If


                    End If
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                        i = 0
                    Else
                        i = 1
                    End If

                    ' A code of "0" in column 1 or column 3 sends the row to the matching lookup
                    ' before it is saved.
                    If (DataGridView1.CurrentCell.ColumnIndex = 1 And (Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "0")) Then




                        test_code_kala()


                    End If
                    If (DataGridView1.CurrentCell.ColumnIndex = 3 And (Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) = "0")) Then


                        test_code_anbar()

                    End If

                    ' The row is saved before the zero checks below, so a zero quantity or price
                    ' is still written and the messages only warn.
                    sabt2()


                    If DataGridView1.CurrentCell.ColumnIndex = 6 And Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) = 0 Then
                        ' Records the row index of the missing quantity.
                        p = DataGridView1.CurrentCell.RowIndex
                        Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex

                        Pmsgbox.ShowMessage(1, "لطفا مبلغ واحد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If



                End If
            End If
        Catch ex As Exception
            ' Any error in the handler is shown in a message box and is not passed on.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Lets through only digits and backspace (Chr(8)); the KeyChar of any other key is
        ' overwritten.
        If Not IsNumeric(e.KeyChar) And CStr(e.KeyChar) <> Chr(8) Then e.KeyChar = ""

    End Sub

    ''' <summary>
    ''' Converts a Persian calendar date written as yyyy/mm/dd into a Gregorian short date string in
    ''' the current culture's format, and returns "0" for bad input.
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then ShamsiToMiladi = 0 : Exit Function
        Try
            ' Exactly 10 characters are needed, so an unpadded date such as 1402/1/5 (8
            ' characters) returns "0".
            If Not ShamsiDate.Length = 10 Then ShamsiToMiladi = 0 : Exit Function
            Dim ShamsiCulture As New Globalization.PersianCalendar
            ' Year, month and day are read at the fixed positions 0–3, 5–6 and 8–9; the separators
            ' at positions 4 and 7 are not checked.
            Dim MiladiDate As DateTime = ShamsiCulture.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, System.Globalization.PersianCalendar.PersianEra)
            Return MiladiDate.ToShortDateString
        Catch ex As Exception
            ' A month or day out of range makes ToDateTime throw, and the result is then "0".
            Return 0
        End Try
    End Function
End Class
