Imports System.Data.SqlClient

Partial Public Class Frm_ListMostariyan

    ''' <summary>
    ''' Lists the vendor's customers (Table_MoshtariyanShow(), as the start reads them) in the grid:
    ''' all, the active (GFaal 0) or the inactive (GFaal 1) ones as ComboBox1 says.
    ''' </summary>
    Private Sub db_m_show()
        Dim str As String = ""
        If ComboBox1.SelectedIndex = 1 Then str = " where GFaal='0' "
        If ComboBox1.SelectedIndex = 2 Then str = " where GFaal='1' "
        Dim dt As New DataTable
        Try
            Dim sda As New SqlDataAdapter("select * from Table_MoshtariyanShow() as a " & str & " order by Id ", cone)
            sda.Fill(dt)
        Catch ex As Exception
        End Try
        DataGridView1.DataSource = dt
    End Sub
End Class
