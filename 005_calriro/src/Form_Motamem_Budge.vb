''' <summary>
''' Form_Motamem_Budge: the budget supplement (ثبت متمم بودجه): Form_Sabte_Budge under its own title,
''' its amounts typed into the supplement's mab_af, which boje_kol's sum_mande adds to the approved mab_m.
''' </summary>
Public Class Form_Motamem_Budge
    Inherits Form_Sabte_Budge

    Public Sub New()
        Name = "Form_Motamem_Budge"
        Text = "ثبت متمم بودجه"
        mablag = "mab_af"
    End Sub
End Class
