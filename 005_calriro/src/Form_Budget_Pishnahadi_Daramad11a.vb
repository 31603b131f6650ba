''' <summary>
''' Form_Budget_Pishnahadi_Daramad11a: the proposed revenue budget the accounting window opens for
''' the kinds and years the 1399 format does not name (a company, NoeMali 2, or a year before it):
''' the same job on the same table (budje_pishnahadi_daramad) as Form_Budget_Pishnahadi_Daramad99,
''' whose routines already read the kind (no import of the yearly workbooks for the kinds they do
''' not name), so it is that form.
''' </summary>
Public Class Form_Budget_Pishnahadi_Daramad11a
    Inherits Form_Budget_Pishnahadi_Daramad99

    Public Sub New()
        Name = "Form_Budget_Pishnahadi_Daramad11a"
    End Sub
End Class
