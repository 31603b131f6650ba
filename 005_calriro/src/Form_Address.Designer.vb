<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Address
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Address))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.t8 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.t6 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.t2 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.t1 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.t4 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.t7 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.t3 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX
        Me.t5 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.BindingNavigator4 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.CloseToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton24 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.BindingNavigator4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator4.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.GroupPanel2)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator4)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(471, 285)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 5
        '
        'GroupPanel2
        '
        Me.GroupPanel2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.t8)
        Me.GroupPanel2.Controls.Add(Me.LabelX6)
        Me.GroupPanel2.Controls.Add(Me.t6)
        Me.GroupPanel2.Controls.Add(Me.t2)
        Me.GroupPanel2.Controls.Add(Me.t1)
        Me.GroupPanel2.Controls.Add(Me.LabelX9)
        Me.GroupPanel2.Controls.Add(Me.LabelX10)
        Me.GroupPanel2.Controls.Add(Me.LabelX11)
        Me.GroupPanel2.Controls.Add(Me.LabelX13)
        Me.GroupPanel2.Controls.Add(Me.t4)
        Me.GroupPanel2.Controls.Add(Me.LabelX14)
        Me.GroupPanel2.Controls.Add(Me.t7)
        Me.GroupPanel2.Controls.Add(Me.LabelX15)
        Me.GroupPanel2.Controls.Add(Me.t3)
        Me.GroupPanel2.Controls.Add(Me.LabelX16)
        Me.GroupPanel2.Controls.Add(Me.t5)
        Me.GroupPanel2.Location = New System.Drawing.Point(13, 33)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(445, 217)
        '
        '
        '
        Me.GroupPanel2.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel2.Style.BackColorGradientAngle = 90
        Me.GroupPanel2.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderBottomWidth = 1
        Me.GroupPanel2.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderLeftWidth = 1
        Me.GroupPanel2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderRightWidth = 1
        Me.GroupPanel2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderTopWidth = 1
        Me.GroupPanel2.Style.CornerDiameter = 4
        Me.GroupPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel2.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel2.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel2.TabIndex = 257
        Me.GroupPanel2.Text = "آدرس"
        '
        't8
        '
        Me.t8.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t8.Border.Class = "TextBoxBorder"
        Me.t8.Location = New System.Drawing.Point(47, 143)
        Me.t8.MaxLength = 250
        Me.t8.Multiline = True
        Me.t8.Name = "t8"
        Me.t8.ShortcutsEnabled = False
        Me.t8.Size = New System.Drawing.Size(293, 40)
        Me.t8.TabIndex = 297
        Me.t8.type = calriro.fensaroTexbox.type.Normal
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX6.Location = New System.Drawing.Point(142, 92)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(29, 15)
        Me.LabelX6.TabIndex = 296
        Me.LabelX6.Text = "فاکس"
        '
        't6
        '
        Me.t6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t6.Border.Class = "TextBoxBorder"
        Me.t6.Location = New System.Drawing.Point(47, 91)
        Me.t6.MaxLength = 15
        Me.t6.Name = "t6"
        Me.t6.ShortcutsEnabled = False
        Me.t6.Size = New System.Drawing.Size(89, 20)
        Me.t6.TabIndex = 295
        Me.t6.type = calriro.fensaroTexbox.type.Numeric
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Location = New System.Drawing.Point(47, 39)
        Me.t2.MaxLength = 100
        Me.t2.Name = "t2"
        Me.t2.ShortcutsEnabled = False
        Me.t2.Size = New System.Drawing.Size(293, 20)
        Me.t2.TabIndex = 294
        Me.t2.type = calriro.fensaroTexbox.type.Normal
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Location = New System.Drawing.Point(47, 13)
        Me.t1.MaxLength = 100
        Me.t1.Name = "t1"
        Me.t1.ShortcutsEnabled = False
        Me.t1.Size = New System.Drawing.Size(293, 20)
        Me.t1.TabIndex = 292
        Me.t1.type = calriro.fensaroTexbox.type.Normal
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX9.Location = New System.Drawing.Point(367, 92)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(26, 15)
        Me.LabelX9.TabIndex = 291
        Me.LabelX9.Text = "ایمیل"
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX10.Location = New System.Drawing.Point(347, 118)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(60, 15)
        Me.LabelX10.TabIndex = 290
        Me.LabelX10.Text = "شماره تماس"
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX11.Location = New System.Drawing.Point(148, 66)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(23, 15)
        Me.LabelX11.TabIndex = 289
        Me.LabelX11.Text = "تلفن"
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX13.Location = New System.Drawing.Point(364, 13)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(29, 15)
        Me.LabelX13.TabIndex = 284
        Me.LabelX13.Text = "استان"
        '
        't4
        '
        Me.t4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t4.Border.Class = "TextBoxBorder"
        Me.t4.Location = New System.Drawing.Point(47, 65)
        Me.t4.MaxLength = 15
        Me.t4.Name = "t4"
        Me.t4.ShortcutsEnabled = False
        Me.t4.Size = New System.Drawing.Size(89, 20)
        Me.t4.TabIndex = 283
        Me.t4.type = calriro.fensaroTexbox.type.Numeric
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX14.Location = New System.Drawing.Point(370, 39)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(23, 15)
        Me.LabelX14.TabIndex = 282
        Me.LabelX14.Text = "شهر"
        '
        't7
        '
        Me.t7.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t7.Border.Class = "TextBoxBorder"
        Me.t7.Location = New System.Drawing.Point(172, 117)
        Me.t7.MaxLength = 15
        Me.t7.Name = "t7"
        Me.t7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.t7.ShortcutsEnabled = False
        Me.t7.Size = New System.Drawing.Size(168, 20)
        Me.t7.TabIndex = 281
        Me.t7.type = calriro.fensaroTexbox.type.Numeric
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX15.Location = New System.Drawing.Point(366, 142)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(27, 15)
        Me.LabelX15.TabIndex = 280
        Me.LabelX15.Text = "آدرس"
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.Location = New System.Drawing.Point(198, 65)
        Me.t3.MaxLength = 15
        Me.t3.Name = "t3"
        Me.t3.ShortcutsEnabled = False
        Me.t3.Size = New System.Drawing.Size(142, 20)
        Me.t3.TabIndex = 279
        Me.t3.type = calriro.fensaroTexbox.type.Numeric
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX16.Location = New System.Drawing.Point(351, 66)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(42, 15)
        Me.LabelX16.TabIndex = 277
        Me.LabelX16.Text = "کدپستی"
        '
        't5
        '
        Me.t5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t5.Border.Class = "TextBoxBorder"
        Me.t5.Location = New System.Drawing.Point(198, 91)
        Me.t5.MaxLength = 150
        Me.t5.Name = "t5"
        Me.t5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.t5.ShortcutsEnabled = False
        Me.t5.Size = New System.Drawing.Size(142, 20)
        Me.t5.TabIndex = 276
        Me.t5.type = calriro.fensaroTexbox.type.Normal
        '
        'BindingNavigator4
        '
        Me.BindingNavigator4.AddNewItem = Nothing
        Me.BindingNavigator4.CountItem = Nothing
        Me.BindingNavigator4.DeleteItem = Nothing
        Me.BindingNavigator4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.CloseToolStripButton, Me.ToolStripSeparator10, Me.ToolStripButton24, Me.ToolStripSeparator12})
        Me.BindingNavigator4.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator4.MoveFirstItem = Nothing
        Me.BindingNavigator4.MoveLastItem = Nothing
        Me.BindingNavigator4.MoveNextItem = Nothing
        Me.BindingNavigator4.MovePreviousItem = Nothing
        Me.BindingNavigator4.Name = "BindingNavigator4"
        Me.BindingNavigator4.PositionItem = Nothing
        Me.BindingNavigator4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator4.Size = New System.Drawing.Size(471, 25)
        Me.BindingNavigator4.TabIndex = 253
        Me.BindingNavigator4.Text = "BindingNavigator4"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'CloseToolStripButton
        '
        Me.CloseToolStripButton.BackColor = System.Drawing.Color.Transparent
        Me.CloseToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CloseToolStripButton.Image = CType(resources.GetObject("CloseToolStripButton.Image"), System.Drawing.Image)
        Me.CloseToolStripButton.ImageTransparentColor = System.Drawing.SystemColors.Control
        Me.CloseToolStripButton.Name = "CloseToolStripButton"
        Me.CloseToolStripButton.RightToLeftAutoMirrorImage = True
        Me.CloseToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CloseToolStripButton.Text = "&بازگشت -Esc"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton24
        '
        Me.ToolStripButton24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton24.Image = CType(resources.GetObject("ToolStripButton24.Image"), System.Drawing.Image)
        Me.ToolStripButton24.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton24.Name = "ToolStripButton24"
        Me.ToolStripButton24.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton24.Text = "&راهنما"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.White
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'Form_Address
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 285)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font(modPublic.FrmFont, 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(479, 319)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(479, 319)
        Me.Name = "Form_Address"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                آدرس"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        CType(Me.BindingNavigator4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator4.ResumeLayout(False)
        Me.BindingNavigator4.PerformLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents t8 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t6 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t4 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t7 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t3 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t5 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents BindingNavigator4 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton24 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
End Class
