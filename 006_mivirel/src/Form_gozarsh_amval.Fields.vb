Partial Class Form_gozarsh_amval
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public code_dy As String = ""
    Public name_shercat As String = ""
    Public NoeMali As String = ""
End Class
