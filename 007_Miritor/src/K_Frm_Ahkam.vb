''' <summary>
''' Opens the personnel form modally from a button, then disposes it once closed.
''' </summary>
Public Class K_Frm_Ahkam

    Private Sub K_Frm_Ahkam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        My.Forms.K_Frm_AhkamPersonel.ShowDialog()
        ' Disposing the default instance makes the next click open a new form.
        My.Forms.K_Frm_AhkamPersonel.Dispose()
    End Sub

End Class
