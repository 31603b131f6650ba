Partial Class Form_DarkhastKharid1
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public code_a As Integer
    Public code_b As Integer
    Public code_da As Integer
    Public code_dy As Integer
    Public code_h As String = ""
    Public code_m1 As String = ""
    Public code_m2 As String = ""
    Public code_m3 As String = ""
    Public code_sh As Integer
    Public code_v As String = ""
    Public id_salmali As String = ""
    Public name_h As String = ""
    Public name_v As String = ""
End Class
