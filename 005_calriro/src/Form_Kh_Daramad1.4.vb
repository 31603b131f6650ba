' Handles edits in the receipt grid of this form and keeps the database in step with them. When a
' cell edit ends, the handler first checks whether the row may change at all, then runs the checks
' or updates that belong to the edited column. After that it saves the grid through sabt2 and
' reloads the total of mablag_chek into t16. A second handler makes column 7 editable or read-only
' based on the row type in column 1. Both handlers share the form fields m, k, i and edite_vabste,
' and every query filters by id_salmali and code_a, code_sh, code_b, code_da and code_dy. Option
' Compare Text makes the string = and <> tests here, such as the ones against "عادی", ignore case.
Option Compare Text
Imports Fensaro.PersianReportC
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Partial Public Class Form_Kh_Daramad1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after a cell edit is committed. Each block tests DataGridView1.CurrentCell.ColumnIndex
    ''' rather than e, so the column of the current cell decides which checks run. Several early
    ''' exits cancel the edit and still call sabt2 before leaving.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit


        Try
            Dim dtanbar As DataTable
            ' Column 4 holds the row's date. It may not change once daramad2tarikhtagir has a
            ' record for this document (code_d from t1) and this row (r_d from cell 38).
            If DataGridView1.CurrentCell.ColumnIndex = 4 Then
                dtanbar = New DataTable
                dtanbar = objDbfunctions.FunQry("select * from daramad2tarikhtagir where salmali='" & id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_d ='" & Replace(Trim(t1.Text), "'", "''") & "' and r_d ='" & Replace(Trim(DataGridView1.CurrentRow.Cells(38).Value.ToString), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                ' If such a record exists, the edit is undone, the grid is saved again and the
                ' rest of the handler is skipped.
                If dtanbar.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "چون تاریخ فیش در فرم تغییرات تاریخ توافقی تغییر کرده امکان اصلاح تاریخ نیست", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView1.CancelEdit()
                    sabt2()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try
        ' chek_in_sandog is called with the edited row and 1. A False result rejects the edit for
        ' any column in the same way: cancel, save, exit.
        If Not chek_in_sandog(DataGridView1.CurrentCell.RowIndex, 1) Then

            DataGridView1.CancelEdit()
            sabt2()
            Exit Sub
        End If
        ' Columns 7, 8 and 10 are validated by their own test_code_hasab_* routines.
        If DataGridView1.CurrentCell.ColumnIndex = 7 Then
            test_code_hasab_1(True)
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 8 Then
            test_code_hasab_2()

            ' After column 8 is validated, its dependent cells 9, 23 and 24 are reset to 0, so
            ' values tied to the old entry do not carry over.
            DataGridView1.CurrentRow.Cells(9).Value = 0
            DataGridView1.CurrentRow.Cells(23).Value = 0
            DataGridView1.CurrentRow.Cells(24).Value = 0
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 10 Then
            test_code_hasab_3()

            ' The same reset applies to column 10, whose dependent cells are 11, 30 and 31.
            DataGridView1.CurrentRow.Cells(11).Value = 0
            DataGridView1.CurrentRow.Cells(30).Value = 0
            DataGridView1.CurrentRow.Cells(31).Value = 0

        End If
        ' edite_vabste is True only while test_h_v_1 or test_h_v_2 runs, which lets those routines
        ' know they were called from this edit.
        If DataGridView1.CurrentCell.ColumnIndex = 9 Then
            edite_vabste = True
            test_h_v_1()
            edite_vabste = False
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 11 Then
            edite_vabste = True
            test_h_v_2()
            edite_vabste = False
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 4 Then
            ' Slashes are removed and the digits are grouped again as year/month/day. For example,
            ' "14020507" and "1402/05/07" both become "1402/05/07".
            DataGridView1.CurrentCell.Value = Format(Val(Replace(Trim(DataGridView1.CurrentCell.Value.ToString), "/", "")), "####/##/##")
            If DataGridView1.CurrentCell.ColumnIndex = 4 And Not IsDate(shamsi_to_miliadi.tabdil(DataGridView1.CurrentRow.Cells(4).Value.ToString)) Then
                ' And binds tighter than Or here. For a row whose type is "عادی", an invalid date
                ' is always cleared and reported. For any other row type, this happens only when
                ' the date cell is not blank, so a blank date is allowed for those rows.
                If Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) <> "عادی" And Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) <> "" Or Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "عادی" Then
                    ' m and k keep the row and column of the cell that failed the check.
                    m = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    DataGridView1.CurrentRow.Cells(4).Value = ""

                    Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If

        End If
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        ' i is 0 when the edited row is the grid's last row and 1 otherwise.
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else
            i = 1
        End If

        ' Column 2 holds the amount, and it is mirrored into the daramad_daramad row whose id is
        ' in cell 33.
        If DataGridView1.CurrentCell.ColumnIndex = 2 Then
            Dim dtanbar As New DataTable
            dtanbar = objDbfunctions.FunQry("select *  from  daramad_daramad  where  id='" & Val(DataGridView1.CurrentRow.Cells(33).Value.ToString) & "'  and salmali='" & id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            ' The amount is updated in place only when exactly one linked row exists. With no
            ' linked row or with several, every row with that id is deleted, and the linked cells
            ' 13–17 and 7 are cleared.
            If dtanbar.Rows.Count = 1 Then
                objDbfunctions.FunQry(" update    daramad_daramad set mablag_chek='" & Replace(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "'  where  id='" & Val(DataGridView1.CurrentRow.Cells(33).Value.ToString) & "'  and salmali='" & id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            Else
                objDbfunctions.FunQry("delete from  daramad_daramad  where  id='" & Val(DataGridView1.CurrentRow.Cells(33).Value.ToString) & "'  and salmali='" & id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

                'daramad_daramad
                DataGridView1.CurrentRow.Cells(13).Value = 0
                DataGridView1.CurrentRow.Cells(14).Value = 0
                DataGridView1.CurrentRow.Cells(15).Value = 0
                DataGridView1.CurrentRow.Cells(16).Value = 0
                DataGridView1.CurrentRow.Cells(17).Value = 0
                DataGridView1.CurrentRow.Cells(7).Value = ""
                Try
                    ' When CheckBox1 is checked, the previous grid row's daramad_daramad entry is
                    ' used as a template. The select returns its codes but puts in this row's id
                    ' and amount. On the first row the index -1 raises an exception, and the outer
                    ' Try then ends the copy without any change.
                    If CheckBox1.Checked Then
                        dtanbar = objDbfunctions.FunQry("select  '" & Replace(Trim(DataGridView1.CurrentRow.Cells(33).Value.ToString), "'", "''") & "' as id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad,'" & Replace(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "' as  mablag_chek, salmali, code_a, code_sh, code_b, code_da, code_dy, code_gv_daramad,  code_zv_daramad  from  daramad_daramad  where  id='" & Val(DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(33).Value.ToString) & "'  and salmali='" & id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                        ' The copy runs only when the template row was found once and CopyDaramd
                        ' is True.
                        If dtanbar.Rows.Count = 1 And CopyDaramd = True Then
                            Dim matchingColumnBulk As SqlBulkCopy
                            ' No ColumnMappings are set, so SqlBulkCopy maps the columns by
                            ' position. The order of the select list above must therefore match
                            ' the column order of dbo.daramad_daramad.
                            matchingColumnBulk = New SqlBulkCopy(Fensaro.set_data.con)

                            Try
                                'with DataTable
                                matchingColumnBulk.DestinationTableName = "dbo.daramad_daramad" ' passing table name
                                Try
                                    matchingColumnBulk.WriteToServer(dtanbar)
                                    ' The previous row's linked cells are copied into this row
                                    ' only after WriteToServer succeeds, so the grid shows what
                                    ' was stored.
                                    DataGridView1.CurrentRow.Cells(13).Value = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(13).Value
                                    DataGridView1.CurrentRow.Cells(14).Value = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(14).Value
                                    DataGridView1.CurrentRow.Cells(15).Value = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(15).Value
                                    DataGridView1.CurrentRow.Cells(16).Value = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(16).Value
                                    DataGridView1.CurrentRow.Cells(17).Value = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(17).Value
                                    DataGridView1.CurrentRow.Cells(7).Value = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(7).Value
                                Catch ex As Exception
                                    Console.WriteLine(ex.Message)
                                Finally
                                End Try
                            Finally
                                ' The bulk copy object is disposed in Finally whether the write
                                ' succeeded or failed.
                                If Not (matchingColumnBulk Is Nothing) Then
                                    TryCast(matchingColumnBulk, IDisposable).Dispose()
                                End If
                            End Try
                        End If
                    End If
                Catch ex As Exception

                End Try

            End If
        End If

        ' Changing the type in column 1 to anything other than "عادی" removes the linked
        ' daramad_daramad row and clears the same cells. This matches the reset done in
        ' CellValueChanged.
        If DataGridView1.CurrentCell.ColumnIndex = 1 And Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) <> "عادی" Then
            objDbfunctions.FunQry("delete from  daramad_daramad  where  id='" & Val(DataGridView1.CurrentRow.Cells(33).Value.ToString) & "'  and salmali='" & id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            'daramad_daramad
            DataGridView1.CurrentRow.Cells(13).Value = 0
            DataGridView1.CurrentRow.Cells(14).Value = 0
            DataGridView1.CurrentRow.Cells(15).Value = 0
            DataGridView1.CurrentRow.Cells(16).Value = 0
            DataGridView1.CurrentRow.Cells(17).Value = 0
            DataGridView1.CurrentRow.Cells(7).Value = ""
        End If
        ' An amount of 0 in column 2, which includes any text Val cannot read, is reported, and
        ' the cell position is recorded in m and k.
        If DataGridView1.CurrentCell.ColumnIndex = 2 And Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) = 0 Then

            m = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex

            Pmsgbox.ShowMessage(1, "لطفا مبلغ فیش را  وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If

        ' An empty or zero slip number in column 3 is reported and the cell is cleared. Any other
        ' value is checked for duplicates.
        If DataGridView1.CurrentCell.ColumnIndex = 3 And Val(DataGridView1.CurrentRow.Cells(3).Value.ToString) = 0 Then

            m = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex

            Pmsgbox.ShowMessage(1, "لطفا شماره فیش را  وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentRow.Cells(3).Value = ""
        Else
            If DataGridView1.CurrentCell.ColumnIndex = 3 Then
                Dim dtanbar As New DataTable
                ' A match counts as a duplicate if it comes from another document, or from a
                ' different row (r differs from cell 38) of the current document t1. For example,
                ' slip 55 edited in row r=3 of document 10 does not match itself. A duplicate only
                ' produces an information message, and the value stays.
                dtanbar = objDbfunctions.FunQry("SELECT code_d  FROM  daramad2  where sh_chek='" & Replace(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString), "'", "''") & "' and salmali='" & id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and ((r <>" & (Val(DataGridView1.CurrentRow.Cells(38).Value.ToString)) & " and  code_d='" & (Val(t1.Text)) & "' ) or code_d<>'" & (Val(t1.Text)) & "')", ClsFunction.DataType.DataTable)

                If dtanbar.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "شماره فیش تکراری می باشد ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If
        End If


        ' A blank value in column 5 is reported, and m and k record the cell.
        If DataGridView1.CurrentCell.ColumnIndex = 5 And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) = "" Then

            m = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex

            Pmsgbox.ShowMessage(1, "لطفا شماره جاری را  وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentRow.Cells(5).Value = ""
        End If

        ' sabt2 runs after all the column handling above, so the cleared and reset cells are saved
        ' together with the edit.
        sabt2()

        Dim dtanbar2 As New DataTable
        ' A SUM with no GROUP BY always returns one row, and that row holds NULL when the document
        ' has no rows. NULL reads as "" and Val turns it into 0, so t16 then shows "0".
        dtanbar2 = objDbfunctions.FunQry(" SELECT  sum(mablag_chek)  FROM        daramad2 where code_d='" & Val(t1.Text) & "' and salmali='" & id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        If dtanbar2.Rows.Count > 0 Then
            t16.Clear()
            t16.Text = Val(dtanbar2.Rows(0).Item(0).ToString)
        Else
            t16.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Fires when a cell's value changes, including values set by code. Like the edit handler, it
    ''' reads the current cell, not e.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Try

            If DataGridView1.CurrentCell.ColumnIndex = 1 Then
                If Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "عادی" Then
                    ' Column 7 is editable only for rows of type "عادی", and only while
                    ' ControlSabt evaluates to 0.
                    If Val(ControlSabt) = 0 Then
                        DataGridView1.CurrentRow.Cells(7).ReadOnly = False
                    Else
                        DataGridView1.CurrentRow.Cells(7).ReadOnly = True
                    End If
                Else
                    ' For any other row type, column 7 is locked and cleared, and the linked cells
                    ' 13–17 are zeroed.
                    DataGridView1.CurrentRow.Cells(7).ReadOnly = True
                    DataGridView1.CurrentRow.Cells(7).Value = ""
                    DataGridView1.CurrentRow.Cells(13).Value = 0
                    DataGridView1.CurrentRow.Cells(14).Value = 0
                    DataGridView1.CurrentRow.Cells(15).Value = 0
                    DataGridView1.CurrentRow.Cells(16).Value = 0
                    DataGridView1.CurrentRow.Cells(17).Value = 0

                End If

            End If
        Catch ex As Exception

        End Try

    End Sub


End Class
