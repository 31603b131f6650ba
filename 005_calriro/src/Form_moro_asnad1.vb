''' <summary>
''' Form_moro_asnad1: the review of the year's vouchers (مرور اسناد), as SelbeTo's Form_moro_asnad:
''' the list db_show fills under Form_filter_asnad1's conditions (all vouchers until the filter is
''' used), the filter, and a voucher opened in the voucher window from its row (TextBox1 set before
''' it shows, which keeps the voucher while this window is visible, and refreshes the list on
''' closing through bar).
''' </summary>
Public Class Form_moro_asnad1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonShow As Button
    Friend WithEvents ButtonFilter As Button
    Friend WithEvents ButtonBack As Button

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        ButtonShow = FormParts.Btn(row, "ButtonShow", "نمایش سند")
        ButtonFilter = FormParts.Btn(row, "ButtonFilter", "فیلتر")
        ButtonBack = FormParts.Btn(row, "ButtonBack", "بازگشت")
        Name = "Form_moro_asnad1"
        Text = "مرور اسناد"
    End Sub

    Private Sub Form_moro_asnad1_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        db_show()
        GridAsnad.BringToFront()
    End Sub

    Private Sub ButtonFilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonFilter.Click
        Form_filter_asnad1.ShowDialog()
    End Sub

    Private Sub ButtonBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonBack.Click
        Close()
    End Sub

    Private Sub ButtonShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonShow.Click, GridAsnad.CellDoubleClick
        Dim code_s As String = FormParts.Cell(GridAsnad, "code_s")
        If code_s = "" Then Exit Sub
        Form_sanad_ha1a.TextBox1.Text = CInt(Val(code_s)).ToString
        Form_sanad_ha1a.ShowDialog()
    End Sub
End Class
