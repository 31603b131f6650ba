''' <summary>
''' The address of a related party (account of Form_tarif_hasab_Vabaste): province t1, city t2,
''' postcode t3, telephone t4, e-mail t5, fax t6, contact number t7, address t8. The account form
''' saves what is typed here.
''' </summary>
Public Class Form_Address
    Inherits System.Windows.Forms.Form

    Friend WithEvents t1 As New TextBox
    Friend WithEvents t2 As New TextBox
    Friend WithEvents t3 As New TextBox
    Friend WithEvents t4 As New TextBox
    Friend WithEvents t5 As New TextBox
    Friend WithEvents t6 As New TextBox
    Friend WithEvents t7 As New TextBox
    Friend WithEvents t8 As New TextBox
    Friend WithEvents OkButton As New Button

    Public Sub New()
        Text = "آدرس"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(440, 300)
        Dim y As Integer = 10
        For Each pair As Object() In New Object()() {New Object() {"استان", t1}, New Object() {"شهر", t2}, New Object() {"کد پستی", t3}, New Object() {"تلفن", t4}, _
                New Object() {"پست الکترونیک", t5}, New Object() {"فاکس", t6}, New Object() {"شماره تماس", t7}, New Object() {"آدرس", t8}}
            Dim l As New Label
            l.Text = CStr(pair(0))
            l.SetBounds(320, y + 3, 110, 20)
            DirectCast(pair(1), Control).SetBounds(20, y, 290, 22)
            Controls.Add(l)
            Controls.Add(DirectCast(pair(1), Control))
            y += 30
        Next
        OkButton.Text = "تائید"
        OkButton.SetBounds(20, y + 5, 100, 26)
        Controls.Add(OkButton)
        AcceptButton = OkButton
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        Close()
    End Sub
End Class
