Partial Class Form_entakhab_hasab_pardakht
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public s3 As String = ""
    Public s4 As String = ""
    ' Extra condition (" and code_g=...") the calling form sets on the accounts to list.
    Public NoeShart As String = ""
End Class
