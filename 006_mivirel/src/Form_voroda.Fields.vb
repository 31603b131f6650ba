Partial Class Form_voroda
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public DatabaseNameAnbar As String = ""
End Class
