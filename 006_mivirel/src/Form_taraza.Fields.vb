Partial Class Form_taraza
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public code As String = ""
End Class
