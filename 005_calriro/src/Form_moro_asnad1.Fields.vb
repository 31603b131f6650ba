Partial Class Form_moro_asnad1
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public bar As String = ""
End Class
