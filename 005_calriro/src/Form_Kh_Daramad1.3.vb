' Checks account codes typed into DataGridView1 rows against the database and fills that row's
' hidden code columns. test_code_hasab_3 resolves the code in column 10 through hasab_kol into
' five part codes in columns 25–29. test_h_v_1 and test_h_v_2 check the dependent code in column 9
' or 11 against the part codes in columns 18–22 or 25–29, and fill the group pair in columns 23–24
' or 30–31. Every query is limited to the fiscal year and the five set_data codes. When a lookup
' finds more than one match, a modal picker form opens after the current cell position is saved in
' the form-level m and k.
Imports System.Data
Imports System.Data.SqlClient
Imports mivirel
Partial Public Class Form_Kh_Daramad1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the account code in column 10 of the current row and handles three cases: no match,
    ''' more than one match, or exactly one match.
    ''' </summary>
    Private Function test_code_hasab_3() As Boolean
        Dim dtp As New DataTable
        Dim bool1 As Boolean = False

        Try
            dtp = New DataTable
            ' ShartCodeHesab is placed directly before "salmali", so it must be empty or end with
            ' a connector such as "and". Quotes in the typed code are doubled, so a'b is sent as
            ' a''b.
            dtp = objDbfunctions.FunQry(" select code_h,code_g," & _
          "code_k,code_m,code_t,code_t2 from  hasab_kol where " & ShartCodeHesab & " " & _
          "salmali  =" & Trim(set_data.id_salmali.ToString) & " and code_h='" & Replace(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" _
          , ClsFunction.DataType.DataTable)
            If dtp.Rows.Count < 1 Then
                ' This clears whichever cell is current, which is not always column 10.
                DataGridView1.CurrentCell.Value = ""
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                DataGridView1.CurrentRow.Cells(25).Value = 0
                DataGridView1.CurrentRow.Cells(26).Value = 0
                DataGridView1.CurrentRow.Cells(27).Value = 0
                DataGridView1.CurrentRow.Cells(28).Value = 0
                DataGridView1.CurrentRow.Cells(29).Value = 0
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ElseIf dtp.Rows.Count > 1 Then
                ' Limits the main-account picker to the typed code. It is reset to empty once
                ' ShowDialog returns, so the filter does not carry over into later uses of that
                ' form.
                Form_sanad_ha1a.s3 = " and code_h='" & Replace(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString), "'", "''") & "'"
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                DataGridView1.CurrentRow.Cells(25).Value = 0
                DataGridView1.CurrentRow.Cells(26).Value = 0
                DataGridView1.CurrentRow.Cells(27).Value = 0
                DataGridView1.CurrentRow.Cells(28).Value = 0
                DataGridView1.CurrentRow.Cells(29).Value = 0
                Form_entakhab_hasab_asli.noe = 5
                Form_entakhab_hasab_asli.ShowDialog()
                Form_sanad_ha1a.s3 = ""
            ElseIf dtp.Rows.Count = 1 Then
                ' Item(0) is code_h, so items 1–5 map to columns 25–29. Val turns text into
                ' numbers, so a code_g of "03" is stored as 3.
                DataGridView1.CurrentRow.Cells(25).Value = Val(dtp.Rows(0).Item(1).ToString)
                DataGridView1.CurrentRow.Cells(26).Value = Val(dtp.Rows(0).Item(2).ToString)
                DataGridView1.CurrentRow.Cells(27).Value = Val(dtp.Rows(0).Item(3).ToString)
                DataGridView1.CurrentRow.Cells(28).Value = Val(dtp.Rows(0).Item(4).ToString)
                DataGridView1.CurrentRow.Cells(29).Value = Val(dtp.Rows(0).Item(5).ToString)
                ' Checks whether the account has any dependent-code relation, using the numbers
                ' just written. The stored 3 becomes the text '3' in this query.
                dtp = objDbfunctions.FunQry(" select * from ertabat_groh_vabaste where salmali=" & Trim(set_data.id_salmali.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g='" & Replace(Trim(DataGridView1.CurrentRow.Cells(25).Value.ToString), "'", "''") & "'and code_k='" & Replace(Trim(DataGridView1.CurrentRow.Cells(26).Value.ToString), "'", "''") & "'and code_m='" & Replace(Trim(DataGridView1.CurrentRow.Cells(27).Value.ToString), "'", "''") & "'and code_t='" & Replace(Trim(DataGridView1.CurrentRow.Cells(28).Value.ToString), "'", "''") & "' and code_t2='" & Replace(Trim(DataGridView1.CurrentRow.Cells(29).Value.ToString), "'", "''") & "' and ertabat > 0 ", ClsFunction.DataType.DataTable)
                ' With no relation, there is no dependent code to enter in column 11, so focus
                ' moves to column 12. The empty Catch ignores any failure to move the current
                ' cell.
                If dtp.Rows.Count < 1 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                    Try
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(12)
                    Catch ex As Exception

                    End Try
                End If

            End If

        Catch ex As Exception
            ' The exception may occur because there is no current row, so the row is checked
            ' before its columns are reset.
            If DataGridView1.CurrentRow IsNot Nothing Then
                DataGridView1.CurrentRow.Cells(25).Value = 0
                DataGridView1.CurrentRow.Cells(26).Value = 0
                DataGridView1.CurrentRow.Cells(27).Value = 0
                DataGridView1.CurrentRow.Cells(28).Value = 0
                DataGridView1.CurrentRow.Cells(29).Value = 0
            End If
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
        Return bool1
    End Function
    ''' <summary>
    ''' Checks the dependent code in column 9 against the account parts in columns 18–22. When the
    ''' code is in a relation with ertabat above zero, it fills the group and subgroup in columns
    ''' 23–24.
    ''' </summary>
    Private Sub test_h_v_1()
        Dim dt As DataTable = New DataTable
        ' code_v is compared as a number. An empty cell gives Val 0, so the query looks for
        ' code_v=0.
        dt = objDbfunctions.FunQry(" select code_groh,code_zirgroh from ertabat_zirgroh_vabaste_show where code_v=" & Val(Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)) & " and salmali=" & Trim(set_data.id_salmali.ToString) & " and code_g='" & Replace(Trim(DataGridView1.CurrentRow.Cells(18).Value.ToString), "'", "''") & "'and code_k='" & Replace(Trim(DataGridView1.CurrentRow.Cells(19).Value.ToString), "'", "''") & "'and code_m='" & Replace(Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString), "'", "''") & "'and code_t='" & Replace(Trim(DataGridView1.CurrentRow.Cells(21).Value.ToString), "'", "''") & "'and code_t2='" & Replace(Trim(DataGridView1.CurrentRow.Cells(22).Value.ToString), "'", "''") & "'  and ertabat > 0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        ' Any failed check clears the dependent code and its group pair, so the row never keeps a
        ' code without its groups.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد وابسته تعریف نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentRow.Cells(9).Value = ""
            DataGridView1.CurrentRow.Cells(23).Value = 0
            DataGridView1.CurrentRow.Cells(24).Value = 0
            m = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        Else
            ' Groups are filled only while column 9 itself is being edited with edite_vabste set.
            ' Otherwise a valid code leaves columns 23–24 as they are.
            If DataGridView1.CurrentCell.ColumnIndex = 9 And edite_vabste = True Then
                If dt.Rows.Count = 1 Then
                    DataGridView1.CurrentRow.Cells(23).Value = Val(dt.Rows(0).Item(0).ToString)
                    DataGridView1.CurrentRow.Cells(24).Value = Val(dt.Rows(0).Item(1).ToString)
                Else
                    ' The typed code is read before cell 9 is cleared, because the picker filter
                    ' below needs it.
                    Dim vabaste As Integer = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    DataGridView1.CurrentRow.Cells(9).Value = ""
                    DataGridView1.CurrentRow.Cells(23).Value = 0
                    DataGridView1.CurrentRow.Cells(24).Value = 0
                    m = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    Form_entakhab_hasab_vabaste11.noe = 3
                    ' The part codes pass through Val, so " 07" becomes '7' in the filter. noe 3
                    ' selects the mode the picker runs in.
                    Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(18).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and  code_m='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString) & "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(22).Value.ToString) & "' and code_v='" & vabaste & "' ) "
                    Form_entakhab_hasab_vabaste11.ShowDialog()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same check as test_h_v_1 for the second account. It uses column 11 for the dependent code,
    ''' columns 25–29 for the parts that test_code_hasab_3 fills, and columns 30–31 for the groups.
    ''' </summary>
    Private Sub test_h_v_2()
        Dim dt As DataTable = New DataTable
        dt = objDbfunctions.FunQry(" select code_groh,code_zirgroh from ertabat_zirgroh_vabaste_show where code_v=" & Val(Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString)) & " and salmali=" & Trim(set_data.id_salmali.ToString) & " and code_g='" & Replace(Trim(DataGridView1.CurrentRow.Cells(25).Value.ToString), "'", "''") & "'and code_k='" & Replace(Trim(DataGridView1.CurrentRow.Cells(26).Value.ToString), "'", "''") & "'and code_m='" & Replace(Trim(DataGridView1.CurrentRow.Cells(27).Value.ToString), "'", "''") & "'and code_t='" & Replace(Trim(DataGridView1.CurrentRow.Cells(28).Value.ToString), "'", "''") & "'and code_t2='" & Replace(Trim(DataGridView1.CurrentRow.Cells(29).Value.ToString), "'", "''") & "'  and ertabat > 0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد وابسته تعریف نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            DataGridView1.CurrentRow.Cells(11).Value = ""
            DataGridView1.CurrentRow.Cells(30).Value = 0
            DataGridView1.CurrentRow.Cells(31).Value = 0
            m = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        Else
            ' As in test_h_v_1, the groups are written only while column 11 is the cell being
            ' edited and edite_vabste is True.
            If DataGridView1.CurrentCell.ColumnIndex = 11 And edite_vabste = True Then
                If dt.Rows.Count = 1 Then
                    DataGridView1.CurrentRow.Cells(30).Value = Val(dt.Rows(0).Item(0).ToString)
                    DataGridView1.CurrentRow.Cells(31).Value = Val(dt.Rows(0).Item(1).ToString)
                Else
                    ' The code is saved before the cell is cleared, so the picker can filter on
                    ' it.
                    Dim vabaste As Integer = Val(DataGridView1.CurrentRow.Cells(11).Value.ToString)
                    DataGridView1.CurrentRow.Cells(11).Value = ""
                    DataGridView1.CurrentRow.Cells(30).Value = 0
                    DataGridView1.CurrentRow.Cells(31).Value = 0
                    m = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    ' Unlike test_h_v_1, this path does not set the picker's noe before opening
                    ' it.
                    Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(25).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(26).Value.ToString) & "' and  code_m='" & Val(DataGridView1.CurrentRow.Cells(27).Value.ToString) & "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(28).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(29).Value.ToString) & "' and code_v='" & vabaste & "' ) "
                    Form_entakhab_hasab_vabaste11.ShowDialog()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' enter_moshkhat runs first. The highlight is then set back to light blue, which undoes the
    ''' white selection that test_code_hasab_3 sets when an account has no dependent relation.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Call enter_moshkhat()
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
    End Sub
End Class
