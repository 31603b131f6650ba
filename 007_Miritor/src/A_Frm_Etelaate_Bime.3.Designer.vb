Partial Class A_Frm_Etelaate_Bime
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBoxX15 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX16 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX17 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX9 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX10 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX12 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX13 As fensaro.TextboxX_fensaroAll
    Friend WithEvents DataGridView5 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents t1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX29 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BindingNavigator2 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents saveToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents editToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents deleteToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents newToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigator3 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents saveToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents editToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents deleteToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents newToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton23 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TextboxX_fensaroAll6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll9 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll13 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll12 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll11 As fensaro.TextboxX_fensaroAll
End Class
