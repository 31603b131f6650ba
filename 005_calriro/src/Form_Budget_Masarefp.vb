''' <summary>
''' Form_Budget_Masarefp: the proposed (پیشنهادی) multi-year commitments. Form_Budget_Masaref2 does that
''' job when its noe_form is "Budget_Pishnahadi" (the menu sets the other modes), so it is that form in
''' that mode.
''' </summary>
Public Class Form_Budget_Masarefp
    Inherits Form_Budget_Masaref2

    Public Sub New()
        noe_form = "Budget_Pishnahadi"
    End Sub
End Class
