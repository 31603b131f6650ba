Partial Class Frm_jadavele_paye_sazman
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBoxX15 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX4 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX7 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents DataGridView_a As System.Windows.Forms.DataGridView
    Friend WithEvents TabItem4 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem5 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TextBoxX2 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX1 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxX18 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX12 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents te16 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents te7 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents te10 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents te11 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents te3 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents te6 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents te1 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX20 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridView_b As System.Windows.Forms.DataGridView
    Friend WithEvents te12 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents te14 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents te9 As Fensaro.TextboxX_fensaroAll
End Class
