' Handles Enter-driven navigation and account lookup in a line grid (DataGridView1), and the
' registration of the record numbered in t1. On Enter, DataGridView1_KeyUp moves the current cell
' along the row. On an empty cell in columns 7 to 10 it opens Form_entakhab_hasab_pardakht as a
' modal dialog, passing input and reading the result through the shared set_data fields. It then
' copies the chosen codes into higher-numbered columns and calls sabt2 and entermoshakhasat.
' sabt_a runs a chain of header and line checks, asks for confirmation, sets sabt=1 on the
' Darkhastkharid1 row and reopens it; queries in both methods are scoped by salmali = codesalmali.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView
Imports System.Data.OleDb
Imports calriro
Partial Public Class Form_DarkhastKharid1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appears in sabt_a's message when the number in t1 no longer matches TextBox22, as the user
    ''' the message says has that code open.
    ''' </summary>
    Dim namekarbar As String

    ''' <summary>
    ''' On Tab from the grid, focus moves to this navigator and SaveToolStripButton is selected, so
    ''' the next key acts on the save button.
    ''' </summary>
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' sabt_a requires t6 and t4 to be non-empty; if either is empty the save stops and that box
    ''' receives focus.
    ''' </summary>
    Friend WithEvents t6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t4 As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' Runs on key release, after the grid has already done its own handling of the key. Enter
    ''' drives cell movement and account lookups, and Tab hands focus to the save button. Errors not
    ''' caught by the inner block appear in a message box.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then

                If DataGridView1.Rows.Count > 0 Then

                    ' The selection colour is set to LightSkyBlue on each Enter, so the cell the
                    ' code moves to stays visibly highlighted.
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue


                    ' When i is 0, or on the first row, the cursor moves one column right in the
                    ' same row. The bound 12 limits this to columns 0 to 11, so from column 11 it
                    ' does not move.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And (DataGridView1.CurrentCell.ColumnIndex + 1) < 12 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If

                    ' The grid's default Enter handling has already moved the cell one row down.
                    ' So when i is 1 on a later row, the cursor goes back to RowIndex - 1 and one
                    ' column right. For example, Enter at row 2, column 4 lands on row 3, column
                    ' 4, and this puts it at row 2, column 5.
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And (DataGridView1.CurrentCell.ColumnIndex + 1) < 12 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    ElseIf i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And (DataGridView1.CurrentCell.ColumnIndex + 1) = 12 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)
                    End If
                    ' Landing on column 6, and then on column 2, steps one more column right, so
                    ' Enter navigation passes over both columns.
                    If DataGridView1.CurrentCell.ColumnIndex = 6 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    End If
                    ' Any j above -1 overrides all the movement above with row j, column k.
                    ' Resetting j to -1 makes that redirect apply to a single Enter only.
                    If j > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If


                    ' Each block below runs only when the current cell, after navigation, is in
                    ' its column and empty. If that cell's Value is Nothing, ToString raises
                    ' NullReferenceException, which the first Catch ignores without a message.
                    Try
                        If DataGridView1.CurrentCell.ColumnIndex = 7 And DataGridView1.CurrentCell.Value.ToString.Trim = "" Then

                            ' Every set_data field is cleared before the dialog opens, so
                            ' afterwards the code treats code_g > 0 as a selection. noe and
                            ' NoeShart go to the dialog; NoeShart is an SQL fragment starting with
                            ' " and " that limits the offered accounts, here to code_g=8.
                            Dim fasl As New Form_entakhab_hasab_pardakht

                            set_data.id_salmali = CInt(codesalmali)
                            set_data.code_h = ""
                            set_data.name_h = ""
                            set_data.code_v = ""
                            set_data.name_v = ""
                            set_data.code_g = 0
                            set_data.code_k = 0
                            set_data.code_m = 0
                            set_data.code_t1 = 0
                            set_data.code_t2 = 0
                            set_data.code_v1 = 0
                            set_data.code_v2 = 0
                            set_data.code_a = 0
                            set_data.code_da = 0
                            set_data.code_dy = 0
                            set_data.code_sh = 0
                            set_data.code_b = 0
                            fasl.noe = 111
                            fasl.NoeShart = " and  code_g=8   "

                            fasl.ShowDialog()
                            fasl.Dispose()

                            ' The chosen code_h is shown in the cell itself, and the code parts go
                            ' to columns 15 to 21 and 43 to 45. sabt2 and entermoshakhasat run
                            ' only after a selection.
                            If set_data.code_g > 0 Then
                                DataGridView1.CurrentCell.Value = set_data.code_h
                                DataGridView1.CurrentRow.Cells(15).Value = set_data.code_g
                                DataGridView1.CurrentRow.Cells(16).Value = set_data.code_k
                                DataGridView1.CurrentRow.Cells(17).Value = set_data.code_m
                                DataGridView1.CurrentRow.Cells(18).Value = set_data.code_t1
                                DataGridView1.CurrentRow.Cells(19).Value = set_data.code_t2
                                DataGridView1.CurrentRow.Cells(20).Value = set_data.code_v1
                                DataGridView1.CurrentRow.Cells(21).Value = set_data.code_v2
                                DataGridView1.CurrentRow.Cells(43).Value = set_data.code_m1
                                DataGridView1.CurrentRow.Cells(44).Value = set_data.code_m2
                                DataGridView1.CurrentRow.Cells(45).Value = set_data.code_m3
                                sabt2()
                                entermoshakhasat()
                            End If

                        End If
                        ' Same exchange as column 7, with noe 112 and a filter of code_g=1,
                        ' code_k=11 and code_m 2 or 3. Results fill columns 22 to 28 and 46 to 48.
                        If DataGridView1.CurrentCell.ColumnIndex = 8 And DataGridView1.CurrentCell.Value.ToString.Trim = "" Then

                            Dim fasl As New Form_entakhab_hasab_pardakht

                            set_data.id_salmali = CInt(codesalmali)
                            set_data.code_h = ""
                            set_data.name_h = ""
                            set_data.code_v = ""
                            set_data.name_v = ""
                            set_data.code_g = 0
                            set_data.code_k = 0
                            set_data.code_m = 0
                            set_data.code_t1 = 0
                            set_data.code_t2 = 0
                            set_data.code_v1 = 0
                            set_data.code_v2 = 0
                            set_data.code_a = 0
                            set_data.code_da = 0
                            set_data.code_dy = 0
                            set_data.code_sh = 0
                            set_data.code_b = 0
                            fasl.noe = 112
                            fasl.NoeShart = " and  code_g=1 and code_k=11 and (code_m=2 or  code_m=3)  "
                            fasl.ShowDialog()
                            fasl.Dispose()

                            If set_data.code_g > 0 Then
                                DataGridView1.CurrentCell.Value = set_data.code_h
                                DataGridView1.CurrentRow.Cells(22).Value = set_data.code_g
                                DataGridView1.CurrentRow.Cells(23).Value = set_data.code_k
                                DataGridView1.CurrentRow.Cells(24).Value = set_data.code_m
                                DataGridView1.CurrentRow.Cells(25).Value = set_data.code_t1
                                DataGridView1.CurrentRow.Cells(26).Value = set_data.code_t2
                                DataGridView1.CurrentRow.Cells(27).Value = set_data.code_v1
                                DataGridView1.CurrentRow.Cells(28).Value = set_data.code_v2
                                DataGridView1.CurrentRow.Cells(46).Value = set_data.code_m1
                                DataGridView1.CurrentRow.Cells(47).Value = set_data.code_m2
                                DataGridView1.CurrentRow.Cells(48).Value = set_data.code_m3
                                sabt2()
                                entermoshakhasat()
                            End If

                        End If

                        ' Column 9 offers a lookup only when the value in column 12 of this row,
                        ' read through Val, matches a groh_kala code with amval='1' under the same
                        ' salmali. Val turns an empty or non-numeric cell into 0.
                        If DataGridView1.CurrentCell.ColumnIndex = 9 And DataGridView1.CurrentCell.Value.ToString.Trim = "" Then

                            Dim kalaamval As New DataTable

                            kalaamval = objDbfunctions.FunQry("select code from groh_kala where amval='1'   and code='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) & "' and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)

                            If kalaamval.Rows.Count > 0 Then

                                Dim fasl As New Form_entakhab_hasab_pardakht
                                set_data.id_salmali = CInt(codesalmali)
                                set_data.code_h = ""
                                set_data.name_h = ""
                                set_data.code_v = ""
                                set_data.name_v = ""
                                set_data.code_g = 0
                                set_data.code_k = 0
                                set_data.code_m = 0
                                set_data.code_t1 = 0
                                set_data.code_t2 = 0
                                set_data.code_v1 = 0
                                set_data.code_v2 = 0
                                set_data.code_a = 0
                                set_data.code_da = 0
                                set_data.code_dy = 0
                                set_data.code_sh = 0
                                set_data.code_b = 0
                                ' The dialog gets noe 113 and filter code_g=9; results fill
                                ' columns 29 to 35 and 49 to 51.
                                fasl.noe = 113
                                fasl.NoeShart = " and  code_g=9   "
                                fasl.ShowDialog()
                                fasl.Dispose()

                                If set_data.code_g > 0 Then
                                    DataGridView1.CurrentCell.Value = set_data.code_h
                                    DataGridView1.CurrentRow.Cells(29).Value = set_data.code_g
                                    DataGridView1.CurrentRow.Cells(30).Value = set_data.code_k
                                    DataGridView1.CurrentRow.Cells(31).Value = set_data.code_m
                                    DataGridView1.CurrentRow.Cells(32).Value = set_data.code_t1
                                    DataGridView1.CurrentRow.Cells(33).Value = set_data.code_t2
                                    DataGridView1.CurrentRow.Cells(34).Value = set_data.code_v1
                                    DataGridView1.CurrentRow.Cells(35).Value = set_data.code_v2
                                    DataGridView1.CurrentRow.Cells(49).Value = set_data.code_m1
                                    DataGridView1.CurrentRow.Cells(50).Value = set_data.code_m2
                                    DataGridView1.CurrentRow.Cells(51).Value = set_data.code_m3
                                    sabt2()
                                    entermoshakhasat()

                                End If
                            Else
                                ' With no matching groh_kala row, the cursor jumps two columns to
                                ' 11. This passes column 10, which runs the same test and would
                                ' also be declined.
                                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 2)

                            End If
                        End If
                        ' Column 10 repeats the column 9 test and dialog exchange with noe 114 and
                        ' the same code_g=9 filter, writing to columns 36 to 42 and 52 to 54.
                        If DataGridView1.CurrentCell.ColumnIndex = 10 And DataGridView1.CurrentCell.Value.ToString.Trim = "" Then

                            Dim kalaamval As New DataTable

                            kalaamval = objDbfunctions.FunQry("select code from groh_kala where amval='1'   and code='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) & "' and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)

                            If kalaamval.Rows.Count > 0 Then
                                Dim fasl As New Form_entakhab_hasab_pardakht

                                set_data.id_salmali = CInt(codesalmali)
                                set_data.code_h = ""
                                set_data.name_h = ""
                                set_data.code_v = ""
                                set_data.name_v = ""
                                set_data.code_g = 0
                                set_data.code_k = 0
                                set_data.code_m = 0
                                set_data.code_t1 = 0
                                set_data.code_t2 = 0
                                set_data.code_v1 = 0
                                set_data.code_v2 = 0
                                set_data.code_a = 0
                                set_data.code_da = 0
                                set_data.code_dy = 0
                                set_data.code_sh = 0
                                set_data.code_b = 0
                                fasl.noe = 114
                                fasl.NoeShart = " and  code_g=9   "
                                fasl.ShowDialog()
                                fasl.Dispose()

                                If set_data.code_g > 0 Then
                                    DataGridView1.CurrentCell.Value = set_data.code_h
                                    DataGridView1.CurrentRow.Cells(36).Value = set_data.code_g
                                    DataGridView1.CurrentRow.Cells(37).Value = set_data.code_k
                                    DataGridView1.CurrentRow.Cells(38).Value = set_data.code_m
                                    DataGridView1.CurrentRow.Cells(39).Value = set_data.code_t1
                                    DataGridView1.CurrentRow.Cells(40).Value = set_data.code_t2
                                    DataGridView1.CurrentRow.Cells(41).Value = set_data.code_v1
                                    DataGridView1.CurrentRow.Cells(42).Value = set_data.code_v2
                                    DataGridView1.CurrentRow.Cells(52).Value = set_data.code_m1
                                    DataGridView1.CurrentRow.Cells(53).Value = set_data.code_m2
                                    DataGridView1.CurrentRow.Cells(54).Value = set_data.code_m3
                                    sabt2()
                                    entermoshakhasat()


                                End If
                            Else
                                ' Without a matching group, the cursor moves on one column to 11.
                                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                            End If
                        End If
                    Catch ex As NullReferenceException

                    Catch ex As Exception
                        Call Pmsgbox.ShowMessage(1, ex.Message, "خطا ")
                    End Try

                End If

            End If

            ' Tab clears the cell selection and sends focus to the navigator's save button instead
            ' of the next control in tab order.
            If e.KeyCode = Keys.Tab And DataGridView1.Rows.Count > 0 Then
                DataGridView1.CurrentCell.Selected = False
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            End If

            If DataGridView1.DisplayedRowCount(True) > 0 Then

            End If
        Catch ex As Exception
            Call Pmsgbox.ShowMessage(1, ex.Message, "خطا ")
        End Try
        ' Focus returns to the form after every key release, whether or not an error
        ' occurred.
        Me.Focus()
    End Sub
    ''' <summary>
    ''' Registers the record numbered in t1 after a chain of checks. Each failed check exits before
    ''' sabt is set on Darkhastkharid1. Nothing is registered unless Form_moro_asnad_a.b_hasab is
    ''' True and TextBox10 is empty.
    ''' </summary>
    Private Sub sabt_a()
        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then
            Exit Sub
        End If
        Try
            ' EndEdit commits a value still being typed in the grid so the checks below see it;
            ' any exception from committing is ignored.
            DataGridView1.EndEdit()

        Catch ex As Exception

        End Try
        ' When TextBox22 differs from t1, the code in t1 is reported as opened by namekarbar and
        ' the save stops.
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then
            Call Pmsgbox.ShowMessage(1, "کد " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ")
            Exit Sub
        End If

        If data() = False Then
            Exit Sub
        End If
        ' th is converted with ShamsiToMiladi, and the result must be a valid date.
        If IsDate(ShamsiToMiladi(th.Text)) = False Then
            Call Pmsgbox.ShowMessage(1, "لطفا تاریخ حواله را صحیح وارد نمایید", "خطا ")
            Exit Sub
        End If

        If Form_moro_asnad_a.b_hasab Then
            Try
                DataGridView1.EndEdit()

            Catch ex As Exception

            End Try


            ' An empty TextBox10 is the unregistered case; otherwise the Else branch reports the
            ' form number as already registered and stops.
            If Trim(TextBox10.Text) = "" Then
                ' The total in t10 is measured with thousands separators removed.
                ' "1,234,567,890,123" gives 13 characters and is rejected; 12 pass.
                If Len(Trim(Replace(t10.Text, ",", ""))) > 12 Then
                    Call Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ")
                    Exit Sub
                End If
                ' sabt1 runs before tt2, t4 and t6 are checked, so it executes even when one of
                ' them then stops the save.
                sabt1()
                If Trim(tt2.Text) = "" Then
                    Call Pmsgbox.ShowMessage(1, "لطفا محل پرداخت را انتخاب نمایید", "خطا ")
                    tt1.Focus()
                    Exit Sub
                End If
                If Trim(t4.Text) = "" Then
                    Call Pmsgbox.ShowMessage(1, "لطفا درخواست کننده را انتخاب نمایید", "خطا ")
                    t4.Focus()
                    Exit Sub
                End If
                If Trim(t6.Text) = "" Then
                    Call Pmsgbox.ShowMessage(1, "لطفا مصرف کننده را انتخاب نمایید", "خطا ")
                    t6.Focus()
                    Exit Sub
                End If
                ' Selects lines of this code_g that count as incomplete: code_k or tadad zero or
                ' NULL, g1 or g2 equal to '0', or g3 or g4 equal to '0' on an item whose code is
                ' in an amval='1' group of groh_kala.
                Dim dtt As New DataTable()
                dtt = objDbfunctions.FunQry(" select * from  Darkhastkharid2 where  code_g=" & Val(t1.Text) & " and    (  code_k=0 or code_k is null or tadad=0 or tadad is null  or g1='0'   or g2='0'  or (g3='0' and code_k in(select code from groh_kala where amval='1' and salmali='" & codesalmali & "') )  or (g4='0' and code_k in(select code from groh_kala where amval='1' and salmali='" & codesalmali & "')  ) )  and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
                If dtt.Rows.Count > 0 Then
                    ' When every line is incomplete, the deletion below would leave nothing to register.
                    Dim cmdAll As New SqlCommand("select count(*) from Darkhastkharid2 where code_g=@code_g and salmali=@salmali", Form_voroda.con)
                    cmdAll.Parameters.AddWithValue("@code_g", Val(t1.Text))
                    cmdAll.Parameters.AddWithValue("@salmali", codesalmali)
                    ' For example, 3 incomplete lines out of 3 stop with an error. With 1 of 3,
                    ' the user is asked whether to register and told that the incomplete lines
                    ' will be removed.
                    If dtt.Rows.Count >= Val(cmdAll.ExecuteScalar() & "") Then
                        Call Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ")
                        Exit Sub
                    End If
                    If Pmsgbox.ShowMessage(1, "اطلاعات ناقص می باشد در صورت ثبت سطرهای ناقص حذف خواهد شد آیا ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                        Exit Sub
                    End If

                Else
                    ' With no incomplete lines the user still confirms; any answer other than Yes
                    ' exits.
                    If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Else
                        Exit Sub
                    End If

                End If

                ' del_k and then db_show run on both confirmed paths, before the total is checked
                ' again.
                del_k()
                db_show()

                ' t10 is read again after db_show; a zero total stops the save before the sabt
                ' flag is written.
                If Val(Replace(t10.Text, ",", "")) = 0 Then
                    Call Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ")
                    Exit Sub
                End If
                Dim sdel2 As New SqlCommand
                sdel2.Connection = Form_voroda.con
                ' Marks the Darkhastkharid1 row for this code_g and salmali as registered with
                ' sabt=1.
                sdel2.CommandText = " update Darkhastkharid1 set sabt=@sabt where   code_g=" & Val(t1.Text) & " and salmali=@salmali"
                sdel2.CommandType = CommandType.Text
                sdel2.Parameters.AddWithValue("@sabt", 1)
                sdel2.Parameters.AddWithValue("@salmali", codesalmali)

                sdel2.ExecuteNonQuery()
                Dim code_darkhast As Integer

                code_darkhast = Val(t1.Text)
                ' Clearing t1 and then setting the same number changes its Text twice, so a
                ' TextChanged handler on t1 runs even though the final value is unchanged.
                t1.Clear()
                t1.Text = code_darkhast
                ' The request is opened again as registered (TextBox10), as Enter in its number opens it.
                insert1_aval()
            Else
                ' Reached when TextBox10 is filled; only a message is shown and nothing is
                ' written.
                Pmsgbox.ShowMessage(1, " فرم شماره " & t1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            End If
        End If
    End Sub
End Class
