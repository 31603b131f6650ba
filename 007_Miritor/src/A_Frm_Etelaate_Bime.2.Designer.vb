Partial Class A_Frm_Etelaate_Bime
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox13 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents LabelX22 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel6 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBoxX6 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBoxX8 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBoxX19 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel5 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX25 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX18 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBoxX11 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBoxX21 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBoxX22 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX31 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX32 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX33 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX34 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX35 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBox1 As combobox_chekad.combobox_chekad
    Friend WithEvents TextBoxX27 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX27 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX20 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBoxX23 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBoxX24 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBoxX25 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBoxX14 As fensaro.TextboxX_chekadAll
End Class
