''' <summary>
''' Form_Motamem_Budge: the budget supplement (ثبت متمم بودجه). It edits the same approved amounts of
''' boje_kol (mab_m) as Form_Sabte_Budge, so it is that form under its own title.
''' </summary>
Public Class Form_Motamem_Budge
    Inherits Form_Sabte_Budge

    Public Sub New()
        Name = "Form_Motamem_Budge"
        Text = "ثبت متمم بودجه"
    End Sub
End Class
