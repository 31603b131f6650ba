Imports System.Data.SqlClient

''' <summary>Chooses the fiscal year the reports read (set_data.id_salmali) from sal_mali.</summary>
Public Class Form_entakhab_salmali
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox1 As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents ButtonX1 As New Button With {.Dock = DockStyle.Bottom, .Text = "تایید"}

    Public Sub New()
        Text = "انتخاب سال مالی"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterParent
        Size = New Size(300, 120)
        KeyPreview = True
        Controls.Add(ComboBox1)
        Controls.Add(ButtonX1)
        AcceptButton = ButtonX1
    End Sub

    Private Sub Form_entakhab_salmali_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim dt As DataTable = objDbfunctions.FunQry("select distinct code from sal_mali order by code", ClsFunction.DataType.DataTable)
        ComboBox1.Items.Clear()
        For Each r As DataRow In dt.Rows
            ComboBox1.Items.Add(Trim(r(0).ToString))
        Next
        ComboBox1.SelectedItem = Trim(set_data.id_salmali & "")
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX1.Click
        If ComboBox1.SelectedItem IsNot Nothing Then set_data.id_salmali = ComboBox1.SelectedItem.ToString
        Close()
    End Sub

    Private Sub Form_entakhab_salmali_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
