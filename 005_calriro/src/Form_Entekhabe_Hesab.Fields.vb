Partial Class Form_Entekhabe_Hesab
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Friend WithEvents DataGridView1 As New Janus.Windows.GridEX.GridEX
End Class
