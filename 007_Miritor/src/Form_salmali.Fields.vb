' The container the designer code of Form_salmali fills, declared nowhere else.
Partial Public Class Form_salmali
    Private components As System.ComponentModel.IContainer
End Class
