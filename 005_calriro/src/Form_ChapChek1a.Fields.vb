Partial Class Form_ChapChek1a
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public h_date As String = ""
End Class
