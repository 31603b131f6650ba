Partial Class Form_tarif_hasab_Vabaste
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public entakhab_groh As Boolean
    Public entakhab_groh1 As Boolean
    Public entakhab_groh2 As Boolean
    Public entakhab_groh3 As Boolean
    Public s1 As String = ""
    Public satentekhabi As Integer
End Class
