Partial Class Form_search_sanad_kol
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public noe As String = "0"
End Class
