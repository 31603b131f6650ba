Imports System.Data.SqlClient

''' <summary>
''' The related-account picker the asset receipt opens with F1 on a line's related-account columns
''' (vouchers posted with related parties): the year's related parties of the accounting database
''' (ertabat_zirgroh_vabaste_show) that the caller's condition (shart: the account's codes) leaves.
''' Enter or a double click hands the chosen one back in set_data (code_v, name_v, code_v1 its
''' group, code_v2 its sub-group).
''' </summary>
Public Class Form_entakhab_hasab_vabaste11
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}

    Public Sub New()
        Controls.Add(DataGridView1)
        Name = "Form_entakhab_hasab_vabaste11"
        Text = "انتخاب حساب وابسته"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub Form_entakhab_hasab_vabaste11_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        DataGridView1.DataSource = objDbfunctions.FunQryAsli("select code_v,name_m,code_groh,code_zirgroh from ertabat_zirgroh_vabaste_show where ertabat > 0 and salmali=" & Val(set_data.id_salmali) & " " & shart & " order by code_groh,code_zirgroh", ClsFunction.DataType.DataTable)
    End Sub

    Private Sub entekhab()
        Dim r As DataGridViewRow = DataGridView1.CurrentRow
        If r Is Nothing Then Exit Sub
        set_data.code_v = Trim(r.Cells(0).Value & "")
        set_data.name_v = Trim(r.Cells(1).Value & "")
        set_data.code_v1 = Val(r.Cells(2).Value & "")
        set_data.code_v2 = Val(r.Cells(3).Value & "")
        Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entekhab()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : entekhab()
    End Sub
End Class
