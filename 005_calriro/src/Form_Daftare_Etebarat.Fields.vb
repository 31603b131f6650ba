Partial Class Form_Daftare_Etebarat
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public noe As Integer
End Class
