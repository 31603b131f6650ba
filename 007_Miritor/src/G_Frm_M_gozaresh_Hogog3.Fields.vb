' The container the designer code of G_Frm_M_gozaresh_Hogog3 fills, declared nowhere else.
Partial Public Class G_Frm_M_gozaresh_Hogog3
    Private components As System.ComponentModel.IContainer
    ''' <summary>Key of this screen's temporary report rows (p_M_Mohasebe_Hogog_gozaresh).</summary>
    Dim id As Double = 0
End Class
