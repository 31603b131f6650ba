Partial Class Form_salmalia
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public ShamsiToMiladi As String = ""
End Class
