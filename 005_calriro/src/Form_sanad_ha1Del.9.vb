' Checks a cheque entry in the current row of DataGridView1 and reacts to a budget-control
' setting, both using the organisation codes in set_data. test_sh_chek queries moror_dasta_chek
' twice: first for a cheque book matching the row's account codes, then for that exact cheque
' number in an unused state. Both methods read the grid's current row and current cell, so they
' only make sense while a cell is being edited. control_boje reads its setting from samat and may
' zero the current cell, leaving its position in the shared fields m and k.
Option Compare Text
Imports System.Data.SqlClient
Imports Janus.Windows
Imports Janus.Data
Imports System.Drawing.Drawing2D.GraphicsPath

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True unless a bank cheque row fails validation, and sets dasta_chek_darad as a side
    ''' effect.
    ''' </summary>
    Private Function test_sh_chek() As Boolean
        test_sh_chek = True

        ' When sh is False no check is made and the result stays True.
        If sh = False Then
            Exit Function
        End If
        Try

            ' Cell 12 is the row's cheque flag; a null or unconvertible value counts as False.
            chek = Me.DataGridView1.CurrentRow.Cells(12).Value
        Catch ex As Exception
            chek = False
        End Try

        ' The check applies only when cell 7 is 1, cell 8 equals code_k_bank, the flag is set and
        ' cell 10 is nonzero. Because And does not short-circuit, every one of these cells is read
        ' even if an earlier test fails.
        If Val(Me.DataGridView1.CurrentRow.Cells(07).Value.ToString) = 1 And Val(Me.DataGridView1.CurrentRow.Cells(08).Value.ToString) = code_k_bank And chek = True And Val(Me.DataGridView1.CurrentRow.Cells(10).Value.ToString) <> 0 Then
            ' dasta_chek_darad ends True only when a cheque book for this account is found.
            dasta_chek_darad = False
            ' Codes from cells 7, 8, 9, 10 and 15 plus the fiscal year identify the account's
            ' cheque books.
            Dim dt As DataTable = DirectCast(objDbfunctions.FunQry(" SELECT sh_chek  FROM moror_dasta_chek where  code_gb ='" & Val(Me.DataGridView1.CurrentRow.Cells(07).Value.ToString) & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  code_kb ='" & Val(Me.DataGridView1.CurrentRow.Cells(08).Value.ToString) & "'and code_mb ='" & Val(Me.DataGridView1.CurrentRow.Cells(09).Value.ToString) & "' and  code_tb ='" & Val(Me.DataGridView1.CurrentRow.Cells(10).Value.ToString) & "'  and  code_t2b ='" & Val(Me.DataGridView1.CurrentRow.Cells(15).Value.ToString) & "'  and   salmali='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable), DataTable)
            If dt.Rows.Count > 0 Then
                dasta_chek_darad = True
                ' The cheque number is only checked once the amount in cell 5 is positive.
                If CDec(Me.DataGridView1.CurrentRow.Cells(05).Value.ToString) > 0 Then
                    ' Also matches the cheque number in cell 6 and requires vazeat to be '0', null
                    ' or empty.
                    Dim dt1 As DataTable = DirectCast(objDbfunctions.FunQry(" SELECT sh_chek FROM moror_dasta_chek where  code_gb ='" & Val(Me.DataGridView1.CurrentRow.Cells(07).Value.ToString) & "'  and  code_kb ='" & Val(Me.DataGridView1.CurrentRow.Cells(08).Value.ToString) & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_mb ='" & Val(Me.DataGridView1.CurrentRow.Cells(09).Value.ToString) & "' and  code_tb ='" & Val(Me.DataGridView1.CurrentRow.Cells(10).Value.ToString) & "'  and  code_t2b ='" & Val(Me.DataGridView1.CurrentRow.Cells(15).Value.ToString) & "'  and   salmali='" & set_data.id_salmali & "' and sh_chek='" & Val(Me.DataGridView1.CurrentRow.Cells(06).Value.ToString) & "' and (vazeat='0'  or  vazeat is null or vazeat='')", ClsFunction.DataType.DataTable), DataTable)
                    If dt1.Rows.Count < 1 Then
                        ' The error message is shown only while column 6 is being edited.
                        If Me.DataGridView1.CurrentCell.ColumnIndex = 6 Then Pmsgbox.ShowMessage(1, "شماره چک قابل استفاده نیست  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1,
                                            MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        If Me.DataGridView1.CurrentCell.ColumnIndex = 5 Then
                            ' When the amount column is edited, sabt_chek2 gets the rejected
                            ' number and row, then the number and amount are cleared.
                            sabt_chek2(Val(Me.DataGridView1.CurrentRow.Cells(06).Value.ToString), Me.DataGridView1.CurrentCell.RowIndex)
                            Me.DataGridView1.CurrentRow.Cells(06).Value = 0
                            Me.DataGridView1.CurrentRow.Cells(05).Value = 0
                        End If
                        test_sh_chek = False
                        Exit Function
                    End If
                End If
            Else
                ' No cheque book found, so the row is rejected and dasta_chek_darad stays False.
                test_sh_chek = False
            End If
        End If

    End Function
    Private Sub control_boje()
        ' No budget control is done when NoeMali is 4.
        If set_narmafzar.NoeMali <> 4 Then
            Dim kontrol1 As Integer
            kontrol1 = Val(objDbfunctions.FunQry("select kontrol_boje from samat  where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16).ToString)
            ' A setting of 2 only warns, while 3 also clears the entry. Any other value does
            ' nothing.
            If kontrol1 = 2 Then
                Pmsgbox.ShowMessage(1, "مبلغ عملکرد بیشتر از بودجه می باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            If kontrol1 = 3 Then
                Pmsgbox.ShowMessage(1, "مبلغ عملکرد بیشتر از بودجه می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' The current cell is set to 0 and its row and column go into m and k.
                Me.DataGridView1.CurrentCell.Value = 0
                m = Me.DataGridView1.CurrentCell.RowIndex
                k = Me.DataGridView1.CurrentCell.ColumnIndex

            End If
        End If
    End Sub

End Class
