Partial Class Form_filter_RizDaramad
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public Noe As String = ""
End Class
