Partial Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX26 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX21 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX27 As fensaro.TextboxX_fensaroAll
    Friend WithEvents editToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelX27 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CheckBox1 As CheckBx.CheckBx
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents TabItem4 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel5 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem5 As DevComponents.DotNetBar.TabItem
    Friend WithEvents LabelX35 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents GroupPanel7 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX33 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX34 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridView5 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextboxX_fensaroAll2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextboxX_fensaroAll6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll8 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll7 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll10 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll9 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll11 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll13 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll12 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll14 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll16 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll15 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll17 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll20 As fensaro.TextboxX_fensaroAll
End Class
