' Controls that G_Frm_M_gozaresh_Hogog_M3's designer code creates or its Handles clauses name, declared nowhere else.
Partial Public Class G_Frm_M_gozaresh_Hogog_M3
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
End Class
