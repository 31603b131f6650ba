Partial Class Form_MororHesab2
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public c2 As String = ""
End Class
