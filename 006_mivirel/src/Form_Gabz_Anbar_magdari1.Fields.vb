Partial Class Form_Gabz_Anbar_magdari1
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Friend WithEvents TextBox8 As New TextBox
End Class
