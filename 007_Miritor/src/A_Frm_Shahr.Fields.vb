' The container the designer code of A_Frm_Shahr fills, declared nowhere else.
Partial Public Class A_Frm_Shahr
    Private components As System.ComponentModel.IContainer
End Class
