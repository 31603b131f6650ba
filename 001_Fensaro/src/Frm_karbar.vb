''' <summary>
''' The user list the user-code boxes open with F1 (Frm_K_User, Frm_takheir_ramze_karbar): picking
''' a user (double click or Enter) writes its code into the calling form's TextBox1 and closes.
''' </summary>
Public Class Frm_karbar
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As New DataGridView
    Private caller As Form

    Public Sub New()
        Text = "کاربران"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(420, 360)
        KeyPreview = True
        DataGridView1.Dock = DockStyle.Fill
        DataGridView1.ReadOnly = True
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.MultiSelect = False
        Controls.Add(DataGridView1)
    End Sub

    Private Sub Frm_karbar_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        caller = Form.ActiveForm
        DataGridView1.DataSource = objDbfunctions.FunQry_Sys(" select code as [کد], name as [نام] from User_Sys order by code ", ClsFunction.DataType.DataTable)
    End Sub

    Private Sub Pick()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        If caller IsNot Nothing AndAlso caller IsNot Me Then
            Dim found() As Control = caller.Controls.Find("TextBox1", True)
            If found.Length > 0 Then found(0).Text = DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim
        End If
        Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Pick()
    End Sub

    Private Sub Frm_karbar_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Pick()
        End If
    End Sub
End Class
