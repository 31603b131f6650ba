Imports System.Data.SqlClient

''' <summary>
''' The account picker for one council (modPublic code_a..code_dy, set by the caller): the
''' accounts of the fiscal year that are common (CodeDy '00') or the council's own; Enter or a
''' double click puts the chosen one in Frm_GozareshTajmi's t1 (code) and t2 (name) and its codes
''' in code_g..code_t2.
''' </summary>
Public Class Form_entakhab_hasab1a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox2 As New TextBox With {.Dock = DockStyle.Top}
    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    Private dtab As New DataTable

    Public Sub New()
        Text = "انتخاب حساب"
        RightToLeft = RightToLeft.Yes
        Size = New Size(700, 500)
        KeyPreview = True
        Controls.Add(DataGridView1)
        Controls.Add(TextBox2)
    End Sub

    Private Sub Form_entakhab_hasab1a_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        dtab = New DataTable
        Using cmd As New SqlCommand("select distinct ltrim(rtrim(CodeH)) as CodeH, ltrim(rtrim(Name)) as Name, CodeG, CodeK, CodeM, CodeT1, CodeT2 from Coding " & _
                "where salmali = @salmali and (CodeDy = '00' or CodeDy = @code_dy) order by CodeG, CodeK, CodeM, CodeT1, CodeT2", set_data.con)
            cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
            cmd.Parameters.AddWithValue("@code_dy", code_dy)
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dtab)
            End Using
        End Using
        DataGridView1.DataSource = dtab
        TextBox2.Focus()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox2.TextChanged
        dtab.DefaultView.RowFilter = "Name like '%" & Replace(Replace(Replace(TextBox2.Text, "'", "''"), "[", "[[]"), "%", "[%]") & "%'"
    End Sub

    Private Sub entakab()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim c As DataGridViewCellCollection = DataGridView1.CurrentRow.Cells
        Frm_GozareshTajmi.t1.Text = Trim(c(0).Value.ToString)
        Frm_GozareshTajmi.t2.Text = Trim(c(1).Value.ToString)
        Frm_GozareshTajmi.code_g = CInt(Val(c(2).Value.ToString))
        Frm_GozareshTajmi.code_k = CInt(Val(c(3).Value.ToString))
        Frm_GozareshTajmi.code_m = CInt(Val(c(4).Value.ToString))
        Frm_GozareshTajmi.code_t = CInt(Val(c(5).Value.ToString))
        Frm_GozareshTajmi.code_t2 = CInt(Val(c(6).Value.ToString))
        Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakab()
    End Sub

    Private Sub Form_entakhab_hasab1a_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.Enter Then e.Handled = True : entakab()
        If e.KeyCode = Keys.Down AndAlso TextBox2.Focused Then DataGridView1.Focus()
    End Sub
End Class
