''' <summary>
''' A window whose three buttons each open one other form as a modal dialog, so each click handler
''' waits until that dialog closes before returning.
''' </summary>
Public Class Form_Tarife_Shenavar


    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Form_Entekhabe_Hesab.ShowDialog()
    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        Form_tarif_hasab_Ertebat_Vabaste.ShowDialog()
    End Sub

    Private Sub ButtonX23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX23.Click
        Form_tarif_hasab_Ertebat_Poroje.ShowDialog()
    End Sub
End Class
