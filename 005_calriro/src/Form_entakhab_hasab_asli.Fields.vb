Partial Class Form_entakhab_hasab_asli
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public code As String = ""
    Public id_chek As String = ""
    Public id_r As String = ""
    Public mab_chek As String = ""
    Public name_form As String = ""
    Public noe As Integer
    Public noe_form As String = ""
End Class
