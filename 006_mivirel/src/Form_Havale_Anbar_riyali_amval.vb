' Edits a line-item grid whose document is keyed by TextBox1 (code_h) and TextBox7 (code_a),
' checking typed codes against database tables and filling the dependent cells. Cell edits and the
' Enter key are routed by column index: columns 6 and 8 go to code_hasab_m and code_hasab_t,
' column 3 to test_amval, and column 31 to quantity and total limits; then the row amount in cell
' 13 is recomputed and sabt2 runs. A timer reloads the totals in TextBox5 and TextBox4 from
' havale_a and decides whether TextBox1 may be edited. Enter on the last row can append a
' placeholder line to havale_a2 through insert1, and function keys open picker dialogs or call
' sabt_a, del, ne, b_sabt and print.
Imports System.Data.SqlClient
Imports System.Math
Imports Fensaro.clsNumber2fa
Partial Public Class Form_Havale_Anbar_riyali_amval
    Inherits System.Windows.Forms.Form

    Dim con As SqlConnection
    ''' <summary>
    ''' i is set to 0 when the current cell is on the last grid row and to 1 otherwise; j and k
    ''' receive the row and column index of the cell whose entry was just rejected.
    ''' </summary>
    Dim i, j, k As Integer
    ''' <summary>
    ''' When True, insert1 copies the current row's cells 16 to 19 into the placeholder row it has
    ''' just inserted.
    ''' </summary>
    Private CopyTMH As Boolean
    ''' <summary>
    ''' Value written back into column 3 when a typed number is rejected, or before the picker
    ''' dialog opens.
    ''' </summary>
    Dim shamval_aval As Integer
    ''' <summary>
    ''' Pasted directly between "and" and "code_a=" in every query here, so it must be empty or a
    ''' full condition ending in its own trailing "and".
    ''' </summary>
    Public shartsalmalideh As String

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Looks up the number typed in column 6 among hasab_moein rows with code1=102 for the current
    ''' codesalmali. Typing 45 with a matching row puts the trimmed name2 in cell 7, 102 in cell 16
    ''' and 45 in cell 17, and returns True.
    ''' </summary>
    Private Function code_hasab_m() As Boolean

        Dim tablebararasi As New DataTable
        tablebararasi = objDbfunctions.FunQry("SELECT name2 FROM hasab_moein where  ( salmali='" & codesalmali & "') and code1=102 and code2=" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "", ClsFunction.DataType.DataTable)
        ' No match: clear the code, its name and both stored parts so the row never keeps an
        ' unverified code, then show the error.
        If tablebararasi.Rows.Count < 1 Then

            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
            DataGridView1.CurrentRow.Cells(6).Value = 0
            DataGridView1.CurrentRow.Cells(7).Value = ""
            DataGridView1.CurrentRow.Cells(16).Value = 0
            DataGridView1.CurrentRow.Cells(17).Value = 0
            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Return False
        Else
            DataGridView1.CurrentRow.Cells(7).Value = Trim(tablebararasi.Rows(0)(0).ToString)
            DataGridView1.CurrentRow.Cells(16).Value = 102

            DataGridView1.CurrentRow.Cells(17).Value = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
            Return True
        End If
    End Function
    ''' <summary>
    ''' Same lookup as code_hasab_m, but for column 8 with code1=101, writing the name to cell 9 and
    ''' the parts to cells 18 and 19.
    ''' </summary>
    Private Function code_hasab_t() As Boolean

        Dim tablebararasi As New DataTable
        tablebararasi = objDbfunctions.FunQry("SELECT name2 FROM hasab_moein where  ( salmali='" & codesalmali & "') and code1=101 and code2=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "", ClsFunction.DataType.DataTable)
        If tablebararasi.Rows.Count < 1 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
            DataGridView1.CurrentRow.Cells(8).Value = 0
            DataGridView1.CurrentRow.Cells(9).Value = ""
            DataGridView1.CurrentRow.Cells(18).Value = 0
            DataGridView1.CurrentRow.Cells(19).Value = 0
            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Return False
        Else
            DataGridView1.CurrentRow.Cells(9).Value = Trim(tablebararasi.Rows(0)(0).ToString)
            DataGridView1.CurrentRow.Cells(18).Value = 101
            DataGridView1.CurrentRow.Cells(19).Value = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
            Return True
        End If
    End Function
    ''' <summary>
    ''' Validates the number typed in column 3 and fills the row from sh_amval; it returns at once
    ''' for any other column, so it can be called after every edit.
    ''' </summary>
    Private Sub test_amval()

        If DataGridView1.CurrentCell.ColumnIndex <> 3 Then Exit Sub
        Dim mk As String = ""
        ' A positive cell 14 narrows the match to that code_g_k and cell 15's code_m_k, so a
        ' number shared by several groups can resolve to one row.
        If Val(DataGridView1.CurrentRow.Cells(14).Value.ToString) > 0 Then
            mk = " and code_g_k='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString) & "' and  code_m_k='" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & "'"
        End If
        ' CInt rounds half to even, so a typed 12.5 is looked up as 12.
        Dim shamval As Integer = CInt(Val(DataGridView1.CurrentRow.Cells(3).Value.ToString))
        Dim tablecheckamval As New DataTable
        Dim tablevabasteamval As New DataTable
        ' If any sabt_asnad row has VabasteShAmval='1', the exclusion checks below match havale_a
        ' and forosh_amval on code_g_k/code_m_k too, so the same number under another group stays
        ' usable; otherwise any earlier use of the number excludes it.
        tablevabasteamval = CType(objDbfunctions.FunQry("SELECT VabasteShAmval FROM   sabt_asnad  where VabasteShAmval='1' ", ClsFunction.DataType.DataTable), DataTable)
        If tablevabasteamval.Rows.Count > 0 Then
            ' The "not (code_h=... and r=...)" clause keeps this document line's own saved use
            ' from counting against it, so re-editing a line keeps its number.
            tablecheckamval = objDbfunctions.FunQry(" select sh_amval,code_k,name2,code_g,code_g_k,code_m_k,mab_v,vahad from sh_amval where sh_amval=" & shamval & "" & mk & "  and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and sh_amval not in (select sh_amval from havale_a where  sh_amval.code_g_k=code_k_k  and  sh_amval.code_m_k=code_m_k  and   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and not( code_h=" & Val(TextBox1.Text) & " and r=" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim) & ")) and sh_amval not in (select sh_amval from forosh_amval where    sh_amval.code_g_k=code_g_k  and  sh_amval.code_m_k=code_m_k  and  sh_amval<>'0' )   order by sh_amval", ClsFunction.DataType.DataTable)
        Else
            tablecheckamval = objDbfunctions.FunQry(" select sh_amval,code_k,name2,code_g,code_g_k,code_m_k,mab_v,vahad from sh_amval where sh_amval=" & shamval & "" & mk & "  and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and sh_amval not in (select sh_amval from havale_a where   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and not( code_h=" & Val(TextBox1.Text) & " and r=" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim) & ")) and sh_amval not in (select sh_amval from forosh_amval where  sh_amval<>'0' )   order by sh_amval", ClsFunction.DataType.DataTable)
        End If
        ' Zero entered with no match is left alone; only a positive number that matches nothing is
        ' rejected and reverted.
        If tablecheckamval.Rows.Count < 1 And Val(DataGridView1.CurrentRow.Cells(3).Value.ToString) > 0 Then

            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex


            Pmsgbox.ShowMessage(1, "شماره اموال قابل استفاده نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentRow.Cells(3).Value = shamval_aval
        ElseIf tablecheckamval.Rows.Count = 1 Then
            DataGridView1.CurrentRow.Cells(3).Value = Val(tablecheckamval.Rows(0)(0).ToString)
            DataGridView1.CurrentRow.Cells(4).Value = Trim(tablecheckamval.Rows(0)(1).ToString)
            DataGridView1.CurrentRow.Cells(5).Value = Trim(tablecheckamval.Rows(0)(2).ToString)
            DataGridView1.CurrentRow.Cells(10).Value = Trim(tablecheckamval.Rows(0)(7).ToString)
            DataGridView1.CurrentRow.Cells(11).Value = 1
            DataGridView1.CurrentRow.Cells(12).Value = Val(tablecheckamval.Rows(0)(6).ToString)
            DataGridView1.CurrentRow.Cells(13).Value = Val(tablecheckamval.Rows(0)(6).ToString)
            DataGridView1.CurrentRow.Cells(20).Value = Val(tablecheckamval.Rows(0)(3).ToString)
            DataGridView1.CurrentRow.Cells(14).Value = Val(tablecheckamval.Rows(0)(4).ToString)
            DataGridView1.CurrentRow.Cells(15).Value = Val(tablecheckamval.Rows(0)(5).ToString)
            sabt2()
        ElseIf tablecheckamval.Rows.Count > 1 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex

            ' The filter is set before ShowDialog so the picker lists only this number, and
            ' cleared afterwards so a later F1 picker opens unfiltered.
            Form_entakhab_amval1.shartamval = " and sh_amval ='" & CStr(shamval) & "'  "
            DataGridView1.CurrentRow.Cells(3).Value = shamval_aval
            Form_entakhab_amval1.ShowDialog()
            Form_entakhab_amval1.shartamval = ""
        End If
    End Sub
    ''' <summary>
    ''' Runs after a cell edit is committed; checks are dispatched by the column of the edited cell,
    ''' and every path ends with the cell 13 recompute and sabt2.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit


        If DataGridView1.CurrentCell.ColumnIndex = 31 Then

            Try
                ' Column 31 never keeps a negative entry: -5 becomes 5. If reading the cell
                ' throws, the typed value is left unchanged.
                DataGridView1.CurrentCell.Value = Abs(Val(DataGridView1.CurrentCell.Value.ToString))
            Catch ex As Exception
            End Try
        End If

        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.White

        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then

            i = 0
        Else : i = 1
        End If



        If DataGridView1.CurrentCell.ColumnIndex = 4 Then
            test_code_kala()
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 6 Then
            code_hasab_m()
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 8 Then
            code_hasab_t()
        End If


        ' A column 31 entry on a row whose cell 11 is still zero only records the position and
        ' shows an error; processing continues.
        If DataGridView1.CurrentCell.ColumnIndex = 31 And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) = 0 Then

            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex

            Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        ' Both checks run for every column; test_amval exits on its own unless column 3 was
        ' edited.
        test_amval()
        check_tadad()
        Dim sqlda As New SqlDataAdapter
        Dim dta As New DataSet
        sqlda.SelectCommand = New SqlCommand
        sqlda.SelectCommand.Connection = Form_voroda.con

        If DataGridView1.CurrentCell.ColumnIndex = 31 Then
            sqlda.SelectCommand.CommandText = "SELECT forosh_ba_mojode_manfi FROM sabt_asnad "
            sqlda.SelectCommand.CommandType = CommandType.Text

            sqlda.Fill(dta, "anbar")

            ' check_tadad is called again before TextBox4 is read for the length test.
            check_tadad()
            ' The total is measured without thousands separators: "1,234,567,890,123" has 13
            ' digits, so the entry and cell 14 are reset to 0.
            If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then
                Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(14).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
            dta = Nothing
        End If
        Try
            ' Limits the entry to seven integer digits: 9999999.99 passes, 10000000 is reset to 0
            ' together with cell 10.
            If DataGridView1.CurrentCell.ColumnIndex = 31 And Val(DataGridView1.CurrentCell.Value.ToString) > 9999999.99 Then
                Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(10).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        Catch ex As Exception

        End Try
        ' Both factors are rounded to two decimals and the product to a whole number with
        ' half-to-even rounding: 2 × 10.25 = 20.5 gives 20, while 3 × 1250.5 = 3751.5 gives 3752.
        DataGridView1.CurrentRow.Cells(13).Value = Math.Round(Math.Round(Val(DataGridView1.CurrentRow.Cells(11).Value.ToString), 2) * Math.Round(Val(DataGridView1.CurrentRow.Cells(12).Value.ToString), 2))
        sabt2()
    End Sub

    ''' <summary>
    ''' Any value change outside column 1 calls sabt2, but only while at least one row is displayed,
    ''' fully or partly.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            If DataGridView1.CurrentCell.ColumnIndex <> 1 Then
                sabt2()
            End If
        End If
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Does nothing until TextBox1 and TextBox22 hold the same trimmed text; "-1" in TextBox1
        ' also skips the reload.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then Exit Sub
        Try

            If Trim(TextBox1.Text) <> "-1" Then
                Dim sqlda As New SqlDataAdapter
                Dim dta As New DataSet
                sqlda.SelectCommand = New SqlCommand
                sqlda.SelectCommand.Connection = Form_voroda.con
                ' An aggregate without GROUP BY always returns one row; with no matching lines
                ' both sums are NULL, and Val of their empty text writes 0 into TextBox5 and
                ' TextBox4.
                sqlda.SelectCommand.CommandText = "SELECT sum(tadad),sum(mab_k) FROM  havale_a where noe='b' and   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "' "
                sqlda.SelectCommand.CommandType = CommandType.Text

                sqlda.Fill(dta, "factor_kh92")
                If dta.Tables("factor_kh92").Rows.Count > 0 Then
                    TextBox5.Text = CStr(Val(dta.Tables("factor_kh92").Rows(0)(0).ToString))
                    TextBox4.Text = CStr(Val(dta.Tables("factor_kh92").Rows(0)(1).ToString))
                End If
                dta = Nothing
            End If
        Catch ex As Exception
        End Try
        ' TextBox1 can be edited when TextBox9 has text, TextBox1 is blank, or the grid has no
        ' rows; otherwise it is locked.
        If (Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1) Then
            TextBox1.Enabled = True
        Else : TextBox1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Appends a placeholder line to havale_a2 only when TextBox9 is zero, the current cell is in
    ''' column 8 of the last row, column 3 has text and cell 12 is not zero.
    ''' </summary>
    Private Sub insert1()
        Try


            If Val(TextBox9.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 8 And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) <> 0 Then
                Dim sqlcm4 As New SqlCommand
                sqlcm4.Connection = Form_voroda.con
                sqlcm4.CommandText = "insert into havale_a2 (salmali,code_h,r,tadad,mab_v,code_a,noe)values(@salmali,@code_h,@r,@tadad,@mab_v,@code_a,@noe)"
                sqlcm4.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                sqlcm4.Parameters.AddWithValue("@code_h", Val(TextBox1.Text))
                ' The new line number is one past the grid's row count: with 5 rows, r is 6.
                sqlcm4.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
                sqlcm4.Parameters.AddWithValue("@tadad", 0)
                sqlcm4.Parameters.AddWithValue("@mab_v", 0)
                sqlcm4.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                sqlcm4.Parameters.AddWithValue("@noe", "b")

                sqlcm4.ExecuteNonQuery()
                If CopyTMH Then
                    Try

                        Dim sqlcm7 As New SqlCommand
                        sqlcm7.Connection = Form_voroda.con
                        ' Finds the just-inserted line by the same code_h, code_a and r value, so
                        ' it must run after the insert above.
                        sqlcm7.CommandText = " update havale_a2 set code_k_m=@code_k_m,code_m_m=@code_m_m ,code_k_t=@code_k_t,code_m_t=@code_m_t  where noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "'  and noe='b'   and r='" & DataGridView1.Rows.Count + 1 & "'"

                        sqlcm7.CommandType = CommandType.Text
                        sqlcm7.Parameters.AddWithValue("@code_k_m", Val(DataGridView1.CurrentRow.Cells(16).Value.ToString))
                        sqlcm7.Parameters.AddWithValue("@code_m_m", Val(DataGridView1.CurrentRow.Cells(17).Value.ToString))
                        sqlcm7.Parameters.AddWithValue("@code_k_t", Val(DataGridView1.CurrentRow.Cells(18).Value.ToString))
                        sqlcm7.Parameters.AddWithValue("@code_m_t", Val(DataGridView1.CurrentRow.Cells(19).Value.ToString))

                        sqlcm7.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                End If
                ' After the grid reloads, focus moves to the first cell of its last row.
                db_show()
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter repeats the column checks of CellEndEdit and may append a line; F1 opens a picker for
    ''' the current column; F4, F5, F2, F8 and F6 run the form routines even when the grid is empty.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.White

                If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                    i = 0
                Else
                    i = 1
                End If


                If DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentRow.Cells(20).Value.ToString) = 0 Then
                End If


                If DataGridView1.CurrentCell.ColumnIndex = 8 Then
                    code_hasab_t()
                End If
                If DataGridView1.CurrentCell.ColumnIndex = 6 Then
                    code_hasab_m()
                End If

                ' An empty number in column 3 is reported only when some sabt_asnad row has
                ' ShAmval='1'.
                If DataGridView1.CurrentCell.ColumnIndex = 3 And Val(DataGridView1.CurrentRow.Cells(3).Value.ToString) = 0 Then
                    Dim tablecheckamval As New DataTable
                    tablecheckamval = CType(objDbfunctions.FunQry("SELECT *  FROM   sabt_asnad where ShAmval='1' ", ClsFunction.DataType.DataTable), DataTable)

                    If tablecheckamval.Rows.Count > 0 Then

                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex

                        Pmsgbox.ShowMessage(1, "لطفا شماره اموال را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                End If
                If DataGridView1.CurrentCell.ColumnIndex = 32 And Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) = 0 Then

                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex

                End If
                sabt2()
                If e.KeyCode <> Keys.Tab Then
                    ' A line is added only while TextBox6 is zero; insert1 then applies its own
                    ' conditions.
                    If Val(TextBox6.Text) = 0 Then
                        insert1()
                    End If
                End If

            End If
        End If
        ' F1 pickers work only when the grid has rows and TextBox9 is zero.
        If DataGridView1.Rows.Count > 0 And Val(TextBox9.Text) = 0 Then

            If DataGridView1.Rows.Count > 0 And DataGridView1.ReadOnly = False Then
                If (e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1) Then

                    Form_entakhab_DarkhatA.ShowDialog()

                End If
            End If
            If (e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 3 And Val(TextBox6.Text) = 0) And DataGridView1.CurrentCell.ReadOnly = False Then

                Form_entakhab_amval1.ShowDialog()
            End If

            If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentRow.Cells(20).Value.ToString) = 0 Then
            End If

            If (e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 6) And DataGridView1.CurrentCell.ReadOnly = False Then

                ' The picker gets noe 30 when called from column 6 and 40 from column 8, set
                ' before ShowDialog so it is in place when the dialog opens.
                Form_entakhab_hasab_a.noe = 30
                Form_entakhab_hasab_a.ShowDialog()
            End If
            If (e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 8) And DataGridView1.CurrentCell.ReadOnly = False Then

                Form_entakhab_hasab_a.noe = 40
                Form_entakhab_hasab_a.ShowDialog()
            End If

        End If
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
    End Sub

End Class
