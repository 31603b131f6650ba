Partial Class Form_gozarsh_anbar
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Friend WithEvents t25 As New TextBox
End Class
