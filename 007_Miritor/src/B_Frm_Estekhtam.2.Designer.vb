Imports calriro.Class_Main

Partial Class B_Frm_Estekhtam
    Inherits System.Windows.Forms.Form

    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx

    Friend WithEvents TextBox2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents deleteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TextBox3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents editToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Co2 As combobox_fensaro.combobox_fensaro
    Friend WithEvents Co1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t15 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t14 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t13 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t11 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t10 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t8 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t7 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t21 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t18 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t12 As fensaro.TextboxX_fensaroAll
    Friend WithEvents c3 As CheckBx.CheckBx
    Friend WithEvents c1 As CheckBx.CheckBx
    Friend WithEvents c4 As CheckBx.CheckBx
    Friend WithEvents c5 As CheckBx.CheckBx
End Class
