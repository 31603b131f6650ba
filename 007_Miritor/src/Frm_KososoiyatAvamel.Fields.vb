' The container the designer code of Frm_KososoiyatAvamel fills, declared nowhere else.
Partial Public Class Frm_KososoiyatAvamel
    Private components As System.ComponentModel.IContainer
End Class
