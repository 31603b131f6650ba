Partial Class Form_gozarsh_anbar
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public t25 As String = ""
End Class
