' Builds a description of the account and dependent-group levels behind the grid's current row,
' and steps the cursor through the entry grid when Enter is released. The KeyUp handler first
' moves the current cell, using the pending targets in k, m and j. It then resets those fields and
' always calls enter_moshkhat, so ListBox1, TextBoxX1 and NameHesab follow the cell the cursor
' lands on. enter_moshkhat reads code cells of the current row through CellText and Val, runs a
' chain of lookup queries, and adds one listbox line for each level it finds. Option Compare Text
' makes string tests such as Trim(...) = "" use text comparison rather than binary comparison.
Option Compare Text
Partial Public Class Form_DaramadTax
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' k and m hold a pending column and row. When both are zero or more, the next Enter jumps
    ''' straight to that cell and sets both back to -1.
    ''' </summary>
    Public k As Integer
    ''' <summary>
    ''' m is also the row index that every other Enter move reads, so it must hold the current row
    ''' when Enter is released. At -1, Rows(m) throws and the move is skipped.
    ''' </summary>
    Public m As Integer
    ''' <summary>
    ''' i is only ever reset to -5 in this code, after each key release.
    ''' </summary>
    Public i As Integer
    ''' <summary>
    ''' j holds a pending row. When it is zero or more, any key release moves the cursor to column 1
    ''' of that row.
    ''' </summary>
    Public j As Integer
    ''' <summary>
    ''' Both tables are reused for each query in turn. Only row 0 of each result is read.
    ''' </summary>
    Public dtab2 As DataTable, dtab3 As DataTable
    ''' <summary>
    ''' Set to an account name only when the current column is 2 or 22. Otherwise it stays empty
    ''' after enter_moshkhat runs.
    ''' </summary>
    Public NameHesab As String

    Public Sub enter_moshkhat()

        ' Any exception here leaves the listbox as far as it got, and the second block below still
        ' runs.
        Try
            NameHesab = ""
            ' The account is matched on the five codes in cells 14 to 18 of the current row,
            ' together with salmali and the five code_a to code_dy context values.
            dtab2 = objDbfunctions.FunQry(" select code_g,name_g,code_hk,name_k,code_hm,name_m,code_ht,name_t,code_h_t2,name_t2,name_h from serch_hasab where salmali=" & Trim(id_salmali) & " and code_g='" & CellText(14) & "'and code_k='" & CellText(15) & "'and code_m='" & CellText(16) & "'and code_t='" & CellText(17) & "' and code_t2='" & CellText(18) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            ' The listbox is always cleared and is refilled only when the account row is found.
            ListBox1.Items.Clear()
            If dtab2.Rows.Count > 0 Then
                ListBox1.Items.Add("گروه : " & Trim(dtab2.Rows(0).Item(0).ToString) & " - " & Trim(dtab2.Rows(0).Item(1).ToString))
                ListBox1.Items.Add("کل : " & Trim(dtab2.Rows(0).Item(2).ToString) & " - " & Trim(dtab2.Rows(0).Item(3).ToString))
                ListBox1.Items.Add("معین : " & Trim(dtab2.Rows(0).Item(4).ToString) & " - " & Trim(dtab2.Rows(0).Item(5).ToString))
                ' The two detail lines are added only when their name column is non-blank, so an
                ' account without those levels shows three lines.
                If Not Trim(dtab2.Rows(0).Item(7).ToString) = "" Then ListBox1.Items.Add("تفصیل1: " & Trim(dtab2.Rows(0).Item(6).ToString) & " - " & Trim(dtab2.Rows(0).Item(7).ToString))
                If Not Trim(dtab2.Rows(0).Item(9).ToString) = "" Then ListBox1.Items.Add("تفصیل2: " & Trim(dtab2.Rows(0).Item(8).ToString) & " - " & Trim(dtab2.Rows(0).Item(9).ToString))
                If DataGridView1.CurrentCell.ColumnIndex = 2 Then NameHesab = Trim(dtab2.Rows(0).Item("name_h").ToString)
                ' Val turns the cell 19 text into a number, so a blank or non-numeric cell becomes
                ' 0 and usually matches no dependent group.
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from groh_vabaste where salmali=" & Trim(id_salmali) & " and code_m='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                If dtab3.Rows.Count > 0 Then
                    ListBox1.Items.Add("گروه وابسته :" & Trim(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString))
                End If
                ' The four level queries walk down the chain: each one fixes the codes above it
                ' and requires the next code to be 0. For example, with cells 19=4, 20=2, 34=3 and
                ' 35=0, level 1 matches (4, 2, m1=0) and level 2 matches (4, 2, 3, m2=0). Level 3
                ' then needs code_m2 to be both 0 and greater than 0, so only two level lines
                ' appear.
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where code_m>0 and  salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_m1=0 ", ClsFunction.DataType.DataTable)
                If dtab3.Rows.Count > 0 Then
                    ListBox1.Items.Add("سطح1 :" & Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString))
                End If
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_m1='" & Val(DataGridView1.CurrentRow.Cells(34).Value.ToString) & "'  and code_m1>0  and code_m2=0  ", ClsFunction.DataType.DataTable)
                If dtab3.Rows.Count > 0 Then
                    ListBox1.Items.Add("سطح2 :" & Trim(DataGridView1.CurrentRow.Cells(34).Value.ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString))
                End If
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_m1='" & Val(DataGridView1.CurrentRow.Cells(34).Value.ToString) & "'  and code_m2='" & Val(DataGridView1.CurrentRow.Cells(35).Value.ToString) & "'  and code_m2>0  and code_m3=0  ", ClsFunction.DataType.DataTable)
                If dtab3.Rows.Count > 0 Then
                    ListBox1.Items.Add("سطح3 :" & Trim(DataGridView1.CurrentRow.Cells(35).Value.ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString))
                End If
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_m1='" & Val(DataGridView1.CurrentRow.Cells(34).Value.ToString) & "'  and code_m2='" & Val(DataGridView1.CurrentRow.Cells(35).Value.ToString) & "'  and code_m3='" & Val(DataGridView1.CurrentRow.Cells(36).Value.ToString) & "'   and code_m3>0 ", ClsFunction.DataType.DataTable)
                If dtab3.Rows.Count > 0 Then
                    ListBox1.Items.Add("سطح4 :" & Trim(DataGridView1.CurrentRow.Cells(36).Value.ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString))
                End If
            End If
        Catch ex As Exception
        End Try
        ' Kept in its own Try so that TextBoxX1 and the copied codes are still refreshed when the
        ' listbox block fails.
        Try
            ' Each optional level accepts an exact code or, when the cell's Val is 0, a null
            ' column. A cell of 0 renders as 0='0', which lets rows with no level value match,
            ' while a cell of 5 renders as 5='0' and leaves only code_m1='5'.
            dtab2 = objDbfunctions.FunQry(" select  name_hv from serch_hasab_vabaste where salmali=" & Trim(id_salmali) & " and code_g='" & CellText(26) & "'and code_k='" & CellText(27) & "'and code_m='" & CellText(28) & "'and code_t='" & CellText(29) & "' and code_t2='" & CellText(30) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_groh='" & CellText(37) & "'   and code_zirgroh='" & CellText(38) & "'   and (code_m1='" & CellText(39) & "' or (" & Val(Trim(DataGridView1.CurrentRow.Cells(39).Value.ToString)) & "='0' and  code_m1 is null))   and (code_m2='" & CellText(40) & "'   or (" & Val(Trim(DataGridView1.CurrentRow.Cells(40).Value.ToString)) & "='0' and  code_m2 is null))   and (code_m3='" & CellText(41) & "'  or (" & Val(Trim(DataGridView1.CurrentRow.Cells(41).Value.ToString)) & "='0' and  code_m3 is null)) ", ClsFunction.DataType.DataTable)
            If dtab2.Rows.Count > 0 Then
                Me.TextBoxX1.Text = Trim(dtab2.Rows(0).Item("name_hv").ToString)
            Else
                Me.TextBoxX1.Text = ""
            End If
            ' Cells 26 to 30 and 37 to 41 are copied through Val into g1 to mv3, in the same order
            ' the query above uses them. A blank cell gives 0.
            g1 = Val(Trim(DataGridView1.CurrentRow.Cells(26).Value.ToString))
            k1 = Val(Trim(DataGridView1.CurrentRow.Cells(27).Value.ToString))
            m1 = Val(Trim(DataGridView1.CurrentRow.Cells(28).Value.ToString))
            t1 = Val(Trim(DataGridView1.CurrentRow.Cells(29).Value.ToString))
            t2 = Val(Trim(DataGridView1.CurrentRow.Cells(30).Value.ToString))
            gv = Val(Trim(DataGridView1.CurrentRow.Cells(37).Value.ToString))
            zv = Val(Trim(DataGridView1.CurrentRow.Cells(38).Value.ToString))
            mv1 = Val(Trim(DataGridView1.CurrentRow.Cells(39).Value.ToString))
            mv2 = Val(Trim(DataGridView1.CurrentRow.Cells(40).Value.ToString))
            mv3 = Val(Trim(DataGridView1.CurrentRow.Cells(41).Value.ToString))
            ' This runs after TextBoxX1 is filled, so on column 22 NameHesab takes the dependent
            ' account name, or an empty string when none was found.
            If DataGridView1.CurrentCell.ColumnIndex = 22 Then NameHesab = Me.TextBoxX1.Text
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Trims the cell text and doubles each single quote, so O'Neil becomes O''Neil inside the
    ''' quoted SQL literal. A cell whose Value is Nothing throws, and the callers' Catch blocks
    ''' absorb it.
    ''' </summary>
    Private Function CellText(ByVal index As Integer) As String
        Return Trim(DataGridView1.CurrentRow.Cells(index).Value.ToString).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Enter moves the cursor one step along the entry path: 0 to 2, 2 to 3 or 4, then 4 through 9
    ''' in order. From 9 it goes to 10, to 12, or to column 2 of the next row, depending on which
    ''' optional columns are visible. It then goes 10 to 11, 11 to 12 or the next row, 12 to 13, and
    ''' 13 to the next row.
    ''' </summary>
    Private Sub DataGridView1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If DataGridView1.Rows.Count > 0 Then
                If e.KeyCode = Keys.Enter Then
                    Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    ' A pending target set elsewhere takes priority over the normal column step.
                    If k > -1 And m > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        m = -1
                        k = -1
                    ElseIf DataGridView1.CurrentCell.ColumnIndex() = 0 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(2)
                    ElseIf DataGridView1.CurrentCell.ColumnIndex() = 3 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(4)
                    ElseIf DataGridView1.CurrentCell.ColumnIndex() = 2 Then
                        ' A hidden column 3 is skipped straight to column 4.
                        If DataGridView1.Rows(m).Cells(3).Visible = True Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(3)
                            ' And binds tighter than Or, so this reads: column 3 is zero AND
                            ' ((NoeMali=1 and cell 14=8) OR (NoeMali=3 and cell 14=7 and cell 15
                            ' not 1)). For example, NoeMali=3 with cells 14=7, 15=2 and a blank
                            ' column 3 opens the picker.
                            If Val(DataGridView1.Rows(m).Cells(3).Value.ToString) = 0 And (NoeMali = 1 And Val(DataGridView1.Rows(m).Cells(14).Value.ToString) = 8 Or NoeMali = 3 And Val(DataGridView1.Rows(m).Cells(14).Value.ToString) = 7 And Val(DataGridView1.Rows(m).Cells(15).Value.ToString) <> 1) Then
                                ' The picker's filter is built from the row's five account codes,
                                ' then the picker is shown modally, so this handler waits until it
                                ' closes.
                                Form_entakhab_hasab_vabasteMarkazHazine2.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & "' and  code_m='" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(18).Value.ToString) & "' ) "
                                Form_entakhab_hasab_vabasteMarkazHazine2.ShowDialog()
                            End If
                        Else
                            DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(4)
                        End If
                    ElseIf DataGridView1.CurrentCell.ColumnIndex() = 4 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(m).Cells(5)
                    ElseIf DataGridView1.CurrentCell.ColumnIndex() = 5 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(m).Cells(6)
                    ElseIf DataGridView1.CurrentCell.ColumnIndex() = 6 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(m).Cells(7)
                    ElseIf DataGridView1.CurrentCell.ColumnIndex() = 7 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(m).Cells(8)
                    ElseIf DataGridView1.CurrentCell.ColumnIndex() = 8 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(m).Cells(9)
                    ElseIf DataGridView1.CurrentCell.ColumnIndex() = 9 Then
                        If DataGridView1.CurrentRow.Cells(10).Visible = True Then
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(m).Cells(10)
                        ElseIf Not DataGridView1.CurrentRow.Cells(10).Visible = True And Not DataGridView1.CurrentRow.Cells(12).Visible = True Then
                            ' On the last row Rows(m + 1) throws, the Catch absorbs it, and the
                            ' cursor stays where it is.
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(m + 1).Cells(2)
                        Else
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(m).Cells(12)
                        End If
                    ElseIf DataGridView1.CurrentCell.ColumnIndex() = 10 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(m).Cells(11)
                    ElseIf DataGridView1.CurrentCell.ColumnIndex() = 11 Then
                        If Not DataGridView1.CurrentRow.Cells(12).Visible = True Then
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(m + 1).Cells(2)
                        Else
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(m).Cells(12)
                        End If
                    ElseIf DataGridView1.CurrentCell.ColumnIndex() = 12 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(m).Cells(13)
                    ElseIf DataGridView1.CurrentCell.ColumnIndex() = 13 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(m + 1).Cells(2)
                    End If
                End If
                ' Runs for any key, not only Enter, as long as the grid has rows.
                If j > -1 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(1)
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    j = -1
                End If
            End If
            ' All pending targets are cleared after every key release, so each one applies to at
            ' most one key.
            i = -5
            j = -1
            k = -1
            m = -1
        Catch ex As Exception
        End Try
        ' Called outside the Try, so the listbox and name box refresh even when navigation threw.
        enter_moshkhat()
    End Sub


    ''' <summary>
    ''' The toolbar buttons only hand off to del, sabt and b_sabt; all their work happens in those
    ''' routines.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub

    ''' <summary>
    ''' Closes the form with no save step of its own.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub

End Class
