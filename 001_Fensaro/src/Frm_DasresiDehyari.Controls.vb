' Controls InitializeComponent creates and no file declared, and the constructor that runs it.
Partial Class Frm_DasresiDehyari
    Private components As System.ComponentModel.IContainer
    Friend WithEvents GridEX9 As Janus.Windows.GridEX.GridEX
    Friend WithEvents GridEX10 As Janus.Windows.GridEX.GridEX
    Friend WithEvents GridEX7 As Janus.Windows.GridEX.GridEX
    Friend WithEvents ButtonX18 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX19 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX20 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel8 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GridEX8 As Janus.Windows.GridEX.GridEX
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PanelEx5 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents GroupPanel5 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GridEX5 As Janus.Windows.GridEX.GridEX
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonX13 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX14 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX15 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX16 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel6 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GridEX6 As Janus.Windows.GridEX.GridEX
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GridEX3 As Janus.Windows.GridEX.GridEX
    Friend WithEvents GridEX4 As Janus.Windows.GridEX.GridEX
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents GridEX2 As Janus.Windows.GridEX.GridEX

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
