' The container the designer code of G_Frm_M_gozaresh_Hogog3 fills, declared nowhere else.
Partial Public Class G_Frm_M_gozaresh_Hogog3
    Private components As System.ComponentModel.IContainer
End Class
