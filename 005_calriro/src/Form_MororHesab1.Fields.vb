Partial Class Form_MororHesab1
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public ShartZirk As String = ""
End Class
