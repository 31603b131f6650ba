Partial Class Form_Ep_Copy
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents n1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents t7 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t5 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents n5 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t6 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents n6 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents n4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents n2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents n3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t14 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents n14 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t12 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents n12 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t13 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents n13 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t11 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents n11 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t9 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents n9 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t10 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents n10 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t8 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents n8 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
End Class
