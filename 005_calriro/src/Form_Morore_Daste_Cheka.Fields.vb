Partial Class Form_Morore_Daste_Cheka
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public entakhab_dasta_chek As String = ""
End Class
