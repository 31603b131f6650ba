' Option Compare Text makes the plain = and InStr comparisons of column 11 labels below use text
' comparison. The code drives a voucher-entry grid whose rows carry a three-level account code in
' columns 7, 8 and 9, debit and credit in 4 and 5, and a source label in 11. On each cell entry it
' decides which cells may be edited, opens an account picker for an empty account cell, and
' finishes any pending jump to a flagged cell. Value changes refresh the debit and credit totals,
' and the TestShart functions classify a row's codes against the shared bank codes and
' set_narmafzar.NoeMali. The fish-number checks read a mode from the samat table and, on failure,
' leave a row and column in m and k for the next CellEnter to jump back to.
Option Compare Text
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports Janus.Windows.GridEX
Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each section has its own empty Catch, so a failure in one section (for example a cell whose
    ''' Value is Nothing making ToString throw) skips only the rest of that section. The last two
    ''' lines rely on the outer Try alone.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            Try
                ' The jump runs only when k is above zero. Clearing both before the deferred jump
                ' makes it happen once, not on every later cell entry.
                If k > 0 Then
                    ' Changing the current cell from inside CellEnter is a reentrant call that
                    ' DataGridView rejects, so the move is posted to run after this handler
                    ' returns. The arguments are read now, before the next two lines reset them.
                    Me.BeginInvoke(New Action(Of Integer, Integer)(AddressOf MoveToCell), m, k)
                    m = -1
                    k = -1
                End If
            Catch ex As Exception
            End Try
            '*1398/02/16*---------------------------
            Try
                If DataGridView1.Rows.Count > 0 Then
                    ' Cell 2 is locked whatever CheckBox2 says when the first code is 7 under
                    ' NoeMali 3, or 8 under any other NoeMali. Example: column 7 = 8 and NoeMali =
                    ' 1 gives a locked cell even with CheckBox2 cleared.
                    If (Val(DataGridView1.CurrentRow.Cells(7).Value) = 7 And set_narmafzar.NoeMali = 3) Or _
                        (Val(DataGridView1.CurrentRow.Cells(7).Value) = 8 And set_narmafzar.NoeMali <> 3) Then
                        DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                    Else
                        DataGridView1.CurrentRow.Cells(2).ReadOnly = CheckBox2.Checked
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 0 Then

                    End If
                    ' The loops stop at ColumnCount - 2, so the last column's ReadOnly flag is
                    ' never changed here.
                    If CheckBox2.Checked = True Then
                        For i As Integer = 0 To DataGridView1.ColumnCount - 2
                            DataGridView1.Columns(i).ReadOnly = True
                        Next
                    Else
                        '2- هزینه انبار-ملزمات-دارویی- کنترل تعاریف ورود و خروج اسناد دفتر در- در دو جای برنامه(نرم افزار حسابداری و انبار)
                        If Not Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) = "" And
                            Not ((InStr(Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString), "قبض انبار") > 0 And
                            Val(DataGridView1.CurrentRow.Cells(7).Value) = 1 And
                                                                   Val(DataGridView1.CurrentRow.Cells(8).Value) = 11 And Val(DataGridView1.CurrentRow.Cells(9).Value) = 2) _
                          Or (InStr(Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString), "قبض اموال") > 0 And
                            Val(DataGridView1.CurrentRow.Cells(7).Value) = 1 And
                                                            Val(DataGridView1.CurrentRow.Cells(8).Value) = 11 And Val(DataGridView1.CurrentRow.Cells(9).Value) = 2)) Then
                            ' CheckBox2 is cleared in this branch, so column 3 becomes editable.
                            ' Every other column is locked, except when name_shercat equals the
                            ' one company name tested, where they are editable too.
                            For i As Integer = 0 To DataGridView1.ColumnCount - 2
                                If i <> 3 Then
                                    If Fensaro.set_data.name_shercat = "شهرداری اکو" Then
                                        DataGridView1.Columns(i).ReadOnly = CheckBox2.Checked
                                    Else
                                        DataGridView1.Columns(i).ReadOnly = True
                                    End If

                                Else
                                    DataGridView1.Columns(i).ReadOnly = CheckBox2.Checked
                                End If
                            Next
                        Else
                            ' Empty labels and receipt rows with codes 1 / 11 / 2 end with every
                            ' column but the last locked.
                            For i As Integer = 0 To DataGridView1.ColumnCount - 2
                                If i = 12 Or i = 0 Then
                                    DataGridView1.Columns(i).ReadOnly = True
                                Else
                                    DataGridView1.Columns(i).ReadOnly = True
                                End If
                            Next
                        End If

                    End If


                End If
            Catch ex As Exception
            End Try
            '-----نمایش شخص
            Try
                If DataGridView1.Rows.Count > 0 Then

                    ' The picker opens only for an editable grid, in column 1, with a value whose
                    ' Val is 0, which includes an empty or non-numeric entry. ShowDialog is modal,
                    ' so the handler waits until the dialog closes.
                    If CheckBox2.Checked = False And
                        DataGridView1.CurrentCell.ColumnIndex = 1 And
                            Val(DataGridView1.CurrentCell.Value.ToString) = 0 And
                             DataGridView1.ReadOnly = False Then

                        ' NomayeshSotonNameHesabDarSanad selects which selection form is shown.
                        ' noeSanad is set to 1 before the first form opens.
                        If NomayeshSotonNameHesabDarSanad = False Then
                            Form_entakhab_hasab1a.noeSanad = 1
                            Form_entakhab_hasab1a.ShowDialog()
                        Else
                            Form_Search_Hesab.ShowDialog()
                        End If
                    End If

                End If
            Catch ex As Exception
            End Try
            '''''''''''' کنترل شرط های محاسبه کلیه,کل,معین
            Try
                ' Dbtest becomes True when the trimmed label equals any of the seven labels tested
                ' below. Each test is independent, so order does not matter.
                Dim Dbtest As Boolean = False
                If Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) = "دریافت" Then
                    Dbtest = True
                End If
                If Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) = "نقد چک" Then
                    Dbtest = True

                End If
                If Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) = "وصول چک" Then Dbtest = True
                If Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) = "عودت چک" Then Dbtest = True
                If Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) = "درآمد" Then Dbtest = True
                If Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) = "فیش" Then Dbtest = True
                If Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) = "صورت اقلام" Then Dbtest = True
            Catch ex As Exception
            End Try
            ' These run after every section above, so they override earlier settings: cell 2 is
            ' locked whenever the account-name column is shown, and cell 18 is locked on every
            ' entry.
            If NomayeshSotonNameHesabDarSanad = True Then
                DataGridView1.CurrentRow.Cells(2).ReadOnly = True
            End If
            DataGridView1.CurrentRow.Cells(18).ReadOnly = True
        Catch ex As Exception
        End Try

    End Sub

    ''=========================================================
    Private Sub sum_sanad()
        ' Totals are rebuilt only when the current column is 4 or 5, by summing those columns over
        ' every grid row. Example: rows (100, 0) and (0, 60) give TextBox5 = 100, TextBox4 = 60
        ' and TextBox11 = 40. A row whose cell 4 or 5 is empty, Nothing or non-numeric makes CDec
        ' or ToString throw, and the Catch leaves all three boxes unchanged.
        Try

            If DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 5 Then
                Dim bd As Decimal = 0, bs As Decimal = 0

                For i As Integer = 0 To DataGridView1.Rows.Count - 1

                    bd = bd + CDec(DataGridView1.Rows.Item(i).Cells(4).Value.ToString)
                    bs = bs + CDec(DataGridView1.Rows.Item(i).Cells(5).Value.ToString)

                Next
                CType(TextBox5, TextBox).Text = bd
                CType(TextBox4, TextBox).Text = bs
                CType(TextBox11, TextBox).Text = bd - bs
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' sum_sanad tests the grid's current cell, not e.ColumnIndex, so totals refresh only while the
    ''' current cell is in column 4 or 5.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 1 Then

            End If

        Catch ex As Exception
        End Try
        Try
            sum_sanad()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Handling this event replaces the grid's own error dialog with a numeric-input message.
    ''' CancelEdit then puts back the cell's value from before the edit.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try

            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام",
                            MessageBoxButtons.OK, MessageBoxIcon.Information,
                            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign,
                            MsgBoxStyle.OkOnly)
        Catch ex As Exception
        End Try
        Try

            DataGridView1.CancelEdit()
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' The current row is a bank row when column 7 is 1 and column 8 equals code_k_bank. Column 9
    ''' must also equal code_m_bank only when code_m_bank is nonzero. Example: with code_k_bank 12
    ''' and code_m_bank 0, a row coded 1 / 12 / 5 returns True.
    ''' </summary>
    Public Function TestShartBank() As Boolean
        If modPublic.code_m_bank = 0 Then
            If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 1 And
                Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = modPublic.code_k_bank Then
                Return True
            Else
                Return False
            End If
        Else
            If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 1 And
                Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = modPublic.code_k_bank And
                Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = modPublic.code_m_bank Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Same rule for row R. There is no Try here, so an index outside the grid or a Nothing cell
    ''' value raises to the caller.
    ''' </summary>
    Public Function TestShartBankR(ByVal R As Integer) As Boolean
        If modPublic.code_m_bank = 0 Then
            If Val(DataGridView1.Rows(R).Cells(7).Value.ToString) = 1 And
                Val(DataGridView1.Rows(R).Cells(8).Value.ToString) = modPublic.code_k_bank Then
                Return True
            Else
                Return False
            End If
        Else
            If Val(DataGridView1.Rows(R).Cells(7).Value.ToString) = 1 And
                Val(DataGridView1.Rows(R).Cells(8).Value.ToString) = modPublic.code_k_bank And
                Val(DataGridView1.Rows(R).Cells(9).Value.ToString) = modPublic.code_m_bank Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' NoeMali 1, 2 or 5 needs a full three-code match with the g, k and m bank codes, or the fixed
    ''' codes 1 / 31 / 3. NoeMali 3 or 4 needs only the g and k codes to match. Any other NoeMali
    ''' leaves natije at its default of False.
    ''' </summary>
    Public Function TestShartTankhah(ByVal R As Integer) As Boolean
        Dim natije As Boolean
        If set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 5 Or set_narmafzar.NoeMali = 2 Then
            If (Val(DataGridView1.Rows(R).Cells(7).Value.ToString) = modPublic.code_g_bank And
                Val(DataGridView1.Rows(R).Cells(8).Value.ToString) = modPublic.code_k_bank And
                Val(DataGridView1.Rows(R).Cells(9).Value.ToString) = modPublic.code_m_bank) Or
               (Val(DataGridView1.Rows(R).Cells(7).Value.ToString) = 1 And
                Val(DataGridView1.Rows(R).Cells(8).Value.ToString) = 31 And
                Val(DataGridView1.Rows(R).Cells(9).Value.ToString) = 3) Then
                natije = True
            Else
                natije = False
            End If
        ElseIf set_narmafzar.NoeMali = 3 Then
            If Val(DataGridView1.Rows(R).Cells(7).Value.ToString) = modPublic.code_g_bank And
                Val(DataGridView1.Rows(R).Cells(8).Value.ToString) = modPublic.code_k_bank Then
                natije = True
            Else
                natije = False
            End If
        ElseIf set_narmafzar.NoeMali = 4 Then
            If Val(DataGridView1.Rows(R).Cells(7).Value.ToString) = modPublic.code_g_bank And
                Val(DataGridView1.Rows(R).Cells(8).Value.ToString) = modPublic.code_k_bank Then
                natije = True
            Else
                natije = False
            End If
        End If
        Return natije
    End Function

    ''' <summary>
    ''' Only NoeMali 3 can give True, and then only for codes 1 / 15 in columns 7 and 8. Column 9 is
    ''' ignored.
    ''' </summary>
    Public Function TestShartPhishPardakht(ByVal R As Integer) As Boolean
        Dim natije As Boolean
        If set_narmafzar.NoeMali <> 3 Then
            natije = False
        ElseIf set_narmafzar.NoeMali = 3 Then
            If Val(DataGridView1.Rows(R).Cells(7).Value.ToString) = 1 And
                Val(DataGridView1.Rows(R).Cells(8).Value.ToString) = 15 Then
                natije = True
            Else
                natije = False
            End If
        End If
        Return natije
    End Function

    ''' <summary>
    ''' The check runs only for a bank row with a positive amount in column 4, with column 6 empty
    ''' or "0", a positive column 10 and a column 11 whose Val is 0. Mode 2 from samat only warns
    ''' and still returns True. Mode 3 rejects the row. Any other mode passes silently.
    ''' </summary>
    Private Function control_sh_fish() As Boolean
        Dim natije As Boolean = True
        Dim kontrolShFish As Integer
        If TestShartBank() And
            Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) > 0 And
            Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) > 0 And
            (Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) = "" Or Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) = "0") And
            Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) > 0 And
            Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) = 0 Then
            ' Single quotes in each set_data key are doubled so that each value stays inside its
            ' SQL string literal. The result passes through Val, so a non-numeric reply becomes 0
            ' and passes.
            kontrolShFish = CInt(Val(modPublic.objDbfunctions.FunQry("select kotrol_sh_fish from samat where code_a='" & Replace(set_data.code_a, "'", "''") &
                                                                      "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") &
                                                                      "' and code_b='" & Replace(set_data.code_b, "'", "''") &
                                                                      "' and code_da='" & Replace(set_data.code_da, "'", "''") &
                                                                      "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.Int16).ToString))
            If kontrolShFish = 2 Then Pmsgbox.ShowMessage(1, "شماره فیش وارد نشده است", "پیغام",
                            MessageBoxButtons.OK, MessageBoxIcon.Information,
                            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign,
                            MsgBoxStyle.OkOnly)
            If kontrolShFish = 3 Then
                Pmsgbox.ShowMessage(1, "شماره فیش وارد نشده است", "خطا",
                            MessageBoxButtons.OK, MessageBoxIcon.Error,
                            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign,
                            MsgBoxStyle.OkOnly)
                ' The current cell is zeroed, and its position is stored for the deferred jump in
                ' CellEnter. That jump needs k > 0, so a failure recorded in column 0 never moves
                ' the cursor.
                DataGridView1.CurrentCell.Value = 0
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                natije = False
            End If
        End If
        Return natije
    End Function

    ''' <summary>
    ''' The whole grid is checked against one samat lookup, with only mode 3 enforced. The first
    ''' qualifying row shows the error and ends the scan, without moving the cursor. An empty grid,
    ''' or an exception before any failure, returns True.
    ''' </summary>
    Private Function control_sh_fish_koli() As Boolean
        Dim natije As Boolean = True
        Dim kontrolShFish, i As Integer
        If DataGridView1.Rows.Count > 0 Then
            Try
                kontrolShFish = CInt(Val(modPublic.objDbfunctions.FunQry("select kotrol_sh_fish from samat  where code_a='" & Replace(set_data.code_a, "'", "''") &
                                                                          "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") &
                                                                          "' and code_b='" & Replace(set_data.code_b, "'", "''") &
                                                                          "' and code_da='" & Replace(set_data.code_da, "'", "''") &
                                                                          "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.Int16).ToString))
                i = 0
                ' The row test is the same as in control_sh_fish, except that the column 4 test
                ' appears only once, and it uses TestShartBankR with the loop index.
                For i = 0 To DataGridView1.Rows.Count - 1
                    If TestShartBankR(i) And
                        Val(DataGridView1.Rows(i).Cells(4).Value.ToString) > 0 And
                        (Trim(DataGridView1.Rows(i).Cells(6).Value.ToString) = "" Or Trim(DataGridView1.Rows(i).Cells(6).Value.ToString) = "0") And
                        Val(DataGridView1.Rows(i).Cells(10).Value.ToString) > 0 And
                        Val(DataGridView1.Rows(i).Cells(11).Value.ToString) = 0 Then
                        If kontrolShFish = 3 Then
                            Pmsgbox.ShowMessage(1, "شماره فیش وارد نشده است", "خطا",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error,
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign,
                                        MsgBoxStyle.OkOnly)
                            natije = False
                            Exit For
                        End If
                    End If
                Next
            Catch ex As Exception
            End Try
        End If
        Return natije
    End Function

End Class
