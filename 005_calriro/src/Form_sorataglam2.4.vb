' Handles keyboard movement through DataGridView1 and shows the account details of the row being
' edited. On each key release, the KeyUp handler moves the current cell. Enter follows a fixed
' column path, unless the public fields m, k and j hold a pending target. The handler then resets
' those fields and calls enter_moshkhat. enter_moshkhat reads code cells of the current row, looks
' them up through objDbfunctions.FunQry, and fills ListBox1, TextBoxX1, NameHesab and the shared
' g1 to mv3 values. Every query is filtered by id_salmali and code_a, code_sh, code_b, code_da and
' code_dy, so these must hold values before the grid is used.
Option Compare Text

Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Target column for the next Enter. When m is also above -1, Enter jumps straight to
    ''' Rows(m).Cells(k) instead of following the column path.
    ''' </summary>
    Public k As Integer
    ''' <summary>
    ''' Row index used by every Enter move, so it must hold the edited row before Enter is
    ''' processed. Like k, j and i, it is reset after each key release, so a value set elsewhere
    ''' lasts for one key only.
    ''' </summary>
    Public m As Integer
    Public i As Integer
    ''' <summary>
    ''' Pending row: when above -1, any key release, not only Enter, ends on column 1 of this row.
    ''' This runs after the Enter move and overrides it.
    ''' </summary>
    Public j As Integer
    ''' <summary>
    ''' Hold the latest query results of enter_moshkhat: dtab2 for the account lookups and dtab3 for
    ''' each group level in turn. Each new query replaces the previous table.
    ''' </summary>
    Public dtab2 As DataTable
    Public dtab3 As DataTable
    ''' <summary>
    ''' Cleared at the start of each enter_moshkhat. It is then filled only when the current cell is
    ''' column 2 (from name_h) or column 22 (from TextBoxX1), so it stays empty for any other
    ''' column.
    ''' </summary>
    Public NameHesab As String

    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Doubles each single quote so a cell value can sit inside a quoted SQL literal, e.g. ab'c
    ''' becomes ab''c.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Fills the details for the current row in two independent Try blocks. The first describes the
    ''' account from cells 14 to 20 and 34 to 36; the second finds the linked account name from
    ''' cells 26 to 30 and 37 to 41. A failure in the first, such as a cell whose Value is Nothing,
    ''' is swallowed and the second still runs.
    ''' </summary>
    Sub enter_moshkhat()
        Try
            NameHesab = ""
            ' Matches the account on the five codes in cells 14 to 18. If nothing matches,
            ' ListBox1 is not cleared and keeps the previous row's lines.
            dtab2 = objDbfunctions.FunQry(" select code_g,name_g,code_hk,name_k,code_hm,name_m,code_ht,name_t,code_h_t2,name_t2,name_h from serch_hasab where salmali=" & Trim(id_salmali) & " and code_g='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString())) & "'and code_k='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString())) & "'and code_m='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString())) & "'and code_t='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(17).Value.ToString())) & "' and code_t2='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(18).Value.ToString())) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab2.Rows.Count > 0 Then
                ListBox1.Items.Clear()
                ' Only row 0 is used, and each line joins a code/name column pair: 0/1, 2/3, 4/5,
                ' then 6/7 and 8/9.
                ListBox1.Items.Add("گروه : " & Trim(dtab2.Rows(0)(0).ToString()) & " - " & Trim(dtab2.Rows(0)(1).ToString()))
                ListBox1.Items.Add("کل : " & Trim(dtab2.Rows(0)(2).ToString()) & " - " & Trim(dtab2.Rows(0)(3).ToString()))
                ListBox1.Items.Add("معین : " & Trim(dtab2.Rows(0)(4).ToString()) & " - " & Trim(dtab2.Rows(0)(5).ToString()))
                ' The two detail levels are listed only when their name column is non-empty after
                ' Trim.
                If Trim(dtab2.Rows(0)(7).ToString()) <> "" Then ListBox1.Items.Add("تفصیل1: " & Trim(dtab2.Rows(0)(6).ToString()) & " - " & Trim(dtab2.Rows(0)(7).ToString()))
                If Trim(dtab2.Rows(0)(9).ToString()) <> "" Then ListBox1.Items.Add("تفصیل2: " & Trim(dtab2.Rows(0)(8).ToString()) & " - " & Trim(dtab2.Rows(0)(9).ToString()))
                If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                    NameHesab = Trim(dtab2.Rows(0)("name_h").ToString())
                End If
                ' Val turns the cell into a number before it is quoted, so text like 12a becomes
                ' 12 and a non-numeric cell becomes 0.
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from groh_vabaste where salmali=" & Trim(id_salmali) & " and code_m='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString()) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                If dtab3.Rows.Count > 0 Then ListBox1.Items.Add("گروه وابسته :" & Trim(DataGridView1.CurrentRow.Cells(19).Value.ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString()))
                ' The sub-group levels form a chain: level 1 needs code_m1=0, level 2 adds the
                ' cell 34 code and code_m2=0, level 3 adds cell 35 and code_m3=0, and level 4
                ' needs code_m3>0. For example, cells 20=3, 34=2, 35=0 can list levels 1 and 2 but
                ' not level 3, since code_m2>0 fails.
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where code_m>0 and  salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString()) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_m1=0 ", ClsFunction.DataType.DataTable)
                If dtab3.Rows.Count > 0 Then
                    ListBox1.Items.Add("سطح1 :" & Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString()))
                End If
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString()) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_m1='" & Val(DataGridView1.CurrentRow.Cells(34).Value.ToString()) & "'  and code_m1>0  and code_m2=0  ", ClsFunction.DataType.DataTable)
                If dtab3.Rows.Count > 0 Then
                    ListBox1.Items.Add("سطح2 :" & Trim(DataGridView1.CurrentRow.Cells(34).Value.ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString()))
                End If
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString()) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_m1='" & Val(DataGridView1.CurrentRow.Cells(34).Value.ToString()) & "'  and code_m2='" & Val(DataGridView1.CurrentRow.Cells(35).Value.ToString()) & "'  and code_m2>0  and code_m3=0  ", ClsFunction.DataType.DataTable)
                If dtab3.Rows.Count > 0 Then
                    ListBox1.Items.Add("سطح3 :" & Trim(DataGridView1.CurrentRow.Cells(35).Value.ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString()))
                End If
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString()) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_m1='" & Val(DataGridView1.CurrentRow.Cells(34).Value.ToString()) & "'  and code_m2='" & Val(DataGridView1.CurrentRow.Cells(35).Value.ToString()) & "'  and code_m3='" & Val(DataGridView1.CurrentRow.Cells(36).Value.ToString()) & "'   and code_m3>0 ", ClsFunction.DataType.DataTable)
                If dtab3.Rows.Count > 0 Then
                    ListBox1.Items.Add("سطح4 :" & Trim(DataGridView1.CurrentRow.Cells(36).Value.ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString()))
                End If
            End If
        Catch ex As Exception
        End Try
        Try

            ' Each optional level in cells 39 to 41 matches either its exact code or, when Val of
            ' the cell is 0, a NULL column. Cell "0" gives (code_m1='0' or (0='0' and code_m1 is
            ' null)). Cell "5" gives 5='0', which is false, so only code_m1='5' matches.
            dtab2 = objDbfunctions.FunQry(" select  name_hv from serch_hasab_vabaste where salmali=" & Trim(id_salmali) & " and code_g='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(26).Value.ToString())) & "'and code_k='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(27).Value.ToString())) & "'and code_m='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(28).Value.ToString())) & "'and code_t='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(29).Value.ToString())) & "' and code_t2='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(30).Value.ToString())) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & " and code_groh='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(37).Value.ToString())) & "' " & " " & " and code_zirgroh='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(38).Value.ToString())) & "' " & " " & " and (code_m1='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(39).Value.ToString())) & "' or (" & Val(Trim(DataGridView1.CurrentRow.Cells(39).Value.ToString())) & "='0' and  code_m1 is null)) " & " " & " and (code_m2='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(40).Value.ToString())) & "'   or (" & Val(Trim(DataGridView1.CurrentRow.Cells(40).Value.ToString())) & "='0' and  code_m2 is null)) " & " " & " and (code_m3='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(41).Value.ToString())) & "'  or (" & Val(Trim(DataGridView1.CurrentRow.Cells(41).Value.ToString())) & "='0' and  code_m3 is null)) ", ClsFunction.DataType.DataTable)
            ' TextBoxX1 is overwritten only on a match; with no match it keeps the previous text,
            ' which NameHesab may then copy.
            If dtab2.Rows.Count > 0 Then
                TextBoxX1.Text = Trim(dtab2.Rows(0)("name_hv").ToString())
            End If
            ' These shared values are copied from the current row even when no linked account was
            ' found. They are skipped only if an earlier step in this block threw.
            g1 = Val(Trim(DataGridView1.CurrentRow.Cells(26).Value.ToString()))
            k1 = Val(Trim(DataGridView1.CurrentRow.Cells(27).Value.ToString()))
            m1 = Val(Trim(DataGridView1.CurrentRow.Cells(28).Value.ToString()))
            t1 = Val(Trim(DataGridView1.CurrentRow.Cells(29).Value.ToString()))
            t2 = Val(Trim(DataGridView1.CurrentRow.Cells(30).Value.ToString()))
            gv = Val(Trim(DataGridView1.CurrentRow.Cells(37).Value.ToString()))
            zv = Val(Trim(DataGridView1.CurrentRow.Cells(38).Value.ToString()))
            mv1 = Val(Trim(DataGridView1.CurrentRow.Cells(39).Value.ToString()))
            mv2 = Val(Trim(DataGridView1.CurrentRow.Cells(40).Value.ToString()))
            mv3 = Val(Trim(DataGridView1.CurrentRow.Cells(41).Value.ToString()))
            If DataGridView1.CurrentCell.ColumnIndex = 22 Then
                NameHesab = TextBoxX1.Text
            End If
        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Runs after every key release in the grid. Enter advances the cell, then a pending row in j
    ''' is applied and the pending fields are reset. enter_moshkhat then refreshes the details
    ''' whether or not an exception occurred.
    ''' </summary>
    Private Sub DataGridView1_KeyUp_1(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If DataGridView1.Rows.Count > 0 Then
                If e.KeyCode = Keys.Enter Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    ' A pending target takes priority over the normal column path and is used up
                    ' here.
                    If k > -1 And m > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        m = -1 : k = -1
                    Else
                        ' Enter path: 0→2; 2→3, or 4 when column 3 is hidden; 3→4 and so on to
                        ' 8→9. From 9 it goes to 10 or 12, or to column 2 of the next row when
                        ' both are hidden. Then 10→11; 11→12 or the next row; 12→13; 13→column 2
                        ' of the next row. Any other column does not move.
                        If DataGridView1.CurrentCell.ColumnIndex = 0 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(2)
                        ElseIf DataGridView1.CurrentCell.ColumnIndex = 3 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(4)
                        ElseIf DataGridView1.CurrentCell.ColumnIndex = 2 Then
                            If DataGridView1.Rows(m).Cells(3).Visible = True Then
                                DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(3)
                                ' The dialog opens only when column 3 is still 0 and cell 14 fits
                                ' NoeMali: NoeMali 1 with cell 14 = 8, or NoeMali 3 with cell 14 =
                                ' 7 and cell 15 not 1. For example, NoeMali 3 with 7 and 2 opens
                                ' it, but 7 and 1 does not.
                                If (Val(DataGridView1.Rows(m).Cells(3).Value.ToString) = 0 And ((NoeMali = 1 And Val(DataGridView1.Rows(m).Cells(14).Value.ToString) = 8) Or (NoeMali = 3 And Val(DataGridView1.Rows(m).Cells(14).Value.ToString) = 7 And Val(DataGridView1.Rows(m).Cells(15).Value.ToString) <> 1))) Then
                                    ' shart is set before ShowDialog, so the modal form receives a
                                    ' filter for the exact codes in cells 14 to 18.
                                    Form_entakhab_hasab_vabasteMarkazHazine2.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & "' and  code_m='" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(18).Value.ToString) & "' ) "
                                    Form_entakhab_hasab_vabasteMarkazHazine2.ShowDialog()
                                End If
                            Else
                                DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(4)
                            End If
                        ElseIf DataGridView1.CurrentCell.ColumnIndex = 4 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(5)
                        ElseIf DataGridView1.CurrentCell.ColumnIndex = 5 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(6)
                        ElseIf DataGridView1.CurrentCell.ColumnIndex = 6 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(7)
                        ElseIf DataGridView1.CurrentCell.ColumnIndex = 7 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(8)
                        ElseIf DataGridView1.CurrentCell.ColumnIndex = 8 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(9)
                        ElseIf DataGridView1.CurrentCell.ColumnIndex = 9 Then
                            If DataGridView1.CurrentRow.Cells(10).Visible = True Then
                                DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(10)
                            ElseIf DataGridView1.CurrentRow.Cells(10).Visible = False And DataGridView1.CurrentRow.Cells(12).Visible = False Then
                                ' On the last row m + 1 is past the end, so the indexer throws.
                                ' The empty Catch leaves the cell where it was, and enter_moshkhat
                                ' still runs.
                                DataGridView1.CurrentCell = DataGridView1.Rows(m + 1).Cells(2)
                            Else
                                DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(12)
                            End If
                        ElseIf DataGridView1.CurrentCell.ColumnIndex = 10 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(11)
                        ElseIf DataGridView1.CurrentCell.ColumnIndex = 11 Then
                            If DataGridView1.CurrentRow.Cells(12).Visible = False Then
                                DataGridView1.CurrentCell = DataGridView1.Rows(m + 1).Cells(2)
                            Else
                                DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(12)
                            End If
                        ElseIf DataGridView1.CurrentCell.ColumnIndex = 12 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(13)
                        ElseIf DataGridView1.CurrentCell.ColumnIndex = 13 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(m + 1).Cells(2)
                        Else

                        End If
                    End If
                Else

                End If

                If j > -1 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(1)
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    j = -1
                End If

            End If
            ' Resetting all four fields after each key release makes any pending jump a one-shot.
            i = -5 : j = -1 : k = -1 : m = -1

        Catch ex As Exception

        End Try
        ' Placed outside the Try so the details refresh even after a failed move.
        enter_moshkhat()
    End Sub

    ''' <summary>
    ''' Each toolbar handler only forwards to one routine, so the button's behaviour is entirely
    ''' that of del, sabt or b_sabt.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub


    Private Sub SaveToolStripButton_Click(sender As Object, e As EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub


End Class
