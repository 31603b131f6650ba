''' <summary>
''' The list of uploads: which councils sent their accounts to the consolidated data (Ersal), with
''' the council's name and the date and year of each upload.
''' </summary>
Public Class Frm_EntakhabGozareshErsali
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}

    Public Sub New()
        Text = "لیست ارسال ها"
        RightToLeft = RightToLeft.Yes
        Size = New Size(800, 500)
        KeyPreview = True
        Controls.Add(DataGridView1)
    End Sub

    Private Sub Frm_EntakhabGozareshErsali_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        DataGridView1.DataSource = objDbfunctions.FunQry("select e.code_dy, d.name_dy, e.DateErsal, e.SalErsal from Ersal as e left join CalriRoRADSys.dbo.dehyari as d on d.code_dy = e.code_dy order by e.DateErsal desc", ClsFunction.DataType.DataTable)
    End Sub

    Private Sub Frm_EntakhabGozareshErsali_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
