' Loads the person records of the subgroup selected on Form_tarif_hasab_Vabaste into a grid when
' the dialog opens. The subgroup is TextBox1 and the group is TextBoxX8, limited to the current
' year and code_da/code_dy scope. Sort and filter state is cleared both before and after binding.
Imports calriro.clsfunctionDB
Partial Public Class Form_tarif_hasab_VabasteAfrad
    Private Sub Form_tarif_hasab_VabasteAfrad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Rdo As New DataTable
        ' Val turns non-numeric text into 0, so an empty box matches only rows coded 0. Rows come
        ' back in R order.
        Rdo = objDbfunctions.FunQry("select * from zirgroh_vabasteashgas where  code_m=" & Val(Form_tarif_hasab_Vabaste.TextBox1.Text) & " and  code_groh=" & Val(Form_tarif_hasab_Vabaste.TextBoxX8.Text) & " and salmali=" & Trim(set_data.id_salmali.ToString) & " and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' order by R ", ClsFunction.DataType.DataTable)
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            DataGridView1.FilterRow.Cells(0).Value = ""
            DataGridView1.FilterRow.Cells(1).Value = ""
        Catch ex As Exception

        End Try
        Try
            ' If unbinding fails, loading stops and the old binding stays in place.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        DataGridView1.DataSource = Rdo
        DataGridView1.RootTable.Columns(0).DataMember = "DateSabt"
        DataGridView1.RootTable.Columns(1).DataMember = "name_m"
        Try
            ' Focuses the grid on the name column. Errors here are ignored.
            DataGridView1.Focus()
            DataGridView1.Row = -2

            DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(1)
        Catch ex As Exception

        End Try
        ' Clearing the sort keys again keeps the query's R order after binding.
        DataGridView1.RootTable.SortKeys.Clear()
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            DataGridView1.FilterRow.Cells(0).Value = ""
            DataGridView1.FilterRow.Cells(1).Value = ""
        Catch ex As Exception

        End Try

    End Sub
End Class
