Partial Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
End Class
