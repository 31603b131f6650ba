Partial Class Form_Budget_Tafrig
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public code_g As String = ""
    Public code_k As String = ""
    Public code_m As String = ""
    Public code_t As String = ""
    Public code_t2 As String = ""
    Public MazadInBodje As String = ""
    Public MazadInBodjeM As String = ""
    Public sal As String = ""
End Class
