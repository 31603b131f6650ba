Partial Class Form_sorataglam2
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public formatDarkhastKharid As String = ""
End Class
