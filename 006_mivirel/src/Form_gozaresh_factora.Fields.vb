Partial Class Form_gozaresh_factora
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public anbar As Integer
    Public code_m As Integer
    Public groh As String = ""
    Public s As String = ""
    Public s1 As String = ""
    Public s2 As String = ""
    Public s4 As String = ""
    Public s5 As String = ""
    Public s6 As String = ""
    Public s7 As String = ""
End Class
