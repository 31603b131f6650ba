' Runs keyboard entry, per-cell checks and invoice-level commands for a sales invoice form:
' DataGridView1 holds the invoice lines, and text boxes hold header values such as the invoice
' number (TextBox1) and totals (TextBox4, TextBox5). KeyDown examines the cell that Enter leaves
' and records in the shared fields i, j and k where the cursor should go. It also sends F1, F2,
' F4, F5, F6 and F8 to dialogs and routines. KeyUp then reads i, j and k to move the cursor and
' calls insert1. del and sabt_a both require TextBox1 to match TextBox27 and TextBox9 to be empty
' before touching the database through Form_voroda.con, filtered by the fiscal year in
' codesalmali. mande_hasab derives an account balance from voucher lines whose header has sabt set
' to 'true'.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop.Excel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_factor_forosh_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the text of column 6 of the current row, captured just before an F1 selection dialog
    ''' opens.
    ''' </summary>
    Dim val_mojod As String
    ''' <summary>
    ''' Pressing Enter validates the cell being left and records cursor targets for
    ''' DataGridView1_KeyUp. Function keys are handled for every key press, even when the grid has
    ''' no rows.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If DataGridView1.Rows.Count > 0 Then

            If (e.KeyCode = Keys.End) Then


            End If
            If (e.KeyCode = Keys.Home) Then

            End If
            If e.KeyCode = Keys.Enter Then
                ' This case is a finished last line: column 7 of the last row, with cells 1, 3 and
                ' 5 filled and cells 6 and 7 nonzero. And does not short-circuit, so every cell
                ' here must hold a value or its ToString call throws.
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 7 And Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) <> 0 Then
                    ' Val of an empty or non-numeric TextBox9 is 0, so the error shows only when
                    ' TextBox9 starts with a nonzero number.
                    If Val(TextBox9.Text) = 0 Then

                    Else
                        Pmsgbox.ShowMessage(1, "فاکتور فوق ثبت شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    End If
                End If

                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White


                ' i tells KeyUp whether Enter was pressed on the last row (0) or on an earlier row
                ' (1), where the grid's default Enter handling has already moved down a row.
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                    i = 0
                Else
                    i = 1
                End If
                ' A code of "0" in column 1 or column 3 is sent to the matching lookup routine.
                If DataGridView1.CurrentCell.ColumnIndex = 1 And Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "0" Then
                    test_code_kala()

                End If
                If DataGridView1.CurrentCell.ColumnIndex = 3 And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) = "0" Then
                    test_code_anbar()
                End If
                ' j and k mark the cell to return to. KeyUp jumps there and resets j to -1, so j
                ' must be -1 whenever no jump is pending.
                If DataGridView1.CurrentCell.ColumnIndex = 6 And Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) = 0 Then
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
                ' A zero in cell 8 while leaving column 7 marks the position without showing a
                ' message.
                If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 0 Then
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex

                End If
                If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 0 Then
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "لطفا مبلغ واحد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
                ' sabt2 runs after every Enter, even when one of the checks above has just failed.
                sabt2()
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
            bargasht_sabt()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
        ' F1 opens a selection dialog only on column 1 or 3 of an editable, non-empty grid.
        ' Columns 6, 3 and 1 are copied into val_mojod, anbar and kala before the dialog opens.
        If DataGridView1.Rows.Count > 0 And Not DataGridView1.ReadOnly Then

            If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 Then

                val_mojod = DataGridView1.CurrentRow.Cells(6).Value.ToString
                anbar = DataGridView1.CurrentRow.Cells(3).Value.ToString
                kala = DataGridView1.CurrentRow.Cells(1).Value.ToString
                Form_entakhab_goroh_kala_a.ShowDialog()
            End If
            If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 3 Then

                val_mojod = DataGridView1.CurrentRow.Cells(6).Value.ToString
                anbar = DataGridView1.CurrentRow.Cells(3).Value.ToString
                kala = DataGridView1.CurrentRow.Cells(1).Value.ToString
                Form_entakhab_anbar_a1.ShowDialog()
            End If

        End If
        Try
            Dim da4 As New SqlDataAdapter
            Dim ds4 As New DataSet
            da4.SelectCommand = New SqlCommand
            da4.SelectCommand.Connection = Form_voroda.con
            da4.SelectCommand.CommandText = "SELECT forosh_ba_mojode_manfi FROM sabt_asnad "
            da4.SelectCommand.CommandType = CommandType.Text
            da4.Fill(ds4, "anbar")

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Finishes Enter navigation after the grid has applied its own Enter handling. It also
    ''' refreshes TextBox26 and check_tadad on every key released while rows exist.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        If DataGridView1.Rows.Count > 0 Then
            If e.KeyCode = Keys.Enter Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

                If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 8 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                End If
                If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 8 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                ElseIf i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 8 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)


                End If
                ' Columns 2 and 4 are skipped, so the Enter path through a row is columns 1, 3, 6,
                ' 7.
                If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                End If
                If DataGridView1.CurrentCell.ColumnIndex = 4 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 2)

                End If
                ' A position flagged in KeyDown overrides the moves above and is then cleared.
                If j > -1 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    j = -1
                End If
                If Not e.KeyCode = Keys.Tab Then
                    insert1()

                End If

            End If
            TextBox26.Clear()
            check_tadad()
        End If
        ' Tab clears the grid selection and moves input focus to TextBox12.
        If e.KeyCode = Keys.Tab Then
            Me.DataGridView1.CurrentCell.Selected = False
            Me.ActiveControl = TextBox12

        End If
        Try
            Me.Focus()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns 2 if factor_b_forosh2 has a row for this invoice number and fiscal year, and 1 if it
    ''' has none. The grid is not consulted, so the query runs once, even for an empty grid.
    ''' </summary>
    Private Function shariyed() As Integer
        Dim val As Integer = 0
        Dim da3 As New SqlDataAdapter
        Dim ds3 As New DataSet
        da3.SelectCommand = New SqlCommand

        da3.SelectCommand.Connection = Form_voroda.con
        da3.SelectCommand.CommandText = " SELECT  code_f from factor_b_forosh2 where code_f=@code_f and  salmali=@salmali "
        ' The invoice number is trimmed here, while del's own queries pass TextBox1.Text
        ' untrimmed.
        da3.SelectCommand.Parameters.AddWithValue("@code_f", Trim(TextBox1.Text))
        da3.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da3.SelectCommand.CommandType = CommandType.Text
        da3.Fill(ds3, "anbar")
        If ds3.Tables("anbar").Rows.Count > 0 Then
            val = 2
        Else
            val = 1
            ds3 = Nothing
        End If
        Return val
    End Function
    ''' <summary>
    ''' Deletion requires several checks in turn: TextBox1 matches TextBox27, TextBox1 is not empty,
    ''' TextBox9 is empty, shariyed returns 1, and a factor_forosh1 header exists. The user must
    ''' also confirm before anything is removed.
    ''' </summary>
    Private Sub del()
        ' A mismatch between TextBox1 and TextBox27 is reported as the invoice being open by
        ' another user, and nothing is deleted.
        If Trim(Me.TextBox1.Text) <> Trim(TextBox27.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        ElseIf TextBox1.Text <> "" Then
            If TextBox9.Text = "" Then
                ' Deletion goes ahead only when shariyed found no linked row (it returns 1).
                If shariyed() = 1 Then
                    Dim da3 As New SqlDataAdapter
                    Dim ds3 As New DataSet
                    da3.SelectCommand = New SqlCommand

                    da3.SelectCommand.Connection = Form_voroda.con
                    da3.SelectCommand.CommandText = "SELECT * FROM  factor_forosh1  where code_f_f=@code_f_f and salmali=@salmali"
                    da3.SelectCommand.Parameters.AddWithValue("@code_f_f", Me.TextBox1.Text)
                    da3.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                    da3.SelectCommand.CommandType = CommandType.Text
                    da3.Fill(ds3, "factor_forosh1")
                    If ds3.Tables("factor_forosh1").Rows.Count > 0 Then
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فاکتور فروش شماره" & Me.TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                            ' The header row in factor_forosh1 is deleted first, then the lines in
                            ' factor_forosh2, then linked daryaft1 rows are reset. Each statement
                            ' runs as its own command, so an exception in a later one leaves the
                            ' earlier ones applied.
                            Dim cmd15 As New SqlCommand
                            cmd15.Connection = Form_voroda.con
                            cmd15.CommandText = " delete from factor_forosh1 where code_f_f=@code_f_f and salmali=@salmali"
                            cmd15.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
                            cmd15.Parameters.AddWithValue("@salmali", codesalmali)
                            cmd15.CommandType = CommandType.Text
                            cmd15.ExecuteNonQuery()
                            ' The parameters set for the first delete are reused, so the line
                            ' delete targets the same invoice and fiscal year.
                            cmd15.CommandText = " delete from factor_forosh2 where code_f_f=@code_f_f and salmali=@salmali"
                            cmd15.CommandType = CommandType.Text
                            cmd15.ExecuteNonQuery()


                            ' This update builds its SQL from Val of the invoice number and takes
                            ' the year from Form_main.TextBox5 rather than codesalmali. Matching
                            ' daryaft1 rows get code_f_f set to 0 rather than being removed.
                            objDbfunctions.FunQry(" update daryaft1 set code_f_f =0   where code_f_f=" & Val(TextBox1.Text) & " and salmali=" & Val(Form_main.TextBox5.Text) & "", ClsFunction.DataType.DataTable)
                            TextBox1.Text = ""
                            ' TextBox1 is blanked before ne runs.
                            ne()

                        End If

                    Else
                        Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                    ds3 = Nothing
                Else
                    Pmsgbox.ShowMessage(1, "برای فاکتور فوق فاکتور برگشت زده شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                End If
            Else
                Pmsgbox.ShowMessage(1, "فاکتور شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Else
            Pmsgbox.ShowMessage(1, "لطفا شماره فاکتور را وارد نماید", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If


    End Sub


    ''' <summary>
    ''' A click runs chek_box_chang and then sabt1, in that order.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        chek_box_chang()
        sabt1()
    End Sub

    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        ' A lone "0" is cleared so the box shows empty instead.
        If TextBox17.Text = "0" Then
            TextBox17.Clear()
        End If
    End Sub

    Private Sub TextBox24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox24.TextChanged
        ' Commas are stripped before Val, then thousands separators are reapplied. For example,
        ' "1234567" becomes "1,234,567", and "12a3" becomes "12" because Val stops at the first
        ' non-digit. Assigning Text raises TextChanged again, but the second pass yields the same
        ' text. The caret is moved to the end so typing continues after the reformatted digits.
        TextBox24.Text = Format(Val(Replace(TextBox24.Text, ",", "")), "###,###,###,###,###,###")
        TextBox24.SelectionStart = Len(TextBox24.Text)
        If TextBox24.Text = "0" Then
            TextBox24.Clear()

        End If
        ' An amount is kept only while TextBox22 has non-blank text.
        If Trim(Me.TextBox22.Text) = "" Then
            Me.TextBox24.Clear()

        End If
        If Trim(Me.TextBox24.Text) = "" Then

        End If

    End Sub
    ''' <summary>
    ''' Any cell change runs sabt2 and then recomputes the invoice totals from the database. Errors
    ''' in the first step are shown, while errors in the totals query are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Try
            Dim da5 As New SqlDataAdapter
            Dim ds5 As New DataSet

            da5.SelectCommand = New SqlCommand
            da5.SelectCommand.Connection = Form_voroda.con
            da5.SelectCommand.CommandText = "SELECT *FROM sabt_asnad "
            da5.SelectCommand.CommandType = CommandType.Text
            da5.Fill(ds5, "sabt_asnad")
            sabt2()
            ds5 = Nothing
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
        Try
            Dim da5 As New SqlDataAdapter
            Dim ds5 As New DataSet

            da5.SelectCommand = New SqlCommand
            da5.SelectCommand.Connection = Form_voroda.con
            ' SUM without GROUP BY always returns one row. When the invoice has no lines, both
            ' sums are NULL and ToString of DBNull gives "", so TextBox5 and TextBox4 become empty
            ' rather than showing 0.
            da5.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  factor_forosh2 where code_f_f=@code_f_f and salmali=@salmali"
            da5.SelectCommand.Parameters.AddWithValue("@code_f_f", Me.TextBox1.Text)
            da5.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da5.SelectCommand.CommandType = CommandType.Text
            da5.Fill(ds5, "factor_kh92")
            If ds5.Tables("factor_kh92").Rows.Count > 0 Then
                TextBox5.Text = ds5.Tables("factor_kh92").Rows(0).Item(0).ToString
                TextBox4.Text = ds5.Tables("factor_kh92").Rows(0).Item(1).ToString
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' sabt_a checks the same TextBox1/TextBox27 match and empty TextBox9 as del. It then runs
    ''' sabt1, del_k and db_show in that order before validating header fields, date1 and the
    ''' pish_farz defaults. Only if all of these pass does it open Form_sabt_sanada.
    ''' </summary>
    Private Sub sabt_a()
        If Trim(Me.TextBox1.Text) <> Trim(TextBox27.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else

            If Trim(Me.TextBox9.Text) = "" Then
                ' The length is counted after commas are removed. For example, "1,234,567,890,123"
                ' has 13 digits and is rejected.
                If Len(Trim(Replace(Me.TextBox4.Text, ",", ""))) > 12 Then
                    Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Else
                    sabt1()
                    del_k()
                    db_show()
                    ' And binds tighter than Or, so TextBox8 and TextBox7 are required only while
                    ' CheckBox1 is unchecked, whereas TextBox4 is always required.
                    If Me.CheckBox1.Checked = False And (Trim(Me.TextBox8.Text) = "" Or Trim(Me.TextBox7.Text) = "") Or Trim(Me.TextBox4.Text) = "" Then
                        Pmsgbox.ShowMessage(1, " لطفااطلاعات را وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    ElseIf date1() Then
                        Dim da As New SqlDataAdapter
                        Dim ds As New DataSet
                        da.SelectCommand = New SqlCommand
                        da.SelectCommand.Connection = Form_voroda.con
                        da.SelectCommand.CommandText = "SELECT code2 FROM pish_farz where (code1=602 or code1=101 or code1=803 or code1=601) and salmali=@salmali"
                        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                        da.SelectCommand.CommandType = CommandType.Text
                        da.Fill(ds, "pish_farz")

                        ' OrElse stops before indexing Rows(0) to Rows(3) when fewer than four
                        ' defaults exist. The query has no ORDER BY, so with more than four
                        ' matching rows, only the first four returned are checked.
                        If ds.Tables("pish_farz").Rows.Count < 4 OrElse (Trim(ds.Tables("pish_farz").Rows(0).Item(0).ToString) = "" Or Trim(ds.Tables("pish_farz").Rows(1).Item(0).ToString) = "" Or Trim(ds.Tables("pish_farz").Rows(2).Item(0).ToString) = "" Or Trim(ds.Tables("pish_farz").Rows(3).Item(0).ToString) = "") Then
                            Pmsgbox.ShowMessage(1, " مقادیر پیش فرض تعریف نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        Else
                            If Trim(Me.TextBox4.Text <> "") Then
                                Form_sabt_sanada.ShowDialog()
                            End If

                        End If
                    End If

                End If
            Else
                Pmsgbox.ShowMessage(1, " فاکتور  شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The balance comes from the sums of mablag_bad and mablag_bas on sanad2 lines whose sanad1
    ''' header has sabt = 'true'. Both tables are filtered by codesalmali. If nothing matches, both
    ''' sums are NULL, Val("") is 0, and the result is 0.
    ''' </summary>
    Private Function mande_hasab() As Double

        Dim da_h As New SqlDataAdapter
        Dim ds_h As New DataSet
        da_h.SelectCommand = New SqlCommand
        da_h.SelectCommand.Connection = Form_voroda.con
        da_h.SelectCommand.CommandText = "SELECT sum(sanad2.mablag_bad),sum(sanad2.mablag_bas) FROM sanad1,sanad2 where sanad1.sabt='true' and  sanad2.code_hasab=@code_hasab" & " " & "and   sanad2.salmali=@salmali" & " and   sanad1.salmali=@salmali" & " and sanad1.code_s=sanad2.code_s"
        ' The account code is TextBox6 followed by TextBox7. For example, "601" and "12" give
        ' "60112".
        da_h.SelectCommand.Parameters.AddWithValue("@code_hasab", Trim(TextBox6.Text) & "" & Trim(TextBox7.Text))
        da_h.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da_h.SelectCommand.CommandType = CommandType.Text
        da_h.Fill(ds_h, "sanad1")
        Dim mns As Double
        If ds_h.Tables("sanad1").Rows.Count > 0 Then
            ' The sign depends on TextBox6, which is either 601, 502 or 503, or a code whose first
            ' character is 1, 2 or 7. Example with sums 5000 and 2000: TextBox6 "101" gives 5000 -
            ' 2000 = 3000, while "301" gives 2000 - 5000 = -3000.
            If Trim(TextBox6.Text) = "601" Or Trim(TextBox6.Text) = "502" Or Trim(TextBox6.Text) = "503" Or Mid(Trim(TextBox6.Text), 1, 1) = "1" Or Mid(Trim(TextBox6.Text), 1, 1) = "2" Or Mid(Trim(TextBox6.Text), 1, 1) = "7" Then

                mns = Val(ds_h.Tables("sanad1").Rows(0).Item(0).ToString) - Val(ds_h.Tables("sanad1").Rows(0).Item(1).ToString)
            Else
                mns = Val(ds_h.Tables("sanad1").Rows(0).Item(1).ToString) - Val(ds_h.Tables("sanad1").Rows(0).Item(0).ToString)

            End If
        End If

        ds_h = Nothing

        Return mns
    End Function

End Class
