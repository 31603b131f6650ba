Partial Class Form_Tarif_Deh
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox1 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox2 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents TextBox8 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox7 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox6 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox5 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox4 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox3 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox10 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox9 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX6 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox16 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox15 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox13 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox12 As fensaroTexbox.TextboxX_fensaro

End Class
