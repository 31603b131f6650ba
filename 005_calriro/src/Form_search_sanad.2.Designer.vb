Partial Class Form_search_sanad
    Inherits System.Windows.Forms.Form

    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBox4 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox14 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox3 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox13 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox8 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox7 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox15 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBox5 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox1 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox6 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox2 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox20 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox21 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
End Class
