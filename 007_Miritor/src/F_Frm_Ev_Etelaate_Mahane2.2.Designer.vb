Partial Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents GroupPanel6 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents c1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents t3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c2 As combobox_fensaro.combobox_fensaro
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents EditToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents t2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents t7 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents گزارشلیستحقوقToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تقویمکاریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفکارکردToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفکسوراتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفتعهداتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents احکامپرسنلToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents اطلاعاتپرسنلToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents کپیبهسایرپرسنلToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
End Class
