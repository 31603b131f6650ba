Partial Class Form_Ep_Taviz_Cod_V2
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public code_insert As String = ""
    Public code_update As String = ""
    Public ga1 As String = ""
    Public ga2 As String = ""
    Public ka1 As String = ""
    Public ka2 As String = ""
    Public ma1 As String = ""
    Public ma2 As String = ""
    Public ta11 As String = ""
    Public ta12 As String = ""
    Public ta21 As String = ""
    Public ta22 As String = ""
    Public va11 As String = ""
    Public va12 As String = ""
    Public va21 As String = ""
    Public va22 As String = ""
End Class
