Partial Class Frm_ExportToexcelBodje1
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public MazadInBodje As String = ""
    Public MazadInBodjeM As Boolean
    Public R10 As String = ""
    Public R11 As String = ""
    Public R12 As String = ""
    Public R9 As String = ""
End Class
