' Runs a grid entry form in which each committed cell edit in DataGridView1 triggers checks and a
' recompute. Column 3 is looked up in kala, restricted to groups in groh_kala with khadamat '1'.
' Columns 5 and 7 are looked up in hasab_moein under first-level codes 102 and 101, and columns
' 10, 11 and 13 are held to numeric limits. CellEndEdit then recomputes the row's amounts, calls
' sabt2, and reloads the summed tadad and mab_k from SoratjalaseTahvil into TextBox5 and TextBox4.
' TextBox4 therefore carries the previous grand total into the next edit's overflow check. On
' Shown the form closes unless dastresi_gabz_amval is true.
Partial Public Class Form_SoratjalaseTahvil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the numeric value a cell in column 10, 11, 13 or 14 had when editing began;
    ''' CellBeginEdit sets it.
    ''' </summary>
    Private mab As Decimal
    ''' <summary>
    ''' k takes the current column index whenever a check fails; rr takes the row index of each
    ''' edited cell outside column 5.
    ''' </summary>
    Private k, rr As Integer

    ''' <summary>
    ''' Runs when the form is first displayed, so the access check can close it before any query
    ''' runs; Return skips the remaining setup after Close.
    ''' </summary>
    Private Sub Form_Gabz_Anbar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not dastresi_gabz_amval Then
            Me.Close()
            Return
        End If

        ' Loads every row of sabt_asnad into dtp as a DataTable through the shared query helper.
        dtp = objDbfunctions.FunQry("SELECT *FROM   sabt_asnad ", ClsFunction.DataType.DataTable)

        ''=============================Format gred
        Dim dataGridViewCellStyle1 As New DataGridViewCellStyle
        dataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.BottomRight
        Dim dataGridViewCellStyle2 As New DataGridViewCellStyle
        dataGridViewCellStyle2.BackColor = Color.WhiteSmoke
        ' Alternate rows are shaded WhiteSmoke so adjacent rows are easier to tell apart.
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle2

        Dim cs1 As New DataGridViewCellStyle
        cs1.Format = "c"
        cs1.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Trim makes an all-space entry count as blank; in that case, or when TextBox1 holds "-1",
        ' ne is called before focus moves.
        If (Trim(Me.TextBox1.Text) = "" Or Trim(Me.TextBox1.Text) = "-1") Then
            Call ne()
        End If

        Me.TextBox2.SelectAll()
        Try

            ' Any exception thrown while closing Form_entakhab_anbar_a1 is caught and ignored, so
            ' focus still reaches TextBox2.
            Form_entakhab_anbar_a1.Close()
        Catch ex As Exception

        End Try

        ' Focus comes after SelectAll, so typing replaces the whole content of TextBox2.
        Me.TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired only to NewToolStripButton.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Call ne()
    End Sub

    ''' <summary>
    ''' Both Button7 and ToolStripButton2 close the form.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Function check_tadad() As Boolean

        Try

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Convert.ToString is used so that a Nothing cell value does not throw before Val reads it.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        If DataGridView1.CurrentCell.ColumnIndex = 10 Or DataGridView1.CurrentCell.ColumnIndex = 11 Or DataGridView1.CurrentCell.ColumnIndex = 13 Or DataGridView1.CurrentCell.ColumnIndex = 14 Then
            mab = Val(Convert.ToString(DataGridView1.CurrentCell.Value))
        End If

    End Sub
    ''' <summary>
    ''' Clicking column 0 selects the whole row; the DisplayedRowCount test keeps CurrentRow access
    ''' off an empty grid, and any exception is swallowed.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
            If Me.DataGridView1.DisplayedRowCount(True) > 0 Then
                If DataGridView1.CurrentCell.ColumnIndex = 0 Then DataGridView1.CurrentRow.Selected = True
            End If
            If Me.DataGridView1.DisplayedRowCount(True) > 0 Then
                Call check_tadad()
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Validates the code in column 3 and has three outcomes. No match clears the row's item cells
    ''' and returns False. Exactly one match fills the row and returns True. Several matches clear
    ''' the row and open Form_select_kalaa with a code_k filter.
    ''' </summary>
    Private Function test_code_kala() As Boolean
        Try

            Dim dad As New SqlClient.SqlDataAdapter
            Dim dst As New DataSet

            dad.SelectCommand = New SqlClient.SqlCommand


            dad.SelectCommand.Connection = Form_voroda.con

            ' The same @salmali parameter filters both the item table and the group subquery, so
            ' only items of groups in that salmali are considered.
            dad.SelectCommand.CommandText = "SELECT * FROM kala where  ( salmali=@salmali)   and code1 in ( select code from groh_kala where  salmali=@salmali and khadamat='1' ) "
            dad.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

            dad.SelectCommand.CommandType = CommandType.Text

            dad.Fill(dst, "kala")

            Dim found As Integer = 0
            Dim nrow As Integer
            Dim tedad As Integer = 0
            ' The whole table is scanned instead of stopping at the first hit, so nrow ends at the
            ' last match and tedad holds the total count.
            For t As Integer = 0 To dst.Tables("kala").Rows.Count - 1

                ' A grid code matches when it equals the two key columns of the item joined and
                ' trimmed. For example, "12" and "034" match the entry "12034". tedad counts the
                ' matches.
                If Trim(Trim(dst.Tables("kala").Rows(t)(0).ToString) & Trim(dst.Tables("kala").Rows(t)(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) Then
                    found = 1
                    nrow = t
                    tedad = tedad + 1
                End If

            Next

            ' On no match the message is shown first, then cells 3, 4, 9, 20 and 21 are reset.
            If found = 0 Then

                Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White


                ' The current cell position is recorded before the message box takes focus.
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentRow.Cells(3).Value = 0
                DataGridView1.CurrentRow.Cells(4).Value = ""
                DataGridView1.CurrentRow.Cells(9).Value = ""
                DataGridView1.CurrentRow.Cells(20).Value = 0
                DataGridView1.CurrentRow.Cells(21).Value = 0


                Return False

            ElseIf tedad = 1 Then
                ' Copies kala column 2 into cell 4, column 3 into cell 9, and the two key parts,
                ' columns 0 and 1, into cells 20 and 21.
                DataGridView1.CurrentRow.Cells(4).Value = Trim(dst.Tables("kala").Rows(nrow)(2).ToString)
                DataGridView1.CurrentRow.Cells(9).Value = Trim(dst.Tables("kala").Rows(nrow)(3).ToString)
                DataGridView1.CurrentRow.Cells(20).Value = Trim(dst.Tables("kala").Rows(nrow)(0).ToString)
                DataGridView1.CurrentRow.Cells(21).Value = Trim(dst.Tables("kala").Rows(nrow)(1).ToString)

                Call max_shamvalKala()
                Return True
            Else

                ' The filter is built from cell 3 before that cell is reset to 0 below; in the
                ' other order it would read code_k=0. With "12034" in the cell, the text becomes "
                ' and code_k=12034 ".
                Form_select_kalaa.s = " and code_k=" & Val(DataGridView1.CurrentRow.Cells(3).Value.ToString) & " "

                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex


                test_code_kala = False
                DataGridView1.CurrentRow.Cells(4).Value = ""
                DataGridView1.CurrentRow.Cells(3).Value = 0
                DataGridView1.CurrentRow.Cells(9).Value = ""
                DataGridView1.CurrentRow.Cells(20).Value = 0
                DataGridView1.CurrentRow.Cells(21).Value = 0

                ' ShowDialog blocks this handler until the selection form closes.
                Form_select_kalaa.ShowDialog()

            End If

            ' Reached only by the several-match path. Together with the Catch, every exit except
            ' the single-match one yields False.
            dst = Nothing
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Runs the same lookup as test_code_kala. A single match fills the cells without calling
    ''' max_shamvalKala. Several matches leave the row unchanged and return False without opening a
    ''' dialog.
    ''' </summary>
    Private Function test_code_kala1() As Boolean
        Try

            Dim dad As New SqlClient.SqlDataAdapter
            Dim dst As New DataSet

            dad.SelectCommand = New SqlClient.SqlCommand


            dad.SelectCommand.Connection = Form_voroda.con

            dad.SelectCommand.CommandText = "SELECT * FROM kala where  ( salmali=@salmali)   and code1 in ( select code from groh_kala where  salmali=@salmali and khadamat='1' ) "
            dad.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

            dad.SelectCommand.CommandType = CommandType.Text

            dad.Fill(dst, "kala")

            Dim found As Integer = 0
            Dim nrow As Integer
            Dim tedad As Integer = 0
            For t As Integer = 0 To dst.Tables("kala").Rows.Count - 1

                If Trim(Trim(dst.Tables("kala").Rows(t)(0).ToString) & Trim(dst.Tables("kala").Rows(t)(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) Then
                    found = 1
                    nrow = t
                    tedad = tedad + 1
                End If

            Next

            If found = 0 Then

                Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White


                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentRow.Cells(3).Value = 0
                DataGridView1.CurrentRow.Cells(4).Value = ""
                DataGridView1.CurrentRow.Cells(9).Value = ""
                DataGridView1.CurrentRow.Cells(20).Value = 0
                DataGridView1.CurrentRow.Cells(21).Value = 0


                Return False

            ElseIf tedad = 1 Then
                DataGridView1.CurrentRow.Cells(4).Value = Trim(dst.Tables("kala").Rows(nrow)(2).ToString)
                DataGridView1.CurrentRow.Cells(9).Value = Trim(dst.Tables("kala").Rows(nrow)(3).ToString)
                DataGridView1.CurrentRow.Cells(20).Value = Trim(dst.Tables("kala").Rows(nrow)(0).ToString)
                DataGridView1.CurrentRow.Cells(21).Value = Trim(dst.Tables("kala").Rows(nrow)(1).ToString)


                Return True
            Else

            End If

            dst = Nothing
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Checks the code in column 5 under first-level code 102. A hit writes name2 to cell 6 and
    ''' stores 102 and the code in cells 22 and 23. A miss resets cells 5, 6, 22 and 23 and returns
    ''' False.
    ''' </summary>
    Private Function code_hasab_m() As Boolean
        Dim dtase As New DataTable

        ' Quotes in codesalmali are doubled so the value can sit inside the literal; the cell
        ' value goes through Val, so text such as "45abc" is queried as 45.
        dtase = objDbfunctions.FunQry("SELECT name2 FROM hasab_moein where  ( salmali='" & Replace(codesalmali, "'", "''") & "') and code1=102 and code2=" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "", ClsFunction.DataType.DataTable)

        If dtase.Rows.Count < 1 Then
            Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            DataGridView1.CurrentRow.Cells(5).Value = 0
            DataGridView1.CurrentRow.Cells(6).Value = ""
            DataGridView1.CurrentRow.Cells(22).Value = 0 'codkol
            DataGridView1.CurrentRow.Cells(23).Value = 0 'codm
            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex

            Return False

        End If
        ' Only the first returned row is used when several accounts match.
        DataGridView1.CurrentRow.Cells(6).Value = Trim(dtase.Rows(0)(0).ToString)
        DataGridView1.CurrentRow.Cells(22).Value = 102
        DataGridView1.CurrentRow.Cells(23).Value = Val(DataGridView1.CurrentRow.Cells(5).Value.ToString)

        Return True
    End Function
    ''' <summary>
    ''' Mirrors code_hasab_m for column 7 with first-level code 101. It writes the name to cell 8
    ''' and the codes to cells 24 and 25.
    ''' </summary>
    Private Function code_hasab_t() As Boolean
        Dim dtase As New DataTable


        dtase = objDbfunctions.FunQry("SELECT name2 FROM hasab_moein where  ( salmali='" & Replace(codesalmali, "'", "''") & "') and code1=101 and code2=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "", ClsFunction.DataType.DataTable)

        If dtase.Rows.Count < 1 Then
            Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            DataGridView1.CurrentRow.Cells(7).Value = 0
            DataGridView1.CurrentRow.Cells(8).Value = ""
            DataGridView1.CurrentRow.Cells(24).Value = 0 'codkol
            DataGridView1.CurrentRow.Cells(25).Value = 0 'codm
            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Return False
        End If
        DataGridView1.CurrentRow.Cells(8).Value = Trim(dtase.Rows(0)(0).ToString)
        DataGridView1.CurrentRow.Cells(24).Value = 101
        DataGridView1.CurrentRow.Cells(25).Value = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
        Return True
    End Function
    ''' <summary>
    ''' Runs after every committed edit in a fixed order: column-specific adjustments, then lookups,
    ''' then limit checks, then the row's amounts, then sabt2, then the totals reload.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Column 13 is capped at 100: larger values become 0, and any value is then rounded to two
        ' places, so 12.347 becomes 12.35.
        If DataGridView1.CurrentCell.ColumnIndex = 13 Then
            If Val(DataGridView1.CurrentCell.Value.ToString.Trim) > 100 Then
                DataGridView1.CurrentCell.Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
            DataGridView1.CurrentCell.Value = Math.Round(Val(DataGridView1.CurrentCell.Value.ToString), 2)
        End If

        ' Editing column 14 back-fills cell 13 as cell 14 × 100 / cell 12; a zero in cell 12 skips
        ' it. With 150 against 1200, cell 13 becomes 12.5, and the recompute below turns it back
        ' into 150.
        If Me.DataGridView1.CurrentCell.ColumnIndex = 14 Then
            If Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) <> 0 Then
                DataGridView1.CurrentRow.Cells(13).Value = Math.Round(Val(DataGridView1.CurrentCell.Value.ToString) * 100 / Val(DataGridView1.CurrentRow.Cells(12).Value.ToString), 2)
            End If
        End If

        Try
            Try
                ' Edits in column 5 leave rr at its previous value.
                If DataGridView1.CurrentCell.ColumnIndex <> 5 Then
                    rr = DataGridView1.CurrentCell.RowIndex
                End If

            Catch ex As Exception

            End Try
            ' Math.Abs forces columns 10 and 11 to be non-negative, so a typed -4 is stored as 4.
            If DataGridView1.CurrentCell.ColumnIndex = 10 Or DataGridView1.CurrentCell.ColumnIndex = 11 Then

                Try
                    DataGridView1.CurrentCell.Value = Math.Abs(Val(DataGridView1.CurrentCell.Value.ToString))
                Catch ex As Exception

                End Try

            End If
            Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

            If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                i = 0
            Else
                i = 1
            End If
            ' The lookup results are not checked here, so after a failed lookup the recompute
            ' below still runs on the cleared cells.
            If Me.DataGridView1.CurrentCell.ColumnIndex = 3 Then

                Call test_code_kala()


            End If

            If Me.DataGridView1.CurrentCell.ColumnIndex = 5 Then
                Call code_hasab_m()
            End If
            If Me.DataGridView1.CurrentCell.ColumnIndex = 7 Then

                Call code_hasab_t()
            End If

            ' A zero in column 10 or 11 only shows a prompt; the zero stays and the row still
            ' recomputes.
            If DataGridView1.CurrentCell.ColumnIndex = 10 And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) = 0 Then
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 11 And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) = 0 Then
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "لطفا مبلغ واحد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If


            Call check_tadad()

            Dim dad As New SqlClient.SqlDataAdapter
            Dim dst As New DataSet

            dad.SelectCommand = New SqlClient.SqlCommand


            dad.SelectCommand.Connection = Form_voroda.con
            If DataGridView1.CurrentCell.ColumnIndex = 8 Then

                dad.SelectCommand.CommandText = "SELECT forosh_ba_mojode_manfi FROM sabt_asnad "

                dad.SelectCommand.CommandType = CommandType.Text
                dad.Fill(dst, "anbar")
                Call check_tadad()
                dst = Nothing
            End If


            Try
                ' Column 11 is capped at 99,999,999,999.99; a larger value resets both the edited
                ' cell and cell 10 to 0.
                If DataGridView1.CurrentCell.ColumnIndex = 11 And Val(DataGridView1.CurrentCell.Value.ToString) > 99999999999.99 Then
                    Pmsgbox.ShowMessage(1, " مبلغ وارده بیشتر از یازده رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView1.CurrentCell.Value = 0
                    DataGridView1.CurrentRow.Cells(10).Value = 0

                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex

                End If
            Catch ex As Exception

            End Try


            ' TextBox4 still holds the total from the last reload below, so this starts from the
            ' previous grand total and swaps this row's previous line amount (12) for its new one.
            ' Commas are removed first.
            If Math.Abs(Val(Replace(TextBox4.Text, ",", "")) - Val(Convert.ToString(DataGridView1.CurrentRow.Cells(12).Value)) + Math.Round(Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(10).Value)), 2) * Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(11).Value)), 2))) > 999999999999 Then
                ' Worked example: a previous total of 999,999,999,000, an old line amount of 0 and
                ' a new 10 × 200 = 2,000 give 1,000,000,001,000, which trips the check. The edited
                ' cell and cell 11 are then zeroed.
                Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(11).Value = 0


                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex

            End If
            Try
                ' Column 10 is capped at 9,999,999.99; here the current cell is column 10, so both
                ' resets hit the same cell.
                If DataGridView1.CurrentCell.ColumnIndex = 10 And Val(DataGridView1.CurrentCell.Value.ToString) > 9999999.99 Then
                    Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView1.CurrentCell.Value = 0
                    DataGridView1.CurrentRow.Cells(10).Value = 0

                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex

                End If
            Catch ex As Exception

            End Try

            ' Cells 10 and 11 are each rounded to two places, multiplied, and the product is
            ' rounded to a whole number. For example, 2.5 × 3.333 becomes 2.5 × 3.33 = 8.325,
            ' which is stored as 8.
            DataGridView1.CurrentRow.Cells(12).Value = Math.Round(Math.Round(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString), 2) * Math.Round(Val(DataGridView1.CurrentRow.Cells(11).Value.ToString), 2))
            ' Cell 14 is cell 13's percentage of the line amount, rounded to a whole number, and
            ' cell 15 adds it to the line amount. For example, 12.5% of 1200 gives 150 and a total
            ' of 1350.
            DataGridView1.CurrentRow.Cells(14).Value = Math.Round(Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) * Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) / 100)
            DataGridView1.CurrentRow.Cells(15).Value = Val(DataGridView1.CurrentRow.Cells(14).Value.ToString) + Val(DataGridView1.CurrentRow.Cells(12).Value.ToString)

            ' sabt2 is called only after the row's values above are settled and before the totals
            ' are read back.
            Call sabt2()
            Try

                ' shartsalmalideh is placed straight before code_a, so it must either be omitted
                ' or end in a connector. Any failure in the query or in the rounding clears the
                ' box.
                Me.TextBox5.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  SoratjalaseTahvil where  " & shartsalmalideh & "  code_a=" & Val(Me.TextBox7.Text) & " and code_g='" & Val(Me.TextBox1.Text) & "'  and noe='b' ", ClsFunction.DataType.Desimal), 2)

            Catch ex As Exception
                Me.TextBox5.Text = ""
            End Try
            Try

                ' Uses the same filter over mab_k, rounded to a whole number; this text is what
                ' the overflow check reads on the next edit.
                Me.TextBox4.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(mab_k) FROM  SoratjalaseTahvil where  " & shartsalmalideh & "  code_a=" & Val(Me.TextBox7.Text) & " and code_g='" & Val(Me.TextBox1.Text) & "'  and noe='b' ", ClsFunction.DataType.Desimal))

            Catch ex As Exception
                Me.TextBox4.Text = ""
            End Try

        Catch ex As Exception
            ' Any other failure in the handler is reported with the exception's own message.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try

    End Sub

    ''' <summary>
    ''' Raised when typed text cannot be converted to the cell's type; CancelEdit returns the cell
    ''' to its value from before the edit.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try

            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CancelEdit()

        Catch ex As Exception

        End Try
    End Sub

End Class
