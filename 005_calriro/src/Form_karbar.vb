Option Compare Text
''' <summary>
''' Form_karbar: the accounting module's users (Vorod_mali in the system database: code, name), from
''' which F1 in the user-activity report (Form_amalkard_karbar) picks one into its TextBox1 (code)
''' and TextBox2 (name).
''' </summary>
Public Class Form_karbar
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonSelect As Button
    Friend WithEvents DataGridView1 As DataGridView

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        ButtonSelect = FormParts.Btn(row, "ButtonSelect", "انتخاب")
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        Name = "Form_karbar"
        Text = "انتخاب کاربر"
        ClientSize = New Size(420, 400)
    End Sub

    Private Sub Form_karbar_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        FormParts.Show(DataGridView1, objDbfunctions.FunQry_sys("select code, name from Vorod_mali order by code", ClsFunction.DataType.DataTable), "کد", "نام کاربر")
    End Sub

    Private Sub entakhab()
        If FormParts.Cell(DataGridView1, "code") = "" Then Exit Sub
        Form_amalkard_karbar.TextBox1.Text = FormParts.Cell(DataGridView1, "code")
        Form_amalkard_karbar.TextBox2.Text = FormParts.Cell(DataGridView1, "name")
        Close()
    End Sub

    Private Sub ButtonSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSelect.Click
        entakhab()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakhab()
    End Sub
End Class
