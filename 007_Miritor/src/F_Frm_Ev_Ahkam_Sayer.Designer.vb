Partial Class F_Frm_Ev_Ahkam_Sayer
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Frm_Ev_Ahkam_Sayer))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.Co3 = New combobox_chekad.combobox_chekad
        Me.CheckBx1 = New CheckBx.CheckBx
        Me.Co2 = New combobox_chekad.combobox_chekad
        Me.Co1 = New combobox_chekad.combobox_chekad
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.t15 = New fensaro.TextboxX_chekadAll
        Me.t6 = New fensaro.TextboxX_chekadAll
        Me.t5 = New fensaro.TextboxX_chekadAll
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.t14 = New fensaro.TextboxX_chekadAll
        Me.t13 = New fensaro.TextboxX_chekadAll
        Me.t11 = New fensaro.TextboxX_chekadAll
        Me.t10 = New fensaro.TextboxX_chekadAll
        Me.t8 = New fensaro.TextboxX_chekadAll
        Me.t7 = New fensaro.TextboxX_chekadAll
        Me.t4 = New fensaro.TextboxX_chekadAll
        Me.t3 = New fensaro.TextboxX_chekadAll
        Me.t21 = New fensaro.TextboxX_chekadAll
        Me.t18 = New fensaro.TextboxX_chekadAll
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.t12 = New fensaro.TextboxX_chekadAll
        Me.c3 = New CheckBx.CheckBx
        Me.c1 = New CheckBx.CheckBx
        Me.c4 = New CheckBx.CheckBx
        Me.c5 = New CheckBx.CheckBx
        Me.c6 = New CheckBx.CheckBx
        Me.c2 = New CheckBx.CheckBx
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.t9 = New fensaro.TextboxX_chekadAll
        Me.t2 = New fensaro.TextboxX_chekadAll
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.t1 = New fensaro.TextboxX_chekadAll
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.t17 = New fensaro.TextboxX_chekadAll
        Me.t20 = New fensaro.TextboxX_chekadAll
        Me.t16 = New fensaro.TextboxX_chekadAll
        Me.t19 = New fensaro.TextboxX_chekadAll
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        Me.GroupPanel6.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.GroupPanel6)
        Me.PanelEx1.Controls.Add(Me.t2)
        Me.PanelEx1.Controls.Add(Me.LabelX10)
        Me.PanelEx1.Controls.Add(Me.t1)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.t17)
        Me.PanelEx1.Controls.Add(Me.t20)
        Me.PanelEx1.Controls.Add(Me.t16)
        Me.PanelEx1.Controls.Add(Me.t19)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(669, 401)
        '
        '
        '
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 1
        '
        'GroupPanel6
        '
        Me.GroupPanel6.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel6.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel6.Controls.Add(Me.LabelX6)
        Me.GroupPanel6.Controls.Add(Me.Co3)
        Me.GroupPanel6.Controls.Add(Me.CheckBx1)
        Me.GroupPanel6.Controls.Add(Me.Co2)
        Me.GroupPanel6.Controls.Add(Me.Co1)
        Me.GroupPanel6.Controls.Add(Me.LabelX5)
        Me.GroupPanel6.Controls.Add(Me.t15)
        Me.GroupPanel6.Controls.Add(Me.t6)
        Me.GroupPanel6.Controls.Add(Me.t5)
        Me.GroupPanel6.Controls.Add(Me.LabelX3)
        Me.GroupPanel6.Controls.Add(Me.LabelX4)
        Me.GroupPanel6.Controls.Add(Me.t14)
        Me.GroupPanel6.Controls.Add(Me.t13)
        Me.GroupPanel6.Controls.Add(Me.t11)
        Me.GroupPanel6.Controls.Add(Me.t10)
        Me.GroupPanel6.Controls.Add(Me.t8)
        Me.GroupPanel6.Controls.Add(Me.t7)
        Me.GroupPanel6.Controls.Add(Me.t4)
        Me.GroupPanel6.Controls.Add(Me.t3)
        Me.GroupPanel6.Controls.Add(Me.t21)
        Me.GroupPanel6.Controls.Add(Me.t18)
        Me.GroupPanel6.Controls.Add(Me.LabelX2)
        Me.GroupPanel6.Controls.Add(Me.t12)
        Me.GroupPanel6.Controls.Add(Me.c3)
        Me.GroupPanel6.Controls.Add(Me.c1)
        Me.GroupPanel6.Controls.Add(Me.c4)
        Me.GroupPanel6.Controls.Add(Me.c5)
        Me.GroupPanel6.Controls.Add(Me.c6)
        Me.GroupPanel6.Controls.Add(Me.c2)
        Me.GroupPanel6.Controls.Add(Me.LabelX1)
        Me.GroupPanel6.Controls.Add(Me.LabelX9)
        Me.GroupPanel6.Controls.Add(Me.t9)
        Me.GroupPanel6.Location = New System.Drawing.Point(9, 80)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(650, 224)
        '
        '
        '
        Me.GroupPanel6.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel6.Style.BackColorGradientAngle = 90
        Me.GroupPanel6.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel6.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderBottomWidth = 1
        Me.GroupPanel6.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel6.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderLeftWidth = 1
        Me.GroupPanel6.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderRightWidth = 1
        Me.GroupPanel6.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderTopWidth = 1
        Me.GroupPanel6.Style.CornerDiameter = 4
        Me.GroupPanel6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel6.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel6.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel6.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel6.TabIndex = 215
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.Location = New System.Drawing.Point(224, 194)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(116, 15)
        Me.LabelX6.TabIndex = 258
        Me.LabelX6.Text = "معافیت بیمه بازنشستگی"
        '
        'Co3
        '
        Me.Co3.BackColor = System.Drawing.Color.White
        Me.Co3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Co3.FormattingEnabled = True
        Me.Co3.Items.AddRange(New Object() {"عدم معافیت", "معافیت شخص"})
        Me.Co3.Location = New System.Drawing.Point(22, 192)
        Me.Co3.Name = "Co3"
        Me.Co3.Size = New System.Drawing.Size(190, 21)
        Me.Co3.TabIndex = 257
        '
        'CheckBx1
        '
        Me.CheckBx1.AutoSendFocus = CheckBx.autoSendFocus.[True]
        Me.CheckBx1.AutoSize = True
        Me.CheckBx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBx1.Location = New System.Drawing.Point(560, 189)
        Me.CheckBx1.Name = "CheckBx1"
        Me.CheckBx1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBx1.Size = New System.Drawing.Size(59, 15)
        Me.CheckBx1.TabIndex = 256
        Me.CheckBx1.Text = "پس انداز"
        '
        'Co2
        '
        Me.Co2.BackColor = System.Drawing.Color.White
        Me.Co2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Co2.FormattingEnabled = True
        Me.Co2.Items.AddRange(New Object() {"عدم معافیت", "سهم کارگر", "سهم کارفرما", "سهم کارگر بر عهده کارفرما"})
        Me.Co2.Location = New System.Drawing.Point(323, 167)
        Me.Co2.Name = "Co2"
        Me.Co2.Size = New System.Drawing.Size(202, 21)
        Me.Co2.TabIndex = 255
        '
        'Co1
        '
        Me.Co1.BackColor = System.Drawing.Color.White
        Me.Co1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Co1.FormattingEnabled = True
        Me.Co1.Items.AddRange(New Object() {"عدم معافیت", "سهم کارگر", "سهم کارفرما", "سهم کارگر بر عهده کارفرما", "معافیت شخص برعهده کارفرما"})
        Me.Co1.Location = New System.Drawing.Point(323, 138)
        Me.Co1.Name = "Co1"
        Me.Co1.Size = New System.Drawing.Size(202, 21)
        Me.Co1.TabIndex = 254
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.Location = New System.Drawing.Point(224, 112)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(31, 15)
        Me.LabelX5.TabIndex = 253
        Me.LabelX5.Text = "شماره"
        '
        't15
        '
        Me.t15.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t15.Border.Class = "TextBoxBorder"
        Me.t15.Location = New System.Drawing.Point(22, 111)
        Me.t15.MaxLength = 10
        Me.t15.Name = "t15"
        Me.t15.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t15.ShortcutsEnabled = False
        Me.t15.Size = New System.Drawing.Size(190, 20)
        Me.t15.TabIndex = 252
        Me.t15.TypeAll = Fensaro.TypeAll.Adadi
        '
        't6
        '
        Me.t6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t6.Border.Class = "TextBoxBorder"
        Me.t6.Enabled = False
        Me.t6.Location = New System.Drawing.Point(22, 33)
        Me.t6.MaxLength = 150
        Me.t6.Name = "t6"
        Me.t6.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t6.ShortcutsEnabled = False
        Me.t6.Size = New System.Drawing.Size(130, 20)
        Me.t6.TabIndex = 251
        Me.t6.TypeAll = Fensaro.TypeAll.Matni
        '
        't5
        '
        Me.t5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t5.Border.Class = "TextBoxBorder"
        Me.t5.Location = New System.Drawing.Point(151, 33)
        Me.t5.MaxLength = 6
        Me.t5.Name = "t5"
        Me.t5.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t5.ShortcutsEnabled = False
        Me.t5.Size = New System.Drawing.Size(61, 20)
        Me.t5.TabIndex = 250
        Me.t5.TypeAll = Fensaro.TypeAll.Adadi
        Me.t5.WatermarkText = "انتخاب با F1"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.Location = New System.Drawing.Point(224, 165)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(54, 15)
        Me.LabelX3.TabIndex = 249
        Me.LabelX3.Text = "شماره بیمه"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.Location = New System.Drawing.Point(224, 138)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(54, 15)
        Me.LabelX4.TabIndex = 248
        Me.LabelX4.Text = "شماره بیمه"
        '
        't14
        '
        Me.t14.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t14.Border.Class = "TextBoxBorder"
        Me.t14.Enabled = False
        Me.t14.Location = New System.Drawing.Point(323, 111)
        Me.t14.MaxLength = 150
        Me.t14.Name = "t14"
        Me.t14.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t14.Size = New System.Drawing.Size(142, 20)
        Me.t14.TabIndex = 243
        Me.t14.TypeAll = Fensaro.TypeAll.Matni
        '
        't13
        '
        Me.t13.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t13.Border.Class = "TextBoxBorder"
        Me.t13.Location = New System.Drawing.Point(464, 111)
        Me.t13.MaxLength = 6
        Me.t13.Name = "t13"
        Me.t13.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t13.ShortcutsEnabled = False
        Me.t13.Size = New System.Drawing.Size(61, 20)
        Me.t13.TabIndex = 242
        Me.t13.TypeAll = Fensaro.TypeAll.Adadi
        Me.t13.WatermarkText = "انتخاب با F1"
        '
        't11
        '
        Me.t11.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t11.Border.Class = "TextBoxBorder"
        Me.t11.Enabled = False
        Me.t11.Location = New System.Drawing.Point(323, 85)
        Me.t11.MaxLength = 150
        Me.t11.Name = "t11"
        Me.t11.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t11.Size = New System.Drawing.Size(142, 20)
        Me.t11.TabIndex = 241
        Me.t11.TypeAll = Fensaro.TypeAll.Matni
        '
        't10
        '
        Me.t10.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t10.Border.Class = "TextBoxBorder"
        Me.t10.Location = New System.Drawing.Point(464, 85)
        Me.t10.MaxLength = 6
        Me.t10.Name = "t10"
        Me.t10.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t10.ShortcutsEnabled = False
        Me.t10.Size = New System.Drawing.Size(61, 20)
        Me.t10.TabIndex = 240
        Me.t10.TypeAll = Fensaro.TypeAll.Adadi
        Me.t10.WatermarkText = "انتخاب با F1"
        '
        't8
        '
        Me.t8.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t8.Border.Class = "TextBoxBorder"
        Me.t8.Enabled = False
        Me.t8.Location = New System.Drawing.Point(323, 59)
        Me.t8.MaxLength = 150
        Me.t8.Name = "t8"
        Me.t8.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t8.Size = New System.Drawing.Size(142, 20)
        Me.t8.TabIndex = 239
        Me.t8.TypeAll = Fensaro.TypeAll.Matni
        '
        't7
        '
        Me.t7.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t7.Border.Class = "TextBoxBorder"
        Me.t7.Location = New System.Drawing.Point(464, 59)
        Me.t7.MaxLength = 6
        Me.t7.Name = "t7"
        Me.t7.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t7.ShortcutsEnabled = False
        Me.t7.Size = New System.Drawing.Size(61, 20)
        Me.t7.TabIndex = 238
        Me.t7.TypeAll = Fensaro.TypeAll.Adadi
        Me.t7.WatermarkText = "انتخاب با F1"
        '
        't4
        '
        Me.t4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t4.Border.Class = "TextBoxBorder"
        Me.t4.Enabled = False
        Me.t4.Location = New System.Drawing.Point(323, 33)
        Me.t4.MaxLength = 150
        Me.t4.Name = "t4"
        Me.t4.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t4.Size = New System.Drawing.Size(142, 20)
        Me.t4.TabIndex = 237
        Me.t4.TypeAll = Fensaro.TypeAll.Matni
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.Location = New System.Drawing.Point(464, 33)
        Me.t3.MaxLength = 6
        Me.t3.Name = "t3"
        Me.t3.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t3.ShortcutsEnabled = False
        Me.t3.Size = New System.Drawing.Size(61, 20)
        Me.t3.TabIndex = 236
        Me.t3.TypeAll = Fensaro.TypeAll.Adadi
        Me.t3.WatermarkText = "انتخاب با F1"
        '
        't21
        '
        Me.t21.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t21.Border.Class = "TextBoxBorder"
        Me.t21.Location = New System.Drawing.Point(22, 164)
        Me.t21.MaxLength = 10
        Me.t21.Name = "t21"
        Me.t21.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t21.ShortcutsEnabled = False
        Me.t21.Size = New System.Drawing.Size(190, 20)
        Me.t21.TabIndex = 235
        Me.t21.TypeAll = Fensaro.TypeAll.Adadi
        '
        't18
        '
        Me.t18.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t18.Border.Class = "TextBoxBorder"
        Me.t18.Location = New System.Drawing.Point(22, 137)
        Me.t18.MaxLength = 10
        Me.t18.Name = "t18"
        Me.t18.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t18.ShortcutsEnabled = False
        Me.t18.Size = New System.Drawing.Size(190, 20)
        Me.t18.TabIndex = 234
        Me.t18.TypeAll = Fensaro.TypeAll.Adadi
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.Location = New System.Drawing.Point(224, 86)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(54, 15)
        Me.LabelX2.TabIndex = 232
        Me.LabelX2.Text = "شماره بیمه"
        '
        't12
        '
        Me.t12.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t12.Border.Class = "TextBoxBorder"
        Me.t12.Location = New System.Drawing.Point(22, 85)
        Me.t12.MaxLength = 10
        Me.t12.Name = "t12"
        Me.t12.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t12.ShortcutsEnabled = False
        Me.t12.Size = New System.Drawing.Size(190, 20)
        Me.t12.TabIndex = 231
        Me.t12.TypeAll = Fensaro.TypeAll.Adadi
        '
        'c3
        '
        Me.c3.AutoSendFocus = CheckBx.autoSendFocus.[True]
        Me.c3.AutoSize = True
        Me.c3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.c3.Location = New System.Drawing.Point(545, 88)
        Me.c3.Name = "c3"
        Me.c3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c3.Size = New System.Drawing.Size(75, 15)
        Me.c3.TabIndex = 3
        Me.c3.Text = "بیمه درمانی"
        '
        'c1
        '
        Me.c1.AutoSendFocus = CheckBx.autoSendFocus.[True]
        Me.c1.AutoSize = True
        Me.c1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.c1.Location = New System.Drawing.Point(571, 36)
        Me.c1.Name = "c1"
        Me.c1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c1.Size = New System.Drawing.Size(49, 15)
        Me.c1.TabIndex = 1
        Me.c1.Text = "دارایی"
        '
        'c4
        '
        Me.c4.AutoSendFocus = CheckBx.autoSendFocus.[True]
        Me.c4.AutoSize = True
        Me.c4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.c4.Location = New System.Drawing.Point(543, 114)
        Me.c4.Name = "c4"
        Me.c4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c4.Size = New System.Drawing.Size(77, 15)
        Me.c4.TabIndex = 4
        Me.c4.Text = "بازنشستگی"
        '
        'c5
        '
        Me.c5.AutoSendFocus = CheckBx.autoSendFocus.[True]
        Me.c5.AutoSize = True
        Me.c5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.c5.Location = New System.Drawing.Point(543, 140)
        Me.c5.Name = "c5"
        Me.c5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c5.Size = New System.Drawing.Size(77, 15)
        Me.c5.TabIndex = 5
        Me.c5.Text = "بیمه تکمیلی"
        '
        'c6
        '
        Me.c6.AutoSendFocus = CheckBx.autoSendFocus.[True]
        Me.c6.AutoSize = True
        Me.c6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.c6.Location = New System.Drawing.Point(558, 166)
        Me.c6.Name = "c6"
        Me.c6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c6.Size = New System.Drawing.Size(61, 15)
        Me.c6.TabIndex = 6
        Me.c6.Text = "بیمه عمر"
        '
        'c2
        '
        Me.c2.AutoSendFocus = CheckBx.autoSendFocus.[True]
        Me.c2.AutoSize = True
        Me.c2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.c2.Location = New System.Drawing.Point(532, 62)
        Me.c2.Name = "c2"
        Me.c2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c2.Size = New System.Drawing.Size(88, 15)
        Me.c2.TabIndex = 2
        Me.c2.Text = "تامین اجتماعی"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.Location = New System.Drawing.Point(224, 60)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(54, 15)
        Me.LabelX1.TabIndex = 198
        Me.LabelX1.Text = "شماره بیمه"
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.Location = New System.Drawing.Point(224, 34)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(57, 15)
        Me.LabelX9.TabIndex = 213
        Me.LabelX9.Text = "گروه مالیاتی"
        '
        't9
        '
        Me.t9.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t9.Border.Class = "TextBoxBorder"
        Me.t9.Location = New System.Drawing.Point(22, 59)
        Me.t9.MaxLength = 8
        Me.t9.Name = "t9"
        Me.t9.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t9.ShortcutsEnabled = False
        Me.t9.Size = New System.Drawing.Size(190, 20)
        Me.t9.TabIndex = 197
        Me.t9.TypeAll = Fensaro.TypeAll.Adadi
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Enabled = False
        Me.t2.Location = New System.Drawing.Point(129, 37)
        Me.t2.MaxLength = 200
        Me.t2.Name = "t2"
        Me.t2.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t2.Size = New System.Drawing.Size(248, 20)
        Me.t2.TabIndex = 211
        Me.t2.TypeAll = Fensaro.TypeAll.Matni
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.Location = New System.Drawing.Point(508, 38)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(32, 15)
        Me.LabelX10.TabIndex = 210
        Me.LabelX10.Text = "پرسنل"
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Enabled = False
        Me.t1.Location = New System.Drawing.Point(374, 37)
        Me.t1.MaxLength = 10
        Me.t1.Name = "t1"
        Me.t1.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t1.Size = New System.Drawing.Size(128, 20)
        Me.t1.TabIndex = 209
        Me.t1.TypeAll = Fensaro.TypeAll.Matni
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripButton1, Me.ToolStripButton4, Me.ToolStripButton2, Me.ToolStripButton5, Me.ToolStripButton7, Me.ToolStripSeparator2, Me.ToolStripButton12, Me.ToolStripSeparator4})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(669, 25)
        Me.BindingNavigator1.TabIndex = 168
        Me.BindingNavigator1.Text = "BindingNavigator1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.SystemColors.Control
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "بازگشت -Esc"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "&ثبت - F4"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "&اصلاح - F8"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "حذف - F5"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "&چاپ - F6"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton12.Text = "He&lpراهنما"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        't17
        '
        Me.t17.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t17.Border.Class = "TextBoxBorder"
        Me.t17.Enabled = False
        Me.t17.Location = New System.Drawing.Point(246, 331)
        Me.t17.MaxLength = 150
        Me.t17.Name = "t17"
        Me.t17.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t17.Size = New System.Drawing.Size(142, 20)
        Me.t17.TabIndex = 245
        Me.t17.TypeAll = Fensaro.TypeAll.Matni
        Me.t17.Visible = False
        '
        't20
        '
        Me.t20.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t20.Border.Class = "TextBoxBorder"
        Me.t20.Enabled = False
        Me.t20.Location = New System.Drawing.Point(246, 357)
        Me.t20.MaxLength = 150
        Me.t20.Name = "t20"
        Me.t20.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t20.Size = New System.Drawing.Size(142, 20)
        Me.t20.TabIndex = 247
        Me.t20.TypeAll = Fensaro.TypeAll.Matni
        Me.t20.Visible = False
        '
        't16
        '
        Me.t16.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t16.Border.Class = "TextBoxBorder"
        Me.t16.Location = New System.Drawing.Point(387, 331)
        Me.t16.MaxLength = 6
        Me.t16.Name = "t16"
        Me.t16.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t16.ShortcutsEnabled = False
        Me.t16.Size = New System.Drawing.Size(61, 20)
        Me.t16.TabIndex = 244
        Me.t16.TypeAll = Fensaro.TypeAll.Adadi
        Me.t16.Visible = False
        Me.t16.WatermarkText = "انتخاب با F1"
        '
        't19
        '
        Me.t19.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t19.Border.Class = "TextBoxBorder"
        Me.t19.Location = New System.Drawing.Point(387, 357)
        Me.t19.MaxLength = 6
        Me.t19.Name = "t19"
        Me.t19.NoeEjbariAll = Fensaro.NoeEjbariAll.HichNabashad
        Me.t19.ShortcutsEnabled = False
        Me.t19.Size = New System.Drawing.Size(61, 20)
        Me.t19.TabIndex = 246
        Me.t19.TypeAll = Fensaro.TypeAll.Adadi
        Me.t19.Visible = False
        Me.t19.WatermarkText = "انتخاب با F1"
        '
        'F_Frm_Ev_Ahkam_Sayer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(669, 401)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(677, 435)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(677, 435)
        Me.Name = "F_Frm_Ev_Ahkam_Sayer"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                                     سا" & _
            "یر عوامل حکم انفرادی"
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.GroupPanel6.ResumeLayout(False)
        Me.GroupPanel6.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
