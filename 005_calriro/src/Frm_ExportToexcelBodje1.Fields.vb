Partial Class Frm_ExportToexcelBodje1
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Friend WithEvents R10 As New RadioButton
    Friend WithEvents R11 As New RadioButton
    Friend WithEvents R12 As New RadioButton
    Friend WithEvents R9 As New RadioButton
    Public MazadInBodje As String = ""
    Public MazadInBodjeM As Boolean
End Class
