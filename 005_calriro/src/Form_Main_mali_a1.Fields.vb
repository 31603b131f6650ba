Partial Class Form_Main_mali_a1
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public ClassGetDateServer As String = ""
    Public JsonConvert As String = ""
    Public Miritor As String = ""
    Public shorab As String = ""
End Class
