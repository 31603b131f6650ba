Partial Class Form_search_sanad
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public code_g1 As String = ""
    Public code_g2 As String = ""
    Public code_k1 As String = ""
    Public code_k2 As String = ""
    Public code_m1 As String = ""
    Public code_m2 As String = ""
    Public code_t1 As String = ""
    Public code_t12 As String = ""
    Public code_t2 As String = ""
    Public code_t22 As String = ""
    Public noe As String = "0"
End Class
