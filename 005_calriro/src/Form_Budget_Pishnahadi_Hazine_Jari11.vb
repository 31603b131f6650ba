''' <summary>
''' Form_Budget_Pishnahadi_Hazine_Jari11: the proposed current-expense budget the accounting window
''' opens for the kinds and years the 1399 format does not name (a company, NoeMali 2, or a year
''' before it): the same job on the same table (budje_pishnahadi_hazinejari) as
''' Form_Budget_Pishnahadi_Hazine_Jari99, so it is that form.
''' </summary>
Public Class Form_Budget_Pishnahadi_Hazine_Jari11
    Inherits Form_Budget_Pishnahadi_Hazine_Jari99

    Public Sub New()
        Name = "Form_Budget_Pishnahadi_Hazine_Jari11"
    End Sub
End Class
