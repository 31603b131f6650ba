' Drives keyboard entry in DataGridView1 and shows names for the coded columns of the current row.
' On Enter, the key-up handler moves the current cell along a fixed column order within row rr, or
' on to cell 1 of the next row. On Tab, it hands focus to SaveToolStripButton on
' BindingNavigator1. When the handler reaches its end, it calls enter_moshkhat. That method reads
' cells 27 through 66 of the current row, queries hasab_kol and zirgroh_vabaste through
' objDbfunctions.FunQry filtered by codesalmali, and writes the names it finds into four list
' boxes, overwriting the shared dtab1 and dtab3 tables on each query.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports calriro
Imports Fensaro
Partial Public Class Form_SoratjalaseTahvil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Made the active control when Tab is released in the grid, so focus leaves DataGridView1.
    ''' </summary>
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Fills four boxes in a fixed order, each from ten consecutive cells of the current row: cells
    ''' 27-36 go to ListBox2, 37-46 to ListBox4, 47-56 to ListBox1 and 57-66 to ListBox3. In each
    ''' block the first five cells select a name_h from hasab_kol and the next five a name_m from
    ''' zirgroh_vabaste. When both match, the box shows the two names joined with no separator.
    ''' </summary>
    Public Sub enter_moshkhat()
        ' Any exception ends the method silently, for example a cell whose Value is Nothing, or no
        ' current row. Boxes of later blocks are then left empty.
        Try
            ListBox2.Text = "" : ListBox4.Text = "" : ListBox1.Text = "" : ListBox3.Text = ""
            ' Text codes are trimmed and each single quote is doubled so the value stays inside
            ' its SQL string literal. The five lower-level code columns are fixed to '0', so only
            ' a row at the level addressed by code_g through code_t2 matches. Only the first
            ' returned row is used.
            dtab1 = objDbfunctions.FunQry(" select name_h from  hasab_kol where  salmali  =" & Val(codesalmali) & _
                                          " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(27).Value.ToString).Replace("'", "''") & "'and code_k='" & _
                                            Trim(DataGridView1.CurrentRow.Cells(28).Value.ToString).Replace("'", "''") & "'and code_m='" & _
                                            Trim(DataGridView1.CurrentRow.Cells(29).Value.ToString).Replace("'", "''") & "'and code_t='" & _
                                            Trim(DataGridView1.CurrentRow.Cells(30).Value.ToString()).Replace("'", "''") & "' and code_t2='" & _
                                            Trim(DataGridView1.CurrentRow.Cells(31).Value.ToString()).Replace("'", "''") & "' and code_a='0' " & _
                                             " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.TextType)
            ' With no matching row the box is set empty, so the zirgroh_vabaste name appended
            ' below then stands alone.
            If dtab1.Rows.Count > 0 Then
                ListBox2.Text = ""
                ListBox2.Text = Trim(dtab1.Rows(0).Item(0).ToString)
            Else
                ListBox2.Text = ""
            End If

            ' Unlike the hasab_kol lookup, these five codes pass through Val, which keeps only the
            ' leading number. A cell holding "007" is sent as code_m='7', and an empty or
            ' non-numeric cell as '0'. The number is then quoted as text in the condition.
            dtab3 = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where salmali=" & Val(codesalmali) & "  and  code_groh='" & Val(DataGridView1.CurrentRow.Cells(32).Value.ToString) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(33).Value.ToString) & _
                                          "'   and code_m1='" & Val(DataGridView1.CurrentRow.Cells(34).Value.ToString) & "'  and code_m2='" & Val(DataGridView1.CurrentRow.Cells(35).Value.ToString) & _
                                          "'  and code_m3='" & Val(DataGridView1.CurrentRow.Cells(36).Value.ToString) & "'  and code_a='0' " & _
                                             " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.TextType)
            ' Appends to whatever the hasab_kol lookup left: names "A" and "B" give "AB". With no
            ' match here the box keeps its earlier text.
            If dtab3.Rows.Count > 0 Then ListBox2.Text = ListBox2.Text + Trim(dtab3.Rows(0).Item(0).ToString)



            ' Same pair of lookups for the second block, cells 37-46, written to ListBox4.
            dtab1 = objDbfunctions.FunQry(" select name_h from  hasab_kol where  salmali  =" & Val(codesalmali) & _
                                         " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(37).Value.ToString).Replace("'", "''") & "'and code_k='" & _
                                           Trim(DataGridView1.CurrentRow.Cells(38).Value.ToString).Replace("'", "''") & "'and code_m='" & _
                                           Trim(DataGridView1.CurrentRow.Cells(39).Value.ToString).Replace("'", "''") & "'and code_t='" & _
                                           Trim(DataGridView1.CurrentRow.Cells(40).Value.ToString()).Replace("'", "''") & "' and code_t2='" & _
                                           Trim(DataGridView1.CurrentRow.Cells(41).Value.ToString()).Replace("'", "''") & "' and code_a='0' " & _
                                            " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.TextType)
            If dtab1.Rows.Count > 0 Then
                ListBox4.Text = ""
                ListBox4.Text = Trim(dtab1.Rows(0).Item(0).ToString)
            Else
                ListBox4.Text = ""
            End If

            dtab3 = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where salmali=" & Val(codesalmali) & "  and  code_groh='" & Val(DataGridView1.CurrentRow.Cells(42).Value.ToString) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(43).Value.ToString) & _
                                         "'   and code_m1='" & Val(DataGridView1.CurrentRow.Cells(44).Value.ToString) & "'  and code_m2='" & Val(DataGridView1.CurrentRow.Cells(45).Value.ToString) & _
                                         "'  and code_m3='" & Val(DataGridView1.CurrentRow.Cells(46).Value.ToString) & "'  and code_a='0' " & _
                                            " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.TextType)

            If dtab3.Rows.Count > 0 Then ListBox4.Text = ListBox4.Text + Trim(dtab3.Rows(0).Item(0).ToString)


            ' Third block, cells 47-56, written to ListBox1.
            dtab1 = objDbfunctions.FunQry(" select name_h from  hasab_kol where  salmali  =" & Val(codesalmali) & _
                                         " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(47).Value.ToString).Replace("'", "''") & "'and code_k='" & _
                                           Trim(DataGridView1.CurrentRow.Cells(48).Value.ToString).Replace("'", "''") & "'and code_m='" & _
                                           Trim(DataGridView1.CurrentRow.Cells(49).Value.ToString).Replace("'", "''") & "'and code_t='" & _
                                           Trim(DataGridView1.CurrentRow.Cells(50).Value.ToString).Replace("'", "''") & "' and code_t2='" & _
                                           Trim(DataGridView1.CurrentRow.Cells(51).Value.ToString).Replace("'", "''") & "' and code_a='0' " & _
                                            " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.TextType)
            If dtab1.Rows.Count > 0 Then
                ListBox1.Text = ""
                ListBox1.Text = Trim(dtab1.Rows(0).Item(0).ToString)
            Else
                ListBox1.Text = ""
            End If

            dtab3 = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where salmali=" & Val(codesalmali) & "  and  code_groh='" & Val(DataGridView1.CurrentRow.Cells(52).Value.ToString) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(53).Value.ToString) & _
                                         "'   and code_m1='" & Val(DataGridView1.CurrentRow.Cells(54).Value.ToString) & "'  and code_m2='" & Val(DataGridView1.CurrentRow.Cells(55).Value.ToString) & _
                                         "'  and code_m3='" & Val(DataGridView1.CurrentRow.Cells(56).Value.ToString) & "'  and code_a='0' " & _
                                            " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.TextType)
            If dtab3.Rows.Count > 0 Then ListBox1.Text = ListBox1.Text + Trim(dtab3.Rows(0).Item(0).ToString)

            ' Fourth block, cells 57-66, written to ListBox3.
            dtab1 = objDbfunctions.FunQry(" select name_h from  hasab_kol where  salmali  =" & Val(codesalmali) & _
                                         " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(57).Value.ToString).Replace("'", "''") & "'and code_k='" & _
                                           Trim(DataGridView1.CurrentRow.Cells(58).Value.ToString).Replace("'", "''") & "'and code_m='" & _
                                           Trim(DataGridView1.CurrentRow.Cells(59).Value.ToString).Replace("'", "''") & "'and code_t='" & _
                                           Trim(DataGridView1.CurrentRow.Cells(60).Value.ToString).Replace("'", "''") & "' and code_t2='" & _
                                           Trim(DataGridView1.CurrentRow.Cells(61).Value.ToString).Replace("'", "''") & "' and code_a='0' " & _
                                            " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.TextType)
            If dtab1.Rows.Count > 0 Then
                ListBox3.Text = ""
                ListBox3.Text = Trim(dtab1.Rows(0).Item(0).ToString)
            Else
                ListBox3.Text = ""
            End If

            dtab3 = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where salmali=" & Val(codesalmali) & "  and  code_groh='" & Val(DataGridView1.CurrentRow.Cells(62).Value.ToString) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(63).Value.ToString) & _
                                        "'   and code_m1='" & Val(DataGridView1.CurrentRow.Cells(64).Value.ToString) & "'  and code_m2='" & Val(DataGridView1.CurrentRow.Cells(65).Value.ToString) & _
                                        "'  and code_m3='" & Val(DataGridView1.CurrentRow.Cells(66).Value.ToString) & "'  and code_a='0' " & _
                                            " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.TextType)
            If dtab3.Rows.Count > 0 Then ListBox3.Text = ListBox3.Text + Trim(dtab3.Rows(0).Item(0).ToString)


        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' On Enter, moves the current cell according to its column and leaves through the first rule
    ''' that applies. On Tab, moves focus to the save button. Every Exit Sub in the Enter branch
    ''' also skips check_tadad, enter_moshkhat and Me.Focus at the end. Those calls run only for
    ''' other keys, for Enter on an empty grid, or when the Enter path falls through to its last
    ''' block.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp

        Try
            If e.KeyCode = Keys.Enter Then
                If Me.DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

                    ' A pending target in j and k takes priority over every column rule. Both are
                    ' reset to -1, so the target is used once.
                    If j > -1 And k > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        j = -1
                        k = -1

                        Exit Sub
                    End If

                    ' Fixed jumps within row rr, one per Enter: 17→18, 18→19, 11→13, 13→14, 14→16,
                    ' 3→5, 5→7, 7→10. e.Handled is set only for columns 17 and 18. Columns not
                    ' listed, such as 12 or 15, go on to the next-row check below.
                    If DataGridView1.CurrentCell.ColumnIndex = 18 Then
                        e.Handled = True
                        DataGridView1.CurrentCell = DataGridView1.Rows(rr).Cells(19)
                        Exit Sub
                    End If
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 17 Then
                        e.Handled = True
                        DataGridView1.CurrentCell = DataGridView1.Rows(rr).Cells(18)
                        Exit Sub
                    End If
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 11 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(rr).Cells(13)
                        Exit Sub
                    End If
                   
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 14 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(rr).Cells(16)
                        Exit Sub
                    End If
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 13 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(rr).Cells(14)
                        Exit Sub
                    End If
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 3 Or Me.DataGridView1.CurrentCell.ColumnIndex = 5 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(rr).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 2)
                        Exit Sub
                    End If

                    If Me.DataGridView1.CurrentCell.ColumnIndex = 7 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(rr).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 3)
                        Exit Sub
                    End If
                    ' This block decides the move for every remaining column and exits whenever it
                    ' completes. When cell 1 of row rr+1 reads as 0 (empty or non-numeric),
                    ' columns 1-16 advance one cell in row rr. Column 0, or 19 and above, moves to
                    ' cell 1 of row rr+1. When that cell is non-zero nothing moves. Only an
                    ' exception here, for example rr+1 past the last row or a Nothing cell value,
                    ' lets the code below run.
                    Try
                        If Val(DataGridView1.Rows(rr + 1).Cells(1).Value.ToString) = 0 Then
                            If True Then
                                If DataGridView1.CurrentCell.ColumnIndex + 1 < 18 And Me.DataGridView1.CurrentCell.ColumnIndex <> 0 Then
                                    DataGridView1.CurrentCell = DataGridView1.Rows(rr).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                                ElseIf Val(DataGridView1.Rows(rr + 1).Cells(1).Value.ToString) > 0 Then
                                    DataGridView1.CurrentCell = DataGridView1.Rows(rr + 1).Cells(14)
                                Else : DataGridView1.CurrentCell = DataGridView1.Rows(rr + 1).Cells(1)
                                End If
                            Else
                                If DataGridView1.CurrentCell.ColumnIndex + 1 < 11 And Me.DataGridView1.CurrentCell.ColumnIndex <> 0 Then
                                    DataGridView1.CurrentCell = DataGridView1.Rows(rr).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                                ElseIf Val(DataGridView1.Rows(rr + 1).Cells(1).Value.ToString) > 0 Then
                                    DataGridView1.CurrentCell = DataGridView1.Rows(rr + 1).Cells(14)
                                Else : DataGridView1.CurrentCell = DataGridView1.Rows(rr + 1).Cells(1)
                                End If
                            End If
                        End If
                        Exit Sub
                    Catch ex As Exception
                    End Try


                    ' This block runs only after an exception above. Its checks are sequential,
                    ' not exclusive, so one move can feed the next. Column 12 goes to 13 and then
                    ' to 14, column 10 goes to 11, and column 15 goes to 16.
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue


                    If Me.DataGridView1.CurrentCell.ColumnIndex <= 10 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(rr).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 12 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(rr).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If Me.DataGridView1.CurrentCell.ColumnIndex < 18 And Me.DataGridView1.CurrentCell.ColumnIndex >= 14 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(rr).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 13 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(rr).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 8 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(rr).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 2)
                    End If
                    If j > -1 Then

                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If

                End If
            End If
            ' Tab takes focus out of the grid. It deselects the cell, activates BindingNavigator1
            ' and selects SaveToolStripButton, so focus rests on the save button.
            If e.KeyCode = Keys.Tab Then
                Me.DataGridView1.CurrentCell.Selected = False
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            End If
            ' check_tadad runs only while at least one row is visible; partially shown rows count.
            If DataGridView1.DisplayedRowCount(True) > 0 Then check_tadad()
        Catch ex As Exception
            ' Recovery after any error in the handler: if the cursor is in column 0, it moves to
            ' cell 1 of the first row. A failure here is ignored as well.
            Try
                If Me.DataGridView1.CurrentCell.ColumnIndex = 0 Then Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(1)
            Catch ex2 As Exception

            End Try
        End Try
        ' Refreshes the four name boxes for the current row and returns focus to the form. Not
        ' reached after any Exit Sub above.
        enter_moshkhat()
        Me.Focus()
       
    End Sub
End Class
