' Gives the form keyboard shortcuts: Escape closes it and F6 calls print, each key checked
' separately on every KeyDown.
Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form

    Private Sub Form_M_Mohasebe_Hogog_M_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub
End Class
