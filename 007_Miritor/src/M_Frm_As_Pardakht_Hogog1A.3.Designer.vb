Partial Class M_Frm_As_Pardakht_Hogog1A
    Inherits System.Windows.Forms.Form

End Class
