Partial Class Form_search_sanad_kol
    Inherits System.Windows.Forms.Form

    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBox3 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox4 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBox18 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox17 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents GroupPanel5 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox19 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBox8 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox5 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox6 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox7 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox14 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox15 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox16 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox13 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox20 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
End Class
