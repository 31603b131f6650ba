Partial Class Form_Daftare_Kol11
    Inherits System.Windows.Forms.Form

End Class
