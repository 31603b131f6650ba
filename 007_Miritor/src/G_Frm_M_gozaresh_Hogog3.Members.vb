Imports System.Data.SqlClient

''' <summary>
''' The annual list's choices (sidebar "لیست سالیانه"), read by G_Frm_M_gozaresh_Hogog_M3: from year
''' t1 month c1 to year t2 month c2, employment type te1 (F1); the staff of the organisation in
''' DataGridView1 (search t3/t4), the chosen ones in DataGridView2 (search t7/t8), moved with
''' ButtonX2-5. "نمایش" (F9) shows the list; the two Excel buttons export it.
''' </summary>
Partial Public Class G_Frm_M_gozaresh_Hogog3

    Private staff As New DataTable
    Private chosen As New DataTable

    Private Sub G_Frm_M_gozaresh_Hogog3_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim dt As DataTable = objDbfunctions.FunQry(" select max(id) from p_M_Mohasebe_Hogog_gozaresh ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then id = Val(dt.Rows(0).Item(0).ToString) + 1
        Dim year As String = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        t1.Text = year
        t2.Text = year
        If c1.Items.Count > 0 Then c1.SelectedIndex = 0
        If c2.Items.Count > 0 Then c2.SelectedIndex = c2.Items.Count - 1
        Dim cmd As New SqlCommand("select code_p, name_p + ' ' + family_p as name_k from p_etlate_persnel where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy order by code_p", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        staff = New DataTable
        Try
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(staff)
        Catch ex As Exception
        End Try
        chosen = staff.Clone
        DataGridView1.DataSource = staff
        DataGridView2.DataSource = chosen
        Count()
        t1.Focus()
    End Sub

    Private Sub Count()
        t5.Text = DataGridView1.Rows.Count.ToString
        t6.Text = DataGridView2.Rows.Count.ToString
    End Sub

    Private Shared Sub Move(ByVal source As DataTable, ByVal target As DataTable, ByVal rows As IEnumerable(Of DataRow))
        For Each r As DataRow In rows.ToList
            target.ImportRow(r)
            source.Rows.Remove(r)
        Next
    End Sub

    Private Function CurrentRows(ByVal grid As DataGridView) As List(Of DataRow)
        Dim list As New List(Of DataRow)
        For Each r As DataGridViewRow In grid.SelectedRows
            If r.DataBoundItem IsNot Nothing Then list.Add(DirectCast(r.DataBoundItem, DataRowView).Row)
        Next
        If list.Count = 0 AndAlso grid.CurrentRow IsNot Nothing AndAlso grid.CurrentRow.DataBoundItem IsNot Nothing Then list.Add(DirectCast(grid.CurrentRow.DataBoundItem, DataRowView).Row)
        Return list
    End Function

    Private Sub ButtonX2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX2.Click
        Move(staff, chosen, CurrentRows(DataGridView1)) : Count()
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX3.Click
        Move(staff, chosen, staff.Rows.Cast(Of DataRow)) : Count()
    End Sub

    Private Sub ButtonX4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX4.Click
        Move(chosen, staff, CurrentRows(DataGridView2)) : Count()
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX5.Click
        Move(chosen, staff, chosen.Rows.Cast(Of DataRow)) : Count()
    End Sub

    Private Shared Sub Filter(ByVal dt As DataTable, ByVal code As String, ByVal name As String)
        Dim parts As New List(Of String)
        If Trim(code) <> "" Then parts.Add("code_p like '%" & code.Replace("'", "''").Replace("[", "[[]") & "%'")
        If Trim(name) <> "" Then parts.Add("name_k like '%" & name.Replace("'", "''").Replace("[", "[[]") & "%'")
        dt.DefaultView.RowFilter = String.Join(" and ", parts.ToArray)
    End Sub

    Private Sub t3_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles t3.TextChanged, t4.TextChanged
        Filter(staff, t3.Text, t4.Text)
    End Sub

    Private Sub t7_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles t7.TextChanged, t8.TextChanged
        Filter(chosen, t7.Text, t8.Text)
    End Sub

    Private Sub te1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te1.KeyDown
        If e.KeyCode = Keys.F1 Then
            F1_Frm_estekhdam1.frm_name = "G_Frm_M_gozaresh_Hogog1"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
        End If
    End Sub

    Private Sub G_Frm_M_gozaresh_Hogog3_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.F9 Then ShowList()
    End Sub

    Private Function ShowList() As Boolean
        If Len(Trim(t1.Text)) < 4 Or Len(Trim(t2.Text)) < 4 Then
            Pmsgbox.ShowMessage(1, "لطفا سال را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        If DataGridView2.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا پرسنل مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        G_Frm_M_gozaresh_Hogog_M3.ShowDialog()
        Return True
    End Function

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        ShowList()
        G_Frm_M_gozaresh_Hogog_M3.Dispose()
    End Sub

    ''' <summary>"اکسل حسابرس": the list shown, then to Excel as it stands.</summary>
    Private Sub ButtonX1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX1.Click, ButtonX12.Click, ToolStripButton2.Click
        If ShowList() Then ClsFunction.ExportToExceldgolde(G_Frm_M_gozaresh_Hogog_M3.DataGridView1)
        G_Frm_M_gozaresh_Hogog_M3.Dispose()
    End Sub
End Class
