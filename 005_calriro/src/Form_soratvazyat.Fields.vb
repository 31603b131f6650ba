Partial Class Form_soratvazyat
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public bastab_hasab As String = ""
End Class
