Partial Class M_Frm_As_Pardakht_Hogog1A
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(M_Frm_As_Pardakht_Hogog1A))
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.tt3 = New System.Windows.Forms.TextBox
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX
        Me.tt2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.tt4 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.tt1 = New System.Windows.Forms.TextBox
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX
        Me.c2 = New combobox_chekad.combobox_chekad
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.t8 = New fensaro.TextboxX_chekadAll
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX
        Me.t13 = New fensaro.TextboxX_chekadAll
        Me.t9 = New fensaro.TextboxX_chekadAll
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.t15 = New fensaro.TextboxX_chekadAll
        Me.t14 = New fensaro.TextboxX_chekadAll
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.t12 = New fensaro.TextboxX_chekadAll
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX
        Me.t11 = New fensaro.TextboxX_chekadAll
        Me.t10 = New fensaro.TextboxX_chekadAll
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX6 = New DevComponents.DotNetBar.ButtonX
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX
        Me.Combobox_chekad1 = New combobox_chekad.combobox_chekad
        Me.TextboxX_chekadAll1 = New fensaro.TextboxX_chekadAll
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX
        Me.ta1 = New fensaro.TextboxX_chekadAll
        Me.TDeh = New fensaro.TextboxX_chekadAll
        Me.LDeh = New DevComponents.DotNetBar.LabelX
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.c3 = New combobox_chekad.combobox_chekad
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.t1 = New fensaro.TextboxX_chekadAll
        Me.ButtonX5 = New DevComponents.DotNetBar.ButtonX
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.t3 = New fensaro.TextboxX_chekadAll
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.c1 = New combobox_chekad.combobox_chekad
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.t6 = New fensaro.TextboxX_chekadAll
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.t2 = New fensaro.TextboxX_chekadAll
        Me.t7 = New fensaro.TextboxX_chekadAll
        Me.BindingNavigator3 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton
        Me.فرمت1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.فرمت2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.چاپفیشپرداختیفرمت3کلسالToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx2.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.BindingNavigator3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator3.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx2.Controls.Add(Me.ButtonX1)
        Me.PanelEx2.Controls.Add(Me.GroupPanel3)
        Me.PanelEx2.Controls.Add(Me.ButtonX6)
        Me.PanelEx2.Controls.Add(Me.GroupPanel2)
        Me.PanelEx2.Controls.Add(Me.BindingNavigator3)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(467, 586)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 247
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ButtonX1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonX1.Location = New System.Drawing.Point(235, 208)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(224, 154)
        Me.ButtonX1.TabIndex = 267
        Me.ButtonX1.Text = "انتخاب مزایا"
        '
        'GroupPanel3
        '
        Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.tt3)
        Me.GroupPanel3.Controls.Add(Me.LabelX16)
        Me.GroupPanel3.Controls.Add(Me.tt2)
        Me.GroupPanel3.Controls.Add(Me.LabelX6)
        Me.GroupPanel3.Controls.Add(Me.LabelX13)
        Me.GroupPanel3.Controls.Add(Me.tt4)
        Me.GroupPanel3.Controls.Add(Me.LabelX14)
        Me.GroupPanel3.Controls.Add(Me.tt1)
        Me.GroupPanel3.Controls.Add(Me.LabelX2)
        Me.GroupPanel3.Controls.Add(Me.LabelX24)
        Me.GroupPanel3.Controls.Add(Me.c2)
        Me.GroupPanel3.Controls.Add(Me.LabelX3)
        Me.GroupPanel3.Controls.Add(Me.t8)
        Me.GroupPanel3.Controls.Add(Me.ButtonX2)
        Me.GroupPanel3.Controls.Add(Me.t13)
        Me.GroupPanel3.Controls.Add(Me.t9)
        Me.GroupPanel3.Controls.Add(Me.LabelX4)
        Me.GroupPanel3.Controls.Add(Me.t15)
        Me.GroupPanel3.Controls.Add(Me.t14)
        Me.GroupPanel3.Controls.Add(Me.LabelX11)
        Me.GroupPanel3.Controls.Add(Me.LabelX15)
        Me.GroupPanel3.Controls.Add(Me.t12)
        Me.GroupPanel3.Controls.Add(Me.LabelX17)
        Me.GroupPanel3.Controls.Add(Me.LabelX18)
        Me.GroupPanel3.Controls.Add(Me.t11)
        Me.GroupPanel3.Controls.Add(Me.t10)
        Me.GroupPanel3.Controls.Add(Me.LabelX19)
        Me.GroupPanel3.Location = New System.Drawing.Point(8, 368)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(451, 215)
        '
        '
        '
        Me.GroupPanel3.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel3.Style.BackColorGradientAngle = 90
        Me.GroupPanel3.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel3.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderBottomWidth = 1
        Me.GroupPanel3.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel3.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderLeftWidth = 1
        Me.GroupPanel3.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderRightWidth = 1
        Me.GroupPanel3.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderTopWidth = 1
        Me.GroupPanel3.Style.CornerDiameter = 4
        Me.GroupPanel3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel3.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel3.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.GroupPanel3.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel3.TabIndex = 266
        '
        'tt3
        '
        Me.tt3.BackColor = System.Drawing.Color.White
        Me.tt3.Location = New System.Drawing.Point(36, 161)
        Me.tt3.MaxLength = 150
        Me.tt3.Name = "tt3"
        Me.tt3.Size = New System.Drawing.Size(99, 20)
        Me.tt3.TabIndex = 255
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.Location = New System.Drawing.Point(144, 162)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(55, 15)
        Me.LabelX16.TabIndex = 254
        Me.LabelX16.Text = "شماره تلفن"
        '
        'tt2
        '
        Me.tt2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tt2.Border.Class = "TextBoxBorder"
        Me.tt2.Location = New System.Drawing.Point(205, 161)
        Me.tt2.MaxLength = 50
        Me.tt2.Name = "tt2"
        Me.tt2.Size = New System.Drawing.Size(126, 20)
        Me.tt2.TabIndex = 253
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.Location = New System.Drawing.Point(368, 166)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(38, 15)
        Me.LabelX6.TabIndex = 252
        Me.LabelX6.Text = "نزد بانک"
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.Location = New System.Drawing.Point(37, 192)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(13, 15)
        Me.LabelX13.TabIndex = 251
        Me.LabelX13.Text = "IR"
        '
        'tt4
        '
        Me.tt4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tt4.Border.Class = "TextBoxBorder"
        Me.tt4.Location = New System.Drawing.Point(56, 186)
        Me.tt4.MaxLength = 24
        Me.tt4.Name = "tt4"
        Me.tt4.Size = New System.Drawing.Size(276, 20)
        Me.tt4.TabIndex = 250
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.Location = New System.Drawing.Point(356, 189)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(52, 15)
        Me.LabelX14.TabIndex = 249
        Me.LabelX14.Text = "شماره شبا"
        '
        'tt1
        '
        Me.tt1.BackColor = System.Drawing.Color.White
        Me.tt1.Location = New System.Drawing.Point(36, 135)
        Me.tt1.MaxLength = 150
        Me.tt1.Name = "tt1"
        Me.tt1.Size = New System.Drawing.Size(295, 20)
        Me.tt1.TabIndex = 248
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.Location = New System.Drawing.Point(374, 137)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(27, 15)
        Me.LabelX2.TabIndex = 247
        Me.LabelX2.Text = "آدرس"
        '
        'LabelX24
        '
        Me.LabelX24.AutoSize = True
        Me.LabelX24.Location = New System.Drawing.Point(348, 6)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(58, 15)
        Me.LabelX24.TabIndex = 246
        Me.LabelX24.Text = "نحوه پرداخت"
        '
        'c2
        '
        Me.c2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c2.FormattingEnabled = True
        Me.c2.Items.AddRange(New Object() {"چک ", "نقدی"})
        Me.c2.Location = New System.Drawing.Point(253, 6)
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(78, 21)
        Me.c2.TabIndex = 245
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.Location = New System.Drawing.Point(186, 6)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(45, 15)
        Me.LabelX3.TabIndex = 244
        Me.LabelX3.Text = "جمع مبلغ"
        '
        't8
        '
        Me.t8.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t8.Border.Class = "TextBoxBorder"
        Me.t8.Enabled = False
        Me.t8.Location = New System.Drawing.Point(37, 5)
        Me.t8.MaxLength = 15
        Me.t8.Name = "t8"
        Me.t8.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.t8.Size = New System.Drawing.Size(143, 20)
        Me.t8.TabIndex = 243
        Me.t8.TypeAll = fensaro.TypeAll.Adad
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX2.Image = CType(resources.GetObject("ButtonX2.Image"), System.Drawing.Image)
        Me.ButtonX2.Location = New System.Drawing.Point(38, 32)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(20, 20)
        Me.ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ButtonX2.TabIndex = 242
        Me.ButtonX2.Tooltip = "جدید"
        '
        't13
        '
        Me.t13.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t13.Border.Class = "TextBoxBorder"
        Me.t13.Enabled = False
        Me.t13.Location = New System.Drawing.Point(213, 84)
        Me.t13.MaxLength = 15
        Me.t13.Name = "t13"
        Me.t13.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.t13.Size = New System.Drawing.Size(118, 20)
        Me.t13.TabIndex = 215
        Me.t13.TypeAll = fensaro.TypeAll.Adad
        '
        't9
        '
        Me.t9.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t9.Border.Class = "TextBoxBorder"
        Me.t9.Location = New System.Drawing.Point(252, 32)
        Me.t9.MaxLength = 10
        Me.t9.Name = "t9"
        Me.t9.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.t9.Size = New System.Drawing.Size(79, 20)
        Me.t9.TabIndex = 192
        Me.t9.TypeAll = fensaro.TypeAll.Adad
        Me.t9.WatermarkText = "انتخاب با F1"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.Location = New System.Drawing.Point(341, 85)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(65, 15)
        Me.LabelX4.TabIndex = 214
        Me.LabelX4.Text = "شماره حساب"
        '
        't15
        '
        Me.t15.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t15.Border.Class = "TextBoxBorder"
        Me.t15.Location = New System.Drawing.Point(38, 110)
        Me.t15.MaxLength = 150
        Me.t15.Name = "t15"
        Me.t15.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.t15.Size = New System.Drawing.Size(293, 20)
        Me.t15.TabIndex = 221
        Me.t15.TypeAll = fensaro.TypeAll.Adad
        '
        't14
        '
        Me.t14.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t14.Border.Class = "TextBoxBorder"
        Me.t14.Enabled = False
        Me.t14.Location = New System.Drawing.Point(37, 84)
        Me.t14.MaxLength = 20
        Me.t14.Name = "t14"
        Me.t14.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.t14.Size = New System.Drawing.Size(120, 20)
        Me.t14.TabIndex = 213
        Me.t14.TypeAll = fensaro.TypeAll.Adad
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.Location = New System.Drawing.Point(163, 85)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(44, 15)
        Me.LabelX11.TabIndex = 212
        Me.LabelX11.Text = "نام شعبه"
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.Location = New System.Drawing.Point(374, 111)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(32, 15)
        Me.LabelX15.TabIndex = 220
        Me.LabelX15.Text = "در وجه"
        '
        't12
        '
        Me.t12.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t12.Border.Class = "TextBoxBorder"
        Me.t12.Location = New System.Drawing.Point(37, 58)
        Me.t12.MaxLength = 10
        Me.t12.Name = "t12"
        Me.t12.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.t12.Size = New System.Drawing.Size(120, 20)
        Me.t12.TabIndex = 219
        Me.t12.TypeAll = fensaro.TypeAll.Adad
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.Location = New System.Drawing.Point(164, 59)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(44, 15)
        Me.LabelX17.TabIndex = 218
        Me.LabelX17.Text = "تاریخ چک"
        '
        'LabelX18
        '
        Me.LabelX18.AutoSize = True
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.Location = New System.Drawing.Point(354, 59)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(52, 15)
        Me.LabelX18.TabIndex = 217
        Me.LabelX18.Text = "شماره چک"
        '
        't11
        '
        Me.t11.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t11.Border.Class = "TextBoxBorder"
        Me.t11.Location = New System.Drawing.Point(213, 58)
        Me.t11.MaxLength = 15
        Me.t11.Name = "t11"
        Me.t11.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.t11.Size = New System.Drawing.Size(118, 20)
        Me.t11.TabIndex = 216
        Me.t11.TypeAll = fensaro.TypeAll.Adad
        '
        't10
        '
        Me.t10.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t10.Border.Class = "TextBoxBorder"
        Me.t10.Enabled = False
        Me.t10.Location = New System.Drawing.Point(59, 32)
        Me.t10.MaxLength = 15
        Me.t10.Name = "t10"
        Me.t10.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.t10.Size = New System.Drawing.Size(195, 20)
        Me.t10.TabIndex = 194
        Me.t10.TypeAll = fensaro.TypeAll.Adad
        '
        'LabelX19
        '
        Me.LabelX19.AutoSize = True
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.Location = New System.Drawing.Point(348, 33)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(58, 15)
        Me.LabelX19.TabIndex = 190
        Me.LabelX19.Text = "محل پرداخت"
        '
        'ButtonX6
        '
        Me.ButtonX6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX6.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX6.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ButtonX6.Image = CType(resources.GetObject("ButtonX6.Image"), System.Drawing.Image)
        Me.ButtonX6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonX6.Location = New System.Drawing.Point(8, 208)
        Me.ButtonX6.Name = "ButtonX6"
        Me.ButtonX6.Size = New System.Drawing.Size(221, 154)
        Me.ButtonX6.TabIndex = 265
        Me.ButtonX6.Text = "انتخاب پرسنل"
        '
        'GroupPanel2
        '
        '
        '
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.LabelX21)
        Me.GroupPanel2.Controls.Add(Me.Combobox_chekad1)
        Me.GroupPanel2.Controls.Add(Me.TextboxX_chekadAll1)
        Me.GroupPanel2.Controls.Add(Me.LabelX22)
        Me.GroupPanel2.Controls.Add(Me.LabelX20)
        Me.GroupPanel2.Controls.Add(Me.ta1)
        Me.GroupPanel2.Controls.Add(Me.TDeh)
        Me.GroupPanel2.Controls.Add(Me.LDeh)
        Me.GroupPanel2.Controls.Add(Me.LabelX5)
        Me.GroupPanel2.Controls.Add(Me.c3)
        Me.GroupPanel2.Controls.Add(Me.LabelX1)
        Me.GroupPanel2.Controls.Add(Me.t1)
        Me.GroupPanel2.Controls.Add(Me.ButtonX5)
        Me.GroupPanel2.Controls.Add(Me.LabelX12)
        Me.GroupPanel2.Controls.Add(Me.t3)
        Me.GroupPanel2.Controls.Add(Me.LabelX7)
        Me.GroupPanel2.Controls.Add(Me.c1)
        Me.GroupPanel2.Controls.Add(Me.LabelX8)
        Me.GroupPanel2.Controls.Add(Me.t6)
        Me.GroupPanel2.Controls.Add(Me.LabelX9)
        Me.GroupPanel2.Controls.Add(Me.LabelX10)
        Me.GroupPanel2.Controls.Add(Me.t2)
        Me.GroupPanel2.Controls.Add(Me.t7)
        Me.GroupPanel2.Location = New System.Drawing.Point(8, 34)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(451, 168)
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
        Me.GroupPanel2.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.GroupPanel2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel2.TabIndex = 264
        '
        'LabelX21
        '
        Me.LabelX21.AutoSize = True
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.Location = New System.Drawing.Point(140, 115)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(16, 15)
        Me.LabelX21.TabIndex = 271
        Me.LabelX21.Text = "ماه"
        '
        'Combobox_chekad1
        '
        Me.Combobox_chekad1.BackColor = System.Drawing.Color.White
        Me.Combobox_chekad1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combobox_chekad1.FormattingEnabled = True
        Me.Combobox_chekad1.Items.AddRange(New Object() {"فروردین ", "اردیبهشت", "خرداد ", "تیر", "مرداد", "شهریور", "مهر", "آبان ", "آذر", "دی ", "بهمن", "اسفند"})
        Me.Combobox_chekad1.Location = New System.Drawing.Point(32, 112)
        Me.Combobox_chekad1.Name = "Combobox_chekad1"
        Me.Combobox_chekad1.Size = New System.Drawing.Size(102, 21)
        Me.Combobox_chekad1.TabIndex = 272
        '
        'TextboxX_chekadAll1
        '
        Me.TextboxX_chekadAll1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_chekadAll1.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll1.Location = New System.Drawing.Point(163, 111)
        Me.TextboxX_chekadAll1.MaxLength = 4
        Me.TextboxX_chekadAll1.Name = "TextboxX_chekadAll1"
        Me.TextboxX_chekadAll1.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.TextboxX_chekadAll1.Size = New System.Drawing.Size(61, 20)
        Me.TextboxX_chekadAll1.TabIndex = 270
        Me.TextboxX_chekadAll1.TypeAll = fensaro.TypeAll.Adad
        '
        'LabelX22
        '
        Me.LabelX22.AutoSize = True
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        Me.LabelX22.Location = New System.Drawing.Point(230, 111)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(29, 15)
        Me.LabelX22.TabIndex = 269
        Me.LabelX22.Text = "ازسال"
        '
        'LabelX20
        '
        Me.LabelX20.AutoSize = True
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.Location = New System.Drawing.Point(104, 140)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(29, 15)
        Me.LabelX20.TabIndex = 267
        Me.LabelX20.Text = "ازتاریخ"
        '
        'ta1
        '
        Me.ta1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.ta1.Border.Class = "TextBoxBorder"
        Me.ta1.Location = New System.Drawing.Point(37, 139)
        Me.ta1.MaxLength = 10
        Me.ta1.Name = "ta1"
        Me.ta1.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.ta1.Size = New System.Drawing.Size(61, 20)
        Me.ta1.TabIndex = 268
        Me.ta1.TypeAll = fensaro.TypeAll.Adad
        '
        'TDeh
        '
        Me.TDeh.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TDeh.Border.Class = "TextBoxBorder"
        Me.TDeh.Location = New System.Drawing.Point(32, 6)
        Me.TDeh.MaxLength = 200
        Me.TDeh.Name = "TDeh"
        Me.TDeh.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.TDeh.ReadOnly = True
        Me.TDeh.ShortcutsEnabled = False
        Me.TDeh.Size = New System.Drawing.Size(310, 20)
        Me.TDeh.TabIndex = 265
        Me.TDeh.TypeAll = fensaro.TypeAll.Adad
        Me.TDeh.WatermarkText = "انتخاب با F1"
        '
        'LDeh
        '
        Me.LDeh.AutoSize = True
        Me.LDeh.BackColor = System.Drawing.Color.Transparent
        Me.LDeh.Location = New System.Drawing.Point(377, 7)
        Me.LDeh.Name = "LDeh"
        Me.LDeh.Size = New System.Drawing.Size(35, 15)
        Me.LDeh.TabIndex = 266
        Me.LDeh.Text = "دهیاری"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.Location = New System.Drawing.Point(370, 112)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(42, 15)
        Me.LabelX5.TabIndex = 263
        Me.LabelX5.Text = "نوع مانده"
        '
        'c3
        '
        Me.c3.BackColor = System.Drawing.Color.White
        Me.c3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c3.FormattingEnabled = True
        Me.c3.Items.AddRange(New Object() {"ماه جاری", "کل مانده"})
        Me.c3.Location = New System.Drawing.Point(265, 109)
        Me.c3.Name = "c3"
        Me.c3.Size = New System.Drawing.Size(76, 21)
        Me.c3.TabIndex = 264
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(381, 33)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(31, 15)
        Me.LabelX1.TabIndex = 261
        Me.LabelX1.Text = "شماره"
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Location = New System.Drawing.Point(280, 32)
        Me.t1.MaxLength = 4
        Me.t1.Name = "t1"
        Me.t1.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.t1.Size = New System.Drawing.Size(61, 20)
        Me.t1.TabIndex = 262
        Me.t1.TypeAll = fensaro.TypeAll.Adad
        '
        'ButtonX5
        '
        Me.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX5.Image = CType(resources.GetObject("ButtonX5.Image"), System.Drawing.Image)
        Me.ButtonX5.Location = New System.Drawing.Point(34, 33)
        Me.ButtonX5.Name = "ButtonX5"
        Me.ButtonX5.Size = New System.Drawing.Size(20, 20)
        Me.ButtonX5.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ButtonX5.TabIndex = 257
        Me.ButtonX5.Tooltip = "نمایش سند حسابداری"
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.Location = New System.Drawing.Point(123, 33)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(23, 15)
        Me.LabelX12.TabIndex = 255
        Me.LabelX12.Text = "سند"
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.Enabled = False
        Me.t3.Location = New System.Drawing.Point(56, 33)
        Me.t3.MaxLength = 4
        Me.t3.Name = "t3"
        Me.t3.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.t3.Size = New System.Drawing.Size(61, 20)
        Me.t3.TabIndex = 256
        Me.t3.TypeAll = fensaro.TypeAll.Adad
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(145, 60)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(16, 15)
        Me.LabelX7.TabIndex = 216
        Me.LabelX7.Text = "ماه"
        '
        'c1
        '
        Me.c1.BackColor = System.Drawing.Color.White
        Me.c1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c1.FormattingEnabled = True
        Me.c1.Items.AddRange(New Object() {"فروردین ", "اردیبهشت", "خرداد ", "تیر", "مرداد", "شهریور", "مهر", "آبان ", "آذر", "دی ", "بهمن", "اسفند"})
        Me.c1.Location = New System.Drawing.Point(32, 58)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(102, 21)
        Me.c1.TabIndex = 226
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.Location = New System.Drawing.Point(230, 33)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(23, 15)
        Me.LabelX8.TabIndex = 227
        Me.LabelX8.Text = "تاریخ"
        '
        't6
        '
        Me.t6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t6.Border.Class = "TextBoxBorder"
        Me.t6.Location = New System.Drawing.Point(281, 58)
        Me.t6.MaxLength = 4
        Me.t6.Name = "t6"
        Me.t6.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.t6.Size = New System.Drawing.Size(61, 20)
        Me.t6.TabIndex = 214
        Me.t6.TypeAll = fensaro.TypeAll.Adad
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.Location = New System.Drawing.Point(389, 60)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(23, 15)
        Me.LabelX9.TabIndex = 213
        Me.LabelX9.Text = "سال"
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.Location = New System.Drawing.Point(388, 85)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(24, 15)
        Me.LabelX10.TabIndex = 253
        Me.LabelX10.Text = "شرح"
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Location = New System.Drawing.Point(163, 32)
        Me.t2.MaxLength = 10
        Me.t2.Name = "t2"
        Me.t2.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.t2.Size = New System.Drawing.Size(61, 20)
        Me.t2.TabIndex = 228
        Me.t2.TypeAll = fensaro.TypeAll.Adad
        '
        't7
        '
        Me.t7.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t7.Border.Class = "TextBoxBorder"
        Me.t7.Location = New System.Drawing.Point(32, 84)
        Me.t7.MaxLength = 500
        Me.t7.Name = "t7"
        Me.t7.NoeEjbariAll = fensaro.NoeEjbariAll.Perosni
        Me.t7.Size = New System.Drawing.Size(310, 20)
        Me.t7.TabIndex = 254
        Me.t7.TypeAll = fensaro.TypeAll.Adad
        Me.t7.WatermarkText = "انتخاب با F1"
        '
        'BindingNavigator3
        '
        Me.BindingNavigator3.AddNewItem = Nothing
        Me.BindingNavigator3.CountItem = Nothing
        Me.BindingNavigator3.DeleteItem = Nothing
        Me.BindingNavigator3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripButton5, Me.ToolStripButton10, Me.ToolStripButton11, Me.ToolStripButton15, Me.ToolStripButton2, Me.ToolStripButton1, Me.ToolStripButton7, Me.ToolStripSplitButton2, Me.ToolStripButton8, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton9, Me.ToolStripButton6, Me.ToolStripButton13, Me.ToolStripButton12, Me.ToolStripSeparator3, Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.ToolStripSeparator4})
        Me.BindingNavigator3.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator3.MoveFirstItem = Nothing
        Me.BindingNavigator3.MoveLastItem = Nothing
        Me.BindingNavigator3.MoveNextItem = Nothing
        Me.BindingNavigator3.MovePreviousItem = Nothing
        Me.BindingNavigator3.Name = "BindingNavigator3"
        Me.BindingNavigator3.PositionItem = Nothing
        Me.BindingNavigator3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator3.Size = New System.Drawing.Size(467, 25)
        Me.BindingNavigator3.TabIndex = 263
        Me.BindingNavigator3.Text = "BindingNavigator3"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.SystemColors.Control
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "بازگشت -Esc"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "&ثبت - F4"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "&اصلاح - F8"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton15.Text = "&جدید - F2"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "حذف - F5"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "تعریف دسته چک"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "چاپ لیست _ F6"
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.فرمت1ToolStripMenuItem1, Me.فرمت2ToolStripMenuItem1, Me.چاپفیشپرداختیفرمت3کلسالToolStripMenuItem})
        Me.ToolStripSplitButton2.Image = CType(resources.GetObject("ToolStripSplitButton2.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton2.Text = "چاپ فیش پرداختی"
        '
        'فرمت1ToolStripMenuItem1
        '
        Me.فرمت1ToolStripMenuItem1.Name = "فرمت1ToolStripMenuItem1"
        Me.فرمت1ToolStripMenuItem1.Size = New System.Drawing.Size(242, 22)
        Me.فرمت1ToolStripMenuItem1.Text = "چاپ فیش پرداختی فرمت1"
        '
        'فرمت2ToolStripMenuItem1
        '
        Me.فرمت2ToolStripMenuItem1.Name = "فرمت2ToolStripMenuItem1"
        Me.فرمت2ToolStripMenuItem1.Size = New System.Drawing.Size(242, 22)
        Me.فرمت2ToolStripMenuItem1.Text = "چاپ فیش پرداختی فرمت2"
        '
        'چاپفیشپرداختیفرمت3کلسالToolStripMenuItem
        '
        Me.چاپفیشپرداختیفرمت3کلسالToolStripMenuItem.Name = "چاپفیشپرداختیفرمت3کلسالToolStripMenuItem"
        Me.چاپفیشپرداختیفرمت3کلسالToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.چاپفیشپرداختیفرمت3کلسالToolStripMenuItem.Text = "چاپ فیش پرداختی فرمت3 کل سال"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "چاپ فیش پرداختی"
        Me.ToolStripButton8.Visible = False
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "دیسکت بانک ملی"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "ارسال به اکسل کلیه پرسنل"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "اکسل پست بانک"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "دیسکت بانک سپه"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton13.Text = "دیسکت بانک مهر"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton12.Text = "دیسکت بانک شهر"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "آخرین"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "بعدی"
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "قبلی"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "اولین"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.DocumentName = "                                        سند پرداخت حقوق"
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'M_Frm_As_Pardakht_Hogog1A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(467, 586)
        Me.Controls.Add(Me.PanelEx2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "M_Frm_As_Pardakht_Hogog1A"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سند پرداخت حقوق"
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel3.PerformLayout()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        CType(Me.BindingNavigator3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator3.ResumeLayout(False)
        Me.BindingNavigator3.PerformLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
