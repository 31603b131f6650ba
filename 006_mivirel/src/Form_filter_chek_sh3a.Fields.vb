Partial Class Form_filter_chek_sh3a
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public entkhab As String = ""
End Class
