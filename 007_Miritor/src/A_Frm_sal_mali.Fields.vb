' The container the designer code of A_Frm_sal_mali fills, declared nowhere else.
Partial Public Class A_Frm_sal_mali
    Private components As System.ComponentModel.IContainer
End Class
