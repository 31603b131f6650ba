Partial Class C_Frm_Ep_Bime
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TabControl2 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents deleteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox15 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem3 As DevComponents.DotNetBar.TabItem
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBoxX9 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX12 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX14 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX26 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBox1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents LabelX27 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBox2 As combobox_fensaro.combobox_fensaro
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX18 As fensaro.TextboxX_fensaroAll
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox500 As CheckBx.CheckBx
    Friend WithEvents CheckBox50 As CheckBx.CheckBx
    Friend WithEvents CheckBox5 As CheckBx.CheckBx
    Friend WithEvents CheckBox4 As CheckBx.CheckBx
    Friend WithEvents editToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBoxX20 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX21 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX34 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX36 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX17 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BindingNavigator4 As System.Windows.Forms.BindingNavigator

End Class
