Partial Class Form_filter_chek_sh4a
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public entkhab As String = ""
End Class
