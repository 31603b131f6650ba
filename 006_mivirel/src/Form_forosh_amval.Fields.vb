Partial Class Form_forosh_amval
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public code_dy As String = ""
End Class
