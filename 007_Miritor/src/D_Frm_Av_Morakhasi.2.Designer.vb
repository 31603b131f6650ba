Partial Class D_Frm_Av_Morakhasi
    Inherits System.Windows.Forms.Form


    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents saveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents deleteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents newToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents printToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabControl2 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX1 As fensaro.TextboxX_chekadAll
    Friend WithEvents ComboBox2 As combobox_chekad.combobox_chekad
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents TabItem3 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem4 As DevComponents.DotNetBar.TabItem
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents megyas As combobox_chekad.combobox_chekad
    Friend WithEvents editToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents sharh As fensaro.TextboxX_chekadAll
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents morakhasi_beduneHogug As System.Windows.Forms.RadioButton
    Friend WithEvents ejaze_pishEstefade As System.Windows.Forms.RadioButton
    Friend WithEvents moaser_bazkharid As CheckBx.CheckBx
    Friend WithEvents GroupPanel5 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents sagfe_m_rooz As fensaro.TextboxX_chekadAll
    Friend WithEvents sagfe_m_saat As fensaro.TextboxX_chekadAll
    Friend WithEvents sagfe_m_dagige As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name_morakhasi As fensaro.TextboxX_chekadAll
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents sale_ejra As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents mahe_ejra As combobox_chekad.combobox_chekad
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents geyre_faal As CheckBx.CheckBx
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
End Class
