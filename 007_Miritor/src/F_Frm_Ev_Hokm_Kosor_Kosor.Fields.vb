' Controls that F_Frm_Ev_Hokm_Kosor_Kosor's designer code creates or its Handles clauses name, declared nowhere else.
Partial Public Class F_Frm_Ev_Hokm_Kosor_Kosor
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents t2 As fensaro.TextboxX_fensaroAll
End Class
