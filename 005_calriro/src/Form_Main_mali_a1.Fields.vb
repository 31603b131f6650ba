Partial Class Form_Main_mali_a1
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public shorab As String = ""
End Class
