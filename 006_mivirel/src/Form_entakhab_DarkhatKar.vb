Imports System.Data.SqlClient

''' <summary>
''' The work-request picker the handover minutes open with F1 on a line's request column
''' (Form_SoratjalaseTahvil): the lines of the year's registered work requests (view DarkastKar).
''' Enter or a double click takes the chosen line into the handover's current line: the request
''' and its line (code_gKh, rKh, salmaliKh), the service and its quantity.
''' </summary>
Public Class Form_entakhab_DarkhatKar
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}

    Public Sub New()
        Controls.Add(DataGridView1)
        Name = "Form_entakhab_DarkhatKar"
        Text = "انتخاب درخواست کار"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub Form_entakhab_DarkhatKar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim da As New SqlDataAdapter("SELECT code_g,r,code_k,name2,tadad,vahad,sharh,code_g_k,code_m_k,salmali FROM DarkastKar where salmali=@salmali and sabt=1 and r is not null order by code_g,r", Form_voroda.con)
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim dt As New DataTable
        da.Fill(dt)
        DataGridView1.DataSource = dt
    End Sub

    Private Sub entekhab()
        Dim satr As DataGridViewRow = DataGridView1.CurrentRow
        Dim khat As DataGridViewRow = Form_SoratjalaseTahvil.DataGridView1.CurrentRow
        If satr Is Nothing Or khat Is Nothing Then Exit Sub
        Dim cmd As New SqlCommand(" update SoratjalaseTahvil2 set code_gKh=@code_gKh,rKh=@rKh,salmaliKh=@salmaliKh,code_k=@code_k,code_g_k=@code_g_k,code_m_k=@code_m_k,tadad=@tadad where salmali=@salmali and code_a=@code_a and code_g=@code_g and noe='b' and r=@r", Form_voroda.con)
        For Each c As String In {"code_k", "code_g_k", "code_m_k", "tadad"}
            cmd.Parameters.AddWithValue("@" & c, Val(satr.Cells(c).Value & ""))
        Next
        cmd.Parameters.AddWithValue("@code_gKh", Val(satr.Cells("code_g").Value & ""))
        cmd.Parameters.AddWithValue("@rKh", Val(satr.Cells("r").Value & ""))
        cmd.Parameters.AddWithValue("@salmaliKh", Val(satr.Cells("salmali").Value & ""))
        cmd.Parameters.AddWithValue("@salmali", Val(Form_main.TextBox5.Text))
        cmd.Parameters.AddWithValue("@code_a", Val(Form_SoratjalaseTahvil.TextBox7.Text))
        cmd.Parameters.AddWithValue("@code_g", Val(Form_SoratjalaseTahvil.TextBox1.Text))
        cmd.Parameters.AddWithValue("@r", Val(khat.Cells(0).Value & ""))
        cmd.ExecuteNonQuery()
        Form_SoratjalaseTahvil.db_show()
        Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entekhab()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : entekhab()
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
