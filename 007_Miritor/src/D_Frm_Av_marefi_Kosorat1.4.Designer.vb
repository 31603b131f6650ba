Partial Class D_Frm_Av_marefi_Kosorat1
    Inherits System.Windows.Forms.Form

End Class
