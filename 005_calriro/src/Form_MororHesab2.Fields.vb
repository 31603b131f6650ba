Partial Class Form_MororHesab2
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Friend WithEvents c2 As New ComboBox
End Class
