Partial Class Form_tarif_karbar_a
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public Translate As String = ""
End Class
