' Maintains opening-period customer checks shown in three grids, one per tab, each backed by its
' own table and filtered by codesalmali. code_hasab checks the account code typed in the active
' tab's grid against hasab_moein. On a match it writes the account name into the next cell. On a
' miss it resets the cell and stores the cell position, so DataGridView1's KeyUp can return focus
' there. DataGridView1's key handlers drive Enter navigation, pick dialogs on F1 and run save,
' delete and print on function keys. del1 to del3 delete a grid's checks after checking the
' closed-books and saved-form flags and asking for confirmation.
Option Explicit On
Imports Janus.Windows.GridEX
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms.Form
Imports System.Drawing.Printing
Imports TextboxX_chekadAll.DB_sfunctions
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Partial Public Class Form_chek_aval_dore_moshtary_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gets focus at the end of FormClosed, after the three grids are reloaded.
    ''' </summary>
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator

    ''' <summary>
    ''' Public so code outside this class can read it; here it is set to 1 only by DataGridView1's
    ''' F1 handler, just before the bank picker opens.
    ''' </summary>
    Public bank As Integer

    ''' <summary>
    ''' Returns True only when the current cell's code matches a hasab_moein row. Call it with the
    ''' current cell on an account-code column (7, or 9 on the second and third tabs). On any other
    ''' column found stays 0, so the error message still shows and False is returned.
    ''' </summary>
    Private Function code_hasab() As Boolean
        Dim da1 As New SqlDataAdapter
        Dim ds3 As New DataSet
        Dim found As Integer
        Dim rad As Integer
        ' Default result, so a selected tab whose Name matches none of the three literals returns
        ' False without touching any grid.
        code_hasab = False
        da1.SelectCommand = New SqlCommand()
        da1.SelectCommand.Connection = Form_voroda.con
        da1.SelectCommand.CommandText = "SELECT *FROM hasab_moein where " & _
        "  ( salmali=@salmali)"
        ' Sends an empty string when codesalmali is Nothing, so the parameter always carries a
        ' value.
        da1.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da1.SelectCommand.CommandType = CommandType.Text
        ' The whole hasab_moein set for the period is loaded on every call, and matching is done
        ' in memory below.
        da1.Fill(ds3, "hasab_moein")


        ' The branch follows the selected tab's Name. The first tab uses DataGridView1 with one
        ' code column (7). The other two tabs use DataGridView2 and DataGridView3, each with code
        ' columns 7 and 9.
        If Trim(TabControl1.SelectedTab.Name) = "چکهای نزد صندوق" Then
            found = 0

            If Me.DataGridView1.CurrentCell.ColumnIndex = 7 Then
                Dim co As Integer
                For co = 0 To ds3.Tables("hasab_moein").Rows.Count - 1
                    ' The key is column 0 and column 1 of the row, joined and trimmed. For
                    ' example, "12" and "05" give "1205", which is compared with the trimmed cell
                    ' text. The loop never exits early, so rad holds the last matching row.
                    If Trim(Trim(ds3.Tables("hasab_moein").Rows(co).Item(0).ToString) & Trim(ds3.Tables("hasab_moein").Rows(co).Item(1).ToString)) = Trim(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString) Then
                        found = 1
                        rad = co
                    End If
                Next
            End If

            If found = 0 Then
                ' The selection colour is set to white so the reset cell does not look
                ' highlighted. KeyUp sets it back to LightSkyBlue.
                Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                If Me.DataGridView1.CurrentCell.ColumnIndex = 7 Then
                    ' A failed code becomes 0 and its name cell is cleared. The 0 is what stops
                    ' KeyDown's insert call, which skips the values "0" and empty.
                    Me.DataGridView1.CurrentRow.Cells(7).Value = 0
                    Me.DataGridView1.CurrentRow.Cells(8).Value = ""
                    ' j and k remember the rejected cell so DataGridView1_KeyUp can move focus
                    ' back to it, then set j to -1.
                    j = Me.DataGridView1.CurrentCell.RowIndex
                    k = Me.DataGridView1.CurrentCell.ColumnIndex
                    Me.DataGridView1.CurrentCell.Selected = True
                    code_hasab = False
                End If
            Else
                If Me.DataGridView1.CurrentCell.ColumnIndex = 7 Then
                    ' Column 2 of the matched row is written into the cell to the right of the
                    ' code.
                    Me.DataGridView1.CurrentRow.Cells(8).Value = Trim(ds3.Tables("hasab_moein").Rows(rad).Item(2).ToString)

                End If
                code_hasab = True
            End If
        ElseIf Trim(TabControl1.SelectedTab.Name) = "چکهای نزد بانک" Then
            found = 0


            If Me.DataGridView2.CurrentCell.ColumnIndex = 7 Then
                Dim co As Integer
                For co = 0 To ds3.Tables("hasab_moein").Rows.Count - 1
                    If Trim(Trim(ds3.Tables("hasab_moein").Rows(co).Item(0).ToString) & Trim(ds3.Tables("hasab_moein").Rows(co).Item(1).ToString)) = Trim(Me.DataGridView2.CurrentRow.Cells(7).Value.ToString) Then
                        found = 1
                        rad = co
                    End If
                Next
            End If
            ' Column 9 is a second code column, paired with name column 10 in the same way as 7
            ' with 8.
            If Me.DataGridView2.CurrentCell.ColumnIndex = 9 Then
                Dim co As Integer
                For co = 0 To ds3.Tables("hasab_moein").Rows.Count - 1
                    If Trim(Trim(ds3.Tables("hasab_moein").Rows(co).Item(0).ToString) & Trim(ds3.Tables("hasab_moein").Rows(co).Item(1).ToString)) = Trim(Me.DataGridView2.CurrentRow.Cells(9).Value.ToString) Then
                        found = 1
                        rad = co
                    End If
                Next
            End If

            If found = 0 Then
                Me.DataGridView2.RowsDefaultCellStyle.SelectionBackColor = Color.White
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                If Me.DataGridView2.CurrentCell.ColumnIndex = 7 Then
                    Me.DataGridView2.CurrentRow.Cells(7).Value = 0
                    Me.DataGridView2.CurrentRow.Cells(8).Value = ""
                End If
                If Me.DataGridView2.CurrentCell.ColumnIndex = 9 Then
                    Me.DataGridView2.CurrentRow.Cells(9).Value = 0
                    Me.DataGridView2.CurrentRow.Cells(10).Value = ""
                End If
                ' j1 and k1 hold the rejected cell for DataGridView2, as j and k do for
                ' DataGridView1.
                j1 = Me.DataGridView2.CurrentCell.RowIndex
                k1 = Me.DataGridView2.CurrentCell.ColumnIndex
                Me.DataGridView2.CurrentCell.Selected = True
                code_hasab = False
            Else
                If Me.DataGridView2.CurrentCell.ColumnIndex = 7 Then
                    Me.DataGridView2.CurrentRow.Cells(8).Value = Trim(ds3.Tables("hasab_moein").Rows(rad).Item(2).ToString)

                End If
                If Me.DataGridView2.CurrentCell.ColumnIndex = 9 Then
                    Me.DataGridView2.CurrentRow.Cells(10).Value = Trim(ds3.Tables("hasab_moein").Rows(rad).Item(2).ToString)

                End If

                code_hasab = True
            End If

        ElseIf Trim(TabControl1.SelectedTab.Name) = "چکهای واگذار شده" Then
            found = 0


            If Me.DataGridView3.CurrentCell.ColumnIndex = 7 Then
                Dim co As Integer
                For co = 0 To ds3.Tables("hasab_moein").Rows.Count - 1
                    If Trim(Trim(ds3.Tables("hasab_moein").Rows(co).Item(0).ToString) & Trim(ds3.Tables("hasab_moein").Rows(co).Item(1).ToString)) = Trim(Me.DataGridView3.CurrentRow.Cells(7).Value.ToString) Then
                        found = 1
                        rad = co
                    End If
                Next
            End If
            If Me.DataGridView3.CurrentCell.ColumnIndex = 9 Then
                Dim co As Integer
                For co = 0 To ds3.Tables("hasab_moein").Rows.Count - 1
                    If Trim(Trim(ds3.Tables("hasab_moein").Rows(co).Item(0).ToString) & Trim(ds3.Tables("hasab_moein").Rows(co).Item(1).ToString)) = Trim(Me.DataGridView3.CurrentRow.Cells(9).Value.ToString) Then
                        found = 1
                        rad = co
                    End If
                Next
            End If

            If found = 0 Then
                Me.DataGridView3.RowsDefaultCellStyle.SelectionBackColor = Color.White
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                If Me.DataGridView3.CurrentCell.ColumnIndex = 7 Then
                    Me.DataGridView3.CurrentRow.Cells(7).Value = 0
                    Me.DataGridView3.CurrentRow.Cells(8).Value = ""
                End If
                If Me.DataGridView3.CurrentCell.ColumnIndex = 9 Then
                    Me.DataGridView3.CurrentRow.Cells(9).Value = 0
                    Me.DataGridView3.CurrentRow.Cells(10).Value = ""
                End If
                ' j2 and k2 hold the rejected cell for DataGridView3.
                j2 = Me.DataGridView3.CurrentCell.RowIndex
                k2 = Me.DataGridView3.CurrentCell.ColumnIndex
                Me.DataGridView3.CurrentCell.Selected = True
                code_hasab = False
            Else
                If Me.DataGridView3.CurrentCell.ColumnIndex = 7 Then
                    Me.DataGridView3.CurrentRow.Cells(8).Value = Trim(ds3.Tables("hasab_moein").Rows(rad).Item(2).ToString)

                End If
                If Me.DataGridView3.CurrentCell.ColumnIndex = 9 Then
                    Me.DataGridView3.CurrentRow.Cells(10).Value = Trim(ds3.Tables("hasab_moein").Rows(rad).Item(2).ToString)

                End If

                code_hasab = True
            End If

        End If
        ' Only the dataset reference is dropped here; the result does not depend on it.
        ds3 = Nothing

    End Function

    ''' <summary>
    ''' Handles DataGridView1's keys: Enter runs the row checks and possibly an insert, F1 opens
    ''' pickers, and F4/F8/F5/F6 call save, b_sabt, delete and print.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' With an empty grid there is no current cell, so every later step would fail.
        If DataGridView1.Rows.Count < 1 Then Exit Sub

        Try
            ' Column 1 is forced to its absolute value on any key, e.g. -500 becomes 500. The
            ' empty Catch ignores values Math.Abs cannot handle.
            If (Me.DataGridView1.CurrentCell.ColumnIndex = 1) Then
                Me.DataGridView1.CurrentCell.Value = Math.Abs(DataGridView1.CurrentCell.Value)
            End If
        Catch ex As Exception

        End Try


        Try

            ' On Enter the grid itself moves down a row unless it is on the last row. i records
            ' which case applies (0 = last row, 1 = moved) so KeyUp can undo the move.
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                        i = 0
                    Else
                        i = 1
                    End If

                End If

                ' The four checks run in this order on every Enter before any insert.
                chek_data1()
                chek_data2()
                chek_data3()
                chek_data4()

            End If

            ' F1 on column 7 opens the account picker only when the cell is editable and TextBox10
            ' is not 1. Val of an empty box gives 0, so an empty box allows it.
            If (Not (Me.DataGridView1.CurrentCell.ReadOnly) And Val(Trim(TextBox10.Text)) <> 1) And (e.KeyCode = Keys.F1 And Me.DataGridView1.CurrentCell.ColumnIndex = 7) Then
                Form_entakhab_hasab_a.ShowDialog()
            End If
            ' code_hasab1 runs on any key while an editable column 7 is current, not only on
            ' Enter.
            If (Not (Me.DataGridView1.CurrentCell.ReadOnly) And Val(Trim(TextBox10.Text)) <> 1) And (Me.DataGridView1.CurrentCell.ColumnIndex = 7) Then
                code_hasab1()
            End If
            ' sabt2 runs on every key that reaches this point without an exception.
            sabt2()
            ' insert runs only on Enter in column 7, with a non-empty value other than "0". A code
            ' reset by a failed lookup therefore never inserts.
            If (Me.DataGridView1.CurrentCell.ColumnIndex = 7 And Val(Trim(TextBox10.Text)) <> 1) And e.KeyCode = Keys.Enter And (Trim(Me.DataGridView1.CurrentCell.Value.ToString) <> "") And (Trim(Me.DataGridView1.CurrentCell.Value.ToString) <> "0") Then
                insert()
            End If

        Catch ex As Exception
            ' Errors are shown, and because the F-key handling below sits outside this Try it
            ' still runs afterwards.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

        If e.KeyCode = Keys.F1 Then
            ' F1 on column 6 opens the bank picker under the same editable and TextBox10
            ' conditions as the account picker.
            If (Not (Me.DataGridView1.CurrentCell.ReadOnly) And Val(Trim(TextBox10.Text)) <> 1) And (e.KeyCode = Keys.F1 And Me.DataGridView1.CurrentCell.ColumnIndex = 6) Then
                bank = 1
                Form_entakhab_bank_a.ShowDialog()
            End If

        End If

        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If

        If e.KeyCode = Keys.F5 Then
            del1()
        End If
        If e.KeyCode = Keys.F6 Then
            print1()
        End If

    End Sub

    ''' <summary>
    ''' Runs after KeyDown. It moves the current cell one column right on Enter, undoing the grid's
    ''' own row step, and then honours any rejected cell stored in j and k.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    ' When the grid did not move rows (i = 0) or is on row 0, it steps right on
                    ' the same row. For example, row 4 column 3 becomes row 4 column 4. Columns
                    ' stop at 7.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 8 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If

                    ' When the grid moved down a row (i = 1), it returns to the previous row one
                    ' column right. For example, Enter at row 2 column 3 lands on row 3, and this
                    ' moves to row 2 column 4. At column 7 it stays on the new row and wraps to
                    ' column 1.
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 8 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    ElseIf i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 8 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)

                    End If


                    ' Any j above -1 is a pending rejected cell from code_hasab. It overrides the
                    ' move above, and setting j to -1 uses it only once.
                    If j > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If
                End If


            End If

            ' Same function-key dispatch as in KeyDown; exceptions here are swallowed by the empty
            ' Catch.
            If e.KeyCode = Keys.F4 Then
                sabt()
            End If
            If e.KeyCode = Keys.F8 Then
                b_sabt()
            End If

            If e.KeyCode = Keys.F5 Then
                del1()
            End If
            If e.KeyCode = Keys.F6 Then
                print1()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' After any cell edit, the total of mablag and the row count for the period are reloaded from
    ''' the table, not the grid. sabt2 then runs. A failure leaves both text boxes unchanged.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Try
            TextBox12.Text = Trim(objDbfunctions.FunQry("SELECT sum(mablag) FROM check_avaldore_moshtary_nazdesandog  where salmali='" & codesalmali & "'", ClsFunction.DataType.[string]).ToString)
            TextBox11.Text = Trim(objDbfunctions.FunQry("SELECT count(r) FROM check_avaldore_moshtary_nazdesandog  where salmali='" & codesalmali & "'", ClsFunction.DataType.[string]).ToString)
            sabt2()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' On close, if TextBox1 is 1, the chek_aval_moshtary flag in falag_form is cleared for the
    ''' period. del_k1 to del_k3 then run before the three grids are reloaded.
    ''' </summary>
    Private Sub Form_chek_aval_dore_moshtary_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        If Trim(TextBox1.Text) = "1" Then
            Dim cm As New SqlCommand
            cm.Connection = Form_voroda.con
            cm.CommandText = " update falag_form set chek_aval_moshtary=0 where  salmali=@salmali"
            cm.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cm.CommandType = CommandType.Text
            cm.ExecuteNonQuery()
        End If

        ' The three del_k calls come before the reloads, so the data_show calls read the tables
        ' after those deletes.
        del_k1()
        del_k2()
        del_k3()
        data_show()
        data_show1()
        data_show2()
        Me.ActiveControl = Me.BindingNavigator1

    End Sub

    ''' <summary>
    ''' Deletes all first-tab checks for the period. It is blocked when noe() returns 1, when
    ''' TextBox10 is 1 (the same flag that locks editing in KeyDown), or when chek_nazde_sandog_k
    ''' returns False.
    ''' </summary>
    Private Sub del1()
        Dim co As Integer
        If noe() = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Trim(TextBox10.Text) = "1" Then
            Pmsgbox.ShowMessage(1, "فرم با مشخصات فوق ثبت شده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        If chek_nazde_sandog_k() Then
            Dim cm As New SqlCommand
            cm.Connection = Form_voroda.con

            If Pmsgbox.ShowMessage(1, "آیا می خواهید چکهای اول دوره مشتری حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                ' Each grid row deletes its matching chek_nazde_sandog row, keyed by column 9. Val
                ' then CStr normalise the key, e.g. " 0042" becomes "42"; text that is not numeric
                ' becomes "0".
                For co = 0 To Me.DataGridView1.Rows.Count - 1
                    ' The same command is reused, so the parameters are cleared on each pass to
                    ' avoid adding a duplicate name.
                    cm.Parameters.Clear()
                    cm.CommandText = " delete from chek_nazde_sandog where code_chek=@code_chek and salmali=@salmali"
                    cm.Parameters.AddWithValue("@code_chek", CStr(Val(Me.DataGridView1.Rows(co).Cells(9).Value.ToString)))
                    cm.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    cm.CommandType = CommandType.Text
                    cm.ExecuteNonQuery()
                Next
                cm.Parameters.Clear()
                ' The period-wide delete runs after the per-row loop and removes every row for the
                ' period, not only those shown in the grid.
                cm.CommandText = " delete from  check_avaldore_moshtary_nazdesandog  where  salmali=@salmali  "
                cm.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                cm.CommandType = CommandType.Text
                cm.ExecuteNonQuery()
                ' The grid is reloaded only when the user answered Yes, since data_show sits
                ' inside that branch.
                data_show()

            End If
        Else
            Pmsgbox.ShowMessage(1, "چکهای فوق قابل حذف نمی باشند", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub
    ''' <summary>
    ''' Mirrors del1 for DataGridView2. It uses flag TextBox2, the check chek_nazde_sandog1, key
    ''' column 11, and the tables chek_nazde_bank and check_avaldore_moshtary_nazdebank.
    ''' </summary>
    Private Sub del2()
        Dim co As Integer
        If noe() = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Trim(TextBox2.Text) = "1" Then
            Pmsgbox.ShowMessage(1, "فرم با مشخصات فوق ثبت شده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If chek_nazde_sandog1() Then
            Dim cm As New SqlCommand
            cm.Connection = Form_voroda.con

            If Pmsgbox.ShowMessage(1, "آیا می خواهید چکهای اول دوره مشتری حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                ' The deletes run one at a time on the shared connection with no transaction here.
                ' An exception part way through keeps the earlier deletes, and the period-wide
                ' delete does not run.
                For co = 0 To Me.DataGridView2.Rows.Count - 1
                    cm.Parameters.Clear()
                    cm.CommandText = " delete from chek_nazde_bank where code_chek=@code_chek and salmali=@salmali"
                    cm.Parameters.AddWithValue("@code_chek", CStr(Val(Me.DataGridView2.Rows(co).Cells(11).Value.ToString)))
                    cm.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    cm.CommandType = CommandType.Text
                    cm.ExecuteNonQuery()
                Next
                cm.Parameters.Clear()
                cm.CommandText = " delete from  check_avaldore_moshtary_nazdebank  where  salmali=@salmali  "
                cm.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                cm.CommandType = CommandType.Text
                cm.ExecuteNonQuery()
                data_show1()

            End If
        Else
            Pmsgbox.ShowMessage(1, "چکهای فوق قابل حذف نمی باشند ", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub
    ''' <summary>
    ''' Mirrors del1 for DataGridView3. It uses flag TextBox3, the check chek_nazde_sandog2, key
    ''' column 11, and the tables chek_vagozarshode_moshtary and
    ''' check_avaldore_moshtary_vagozarshode.
    ''' </summary>
    Private Sub del3()
        Dim co As Integer
        If noe() = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Trim(TextBox3.Text) = "1" Then
            Pmsgbox.ShowMessage(1, "فرم با مشخصات فوق ثبت شده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If chek_nazde_sandog2() Then
            Dim cm As New SqlCommand
            cm.Connection = Form_voroda.con

            If Pmsgbox.ShowMessage(1, "آیا می خواهید چکهای اول دوره مشتری حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                For co = 0 To Me.DataGridView3.Rows.Count - 1
                    cm.Parameters.Clear()
                    cm.CommandText = " delete from chek_vagozarshode_moshtary where code_chek=@code_chek and salmali=@salmali"
                    ' Column 11 holds the check key for this grid, normalised by Val and CStr as
                    ' in del1.
                    cm.Parameters.AddWithValue("@code_chek", CStr(Val(Me.DataGridView3.Rows(co).Cells(11).Value.ToString)))
                    cm.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    cm.CommandType = CommandType.Text
                    cm.ExecuteNonQuery()
                Next
                cm.Parameters.Clear()
                cm.CommandText = " delete from  check_avaldore_moshtary_vagozarshode  where  salmali=@salmali  "
                cm.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                cm.CommandType = CommandType.Text
                cm.ExecuteNonQuery()
                ' data_show2 reloads only the third grid; the other two grids keep their current
                ' rows.
                data_show2()
            End If
        Else
            Pmsgbox.ShowMessage(1, "چکهای فوق قابل حذف نمی باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub


End Class
