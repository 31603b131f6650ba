Partial Class Form_daryaft_a
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public j As String = ""
    Public k As String = ""
End Class
