Partial Class Form_search_sanad_kol_a
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Friend WithEvents TextBox14 As New TextBox
End Class
