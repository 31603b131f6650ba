Partial Class Form_Taraze_Jame
    Inherits System.Windows.Forms.Form

    'توجه: روش زير براي Windows Form Designer الزامي است.
    'براي ويرايش با استفاده از Windows Form Designer از آن استفاده کنيد.  
    'در زمينه به روشي که ممکن است توسط ويرايشگر کد تغيير داده شود مشخص نگرديد.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Taraze_Jame))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.expandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.t6 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX
        Me.nm6 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t5 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX
        Me.nm5 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t4 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX
        Me.nm4 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t3 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX
        Me.nm3 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t2 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX
        Me.nm2 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t1 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX
        Me.nm1 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t12 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.n12 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t11 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.n11 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t510 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX
        Me.n10 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t59 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX
        Me.n59 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t58 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX
        Me.n58 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t57 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX
        Me.n57 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t56 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.n56 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t55 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.n55 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t54 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.n54 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t53 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.n53 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t52 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.n52 = New calriro.chekadTexbox.TextboxX_chekad
        Me.t51 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.n51 = New calriro.chekadTexbox.TextboxX_chekad
        Me.textEvents = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.tT18 = New calriro.chekadTexbox.TextboxX_chekad
        Me.tT17 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.tT15 = New calriro.chekadTexbox.TextboxX_chekad
        Me.tT13 = New calriro.chekadTexbox.TextboxX_chekad
        Me.tT16 = New calriro.chekadTexbox.TextboxX_chekad
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.RadioButtonT2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonT1 = New System.Windows.Forms.RadioButton
        Me.tT14 = New calriro.chekadTexbox.TextboxX_chekad
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.cT3 = New System.Windows.Forms.ComboBox
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.cT2 = New System.Windows.Forms.ComboBox
        Me.cT1 = New System.Windows.Forms.ComboBox
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.DotNetBarManager1 = New DevComponents.DotNetBar.DotNetBarManager(Me.components)
        Me.DockSite4 = New DevComponents.DotNetBar.DockSite
        Me.DockSite1 = New DevComponents.DotNetBar.DockSite
        Me.DockSite2 = New DevComponents.DotNetBar.DockSite
        Me.DockSite8 = New DevComponents.DotNetBar.DockSite
        Me.DockSite5 = New DevComponents.DotNetBar.DockSite
        Me.DockSite6 = New DevComponents.DotNetBar.DockSite
        Me.DockSite7 = New DevComponents.DotNetBar.DockSite
        Me.DockSite3 = New DevComponents.DotNetBar.DockSite
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.PanelEx1.SuspendLayout()
        Me.expandablePanel1.SuspendLayout()
        Me.GroupPanel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel1.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.expandablePanel1)
        Me.PanelEx1.Controls.Add(Me.PictureBox1)
        Me.PanelEx1.Controls.Add(Me.Button1)
        Me.PanelEx1.Controls.Add(Me.GroupPanel1)
        Me.PanelEx1.Controls.Add(Me.GroupPanel3)
        Me.PanelEx1.Controls.Add(Me.GroupPanel2)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(638, 527)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 13
        '
        'expandablePanel1
        '
        Me.expandablePanel1.AntiAlias = False
        Me.expandablePanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.expandablePanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.expandablePanel1.Controls.Add(Me.GroupPanel4)
        Me.expandablePanel1.Controls.Add(Me.textEvents)
        Me.expandablePanel1.ExpandOnTitleClick = True
        Me.expandablePanel1.Location = New System.Drawing.Point(7, 30)
        Me.expandablePanel1.Name = "expandablePanel1"
        Me.expandablePanel1.Size = New System.Drawing.Size(637, 268)
        Me.expandablePanel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.expandablePanel1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.expandablePanel1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.expandablePanel1.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.expandablePanel1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBorder
        Me.expandablePanel1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.expandablePanel1.Style.GradientAngle = 90
        Me.expandablePanel1.TabIndex = 33
        Me.expandablePanel1.Text = "فیلتر کدینگ"
        Me.expandablePanel1.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.expandablePanel1.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.expandablePanel1.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.expandablePanel1.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.expandablePanel1.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.expandablePanel1.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.expandablePanel1.TitleStyle.GradientAngle = 90
        Me.expandablePanel1.TitleText = "<b>فیلتر کدینگ</b>"
        '
        'GroupPanel4
        '
        Me.GroupPanel4.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.t6)
        Me.GroupPanel4.Controls.Add(Me.LabelX24)
        Me.GroupPanel4.Controls.Add(Me.nm6)
        Me.GroupPanel4.Controls.Add(Me.t5)
        Me.GroupPanel4.Controls.Add(Me.LabelX25)
        Me.GroupPanel4.Controls.Add(Me.nm5)
        Me.GroupPanel4.Controls.Add(Me.t4)
        Me.GroupPanel4.Controls.Add(Me.LabelX22)
        Me.GroupPanel4.Controls.Add(Me.nm4)
        Me.GroupPanel4.Controls.Add(Me.t3)
        Me.GroupPanel4.Controls.Add(Me.LabelX23)
        Me.GroupPanel4.Controls.Add(Me.nm3)
        Me.GroupPanel4.Controls.Add(Me.t2)
        Me.GroupPanel4.Controls.Add(Me.LabelX20)
        Me.GroupPanel4.Controls.Add(Me.nm2)
        Me.GroupPanel4.Controls.Add(Me.t1)
        Me.GroupPanel4.Controls.Add(Me.LabelX21)
        Me.GroupPanel4.Controls.Add(Me.nm1)
        Me.GroupPanel4.Controls.Add(Me.t12)
        Me.GroupPanel4.Controls.Add(Me.LabelX10)
        Me.GroupPanel4.Controls.Add(Me.n12)
        Me.GroupPanel4.Controls.Add(Me.t11)
        Me.GroupPanel4.Controls.Add(Me.LabelX15)
        Me.GroupPanel4.Controls.Add(Me.n11)
        Me.GroupPanel4.Controls.Add(Me.t510)
        Me.GroupPanel4.Controls.Add(Me.LabelX16)
        Me.GroupPanel4.Controls.Add(Me.n10)
        Me.GroupPanel4.Controls.Add(Me.t59)
        Me.GroupPanel4.Controls.Add(Me.LabelX17)
        Me.GroupPanel4.Controls.Add(Me.n59)
        Me.GroupPanel4.Controls.Add(Me.t58)
        Me.GroupPanel4.Controls.Add(Me.LabelX18)
        Me.GroupPanel4.Controls.Add(Me.n58)
        Me.GroupPanel4.Controls.Add(Me.t57)
        Me.GroupPanel4.Controls.Add(Me.LabelX19)
        Me.GroupPanel4.Controls.Add(Me.n57)
        Me.GroupPanel4.Controls.Add(Me.t56)
        Me.GroupPanel4.Controls.Add(Me.LabelX13)
        Me.GroupPanel4.Controls.Add(Me.n56)
        Me.GroupPanel4.Controls.Add(Me.t55)
        Me.GroupPanel4.Controls.Add(Me.LabelX14)
        Me.GroupPanel4.Controls.Add(Me.n55)
        Me.GroupPanel4.Controls.Add(Me.t54)
        Me.GroupPanel4.Controls.Add(Me.LabelX11)
        Me.GroupPanel4.Controls.Add(Me.n54)
        Me.GroupPanel4.Controls.Add(Me.t53)
        Me.GroupPanel4.Controls.Add(Me.LabelX12)
        Me.GroupPanel4.Controls.Add(Me.n53)
        Me.GroupPanel4.Controls.Add(Me.t52)
        Me.GroupPanel4.Controls.Add(Me.LabelX6)
        Me.GroupPanel4.Controls.Add(Me.n52)
        Me.GroupPanel4.Controls.Add(Me.t51)
        Me.GroupPanel4.Controls.Add(Me.LabelX4)
        Me.GroupPanel4.Controls.Add(Me.n51)
        Me.GroupPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel4.Location = New System.Drawing.Point(0, 26)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(637, 242)
        '
        '
        '
        Me.GroupPanel4.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel4.Style.BackColorGradientAngle = 90
        Me.GroupPanel4.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel4.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderBottomWidth = 1
        Me.GroupPanel4.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel4.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderLeftWidth = 1
        Me.GroupPanel4.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderRightWidth = 1
        Me.GroupPanel4.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderTopWidth = 1
        Me.GroupPanel4.Style.CornerDiameter = 4
        Me.GroupPanel4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel4.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel4.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel4.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel4.TabIndex = 30
        '
        't6
        '
        Me.t6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t6.Border.Class = "TextBoxBorder"
        Me.t6.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t6.Location = New System.Drawing.Point(191, 211)
        Me.t6.Name = "t6"
        Me.t6.ReadOnly = True
        Me.t6.Size = New System.Drawing.Size(58, 20)
        Me.t6.TabIndex = 65
        Me.t6.type = calriro.chekadTexbox.type.Normal
        Me.t6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t6.WatermarkText = "انتخاب باF1"
        '
        'LabelX24
        '
        Me.LabelX24.AutoSize = True
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.Location = New System.Drawing.Point(261, 213)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(9, 15)
        Me.LabelX24.TabIndex = 64
        Me.LabelX24.Text = "تا"
        Me.LabelX24.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'nm6
        '
        Me.nm6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.nm6.Border.Class = "TextBoxBorder"
        Me.nm6.Enabled = False
        Me.nm6.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.nm6.Location = New System.Drawing.Point(23, 211)
        Me.nm6.Name = "nm6"
        Me.nm6.Size = New System.Drawing.Size(169, 20)
        Me.nm6.TabIndex = 63
        Me.nm6.type = calriro.chekadTexbox.type.Normal
        Me.nm6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't5
        '
        Me.t5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t5.Border.Class = "TextBoxBorder"
        Me.t5.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t5.Location = New System.Drawing.Point(468, 211)
        Me.t5.Name = "t5"
        Me.t5.ReadOnly = True
        Me.t5.Size = New System.Drawing.Size(58, 20)
        Me.t5.TabIndex = 62
        Me.t5.type = calriro.chekadTexbox.type.Normal
        Me.t5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t5.WatermarkText = "انتخاب باF1"
        '
        'LabelX25
        '
        Me.LabelX25.AutoSize = True
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        Me.LabelX25.Location = New System.Drawing.Point(532, 213)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(78, 15)
        Me.LabelX25.TabIndex = 61
        Me.LabelX25.Text = "سطح4 وابسته از"
        Me.LabelX25.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'nm5
        '
        Me.nm5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.nm5.Border.Class = "TextBoxBorder"
        Me.nm5.Enabled = False
        Me.nm5.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.nm5.Location = New System.Drawing.Point(300, 211)
        Me.nm5.Name = "nm5"
        Me.nm5.Size = New System.Drawing.Size(169, 20)
        Me.nm5.TabIndex = 60
        Me.nm5.type = calriro.chekadTexbox.type.Normal
        Me.nm5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't4
        '
        Me.t4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t4.Border.Class = "TextBoxBorder"
        Me.t4.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t4.Location = New System.Drawing.Point(191, 185)
        Me.t4.Name = "t4"
        Me.t4.ReadOnly = True
        Me.t4.Size = New System.Drawing.Size(58, 20)
        Me.t4.TabIndex = 59
        Me.t4.type = calriro.chekadTexbox.type.Normal
        Me.t4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t4.WatermarkText = "انتخاب باF1"
        '
        'LabelX22
        '
        Me.LabelX22.AutoSize = True
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        Me.LabelX22.Location = New System.Drawing.Point(261, 187)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(9, 15)
        Me.LabelX22.TabIndex = 58
        Me.LabelX22.Text = "تا"
        Me.LabelX22.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'nm4
        '
        Me.nm4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.nm4.Border.Class = "TextBoxBorder"
        Me.nm4.Enabled = False
        Me.nm4.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.nm4.Location = New System.Drawing.Point(23, 185)
        Me.nm4.Name = "nm4"
        Me.nm4.Size = New System.Drawing.Size(169, 20)
        Me.nm4.TabIndex = 57
        Me.nm4.type = calriro.chekadTexbox.type.Normal
        Me.nm4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t3.Location = New System.Drawing.Point(468, 185)
        Me.t3.Name = "t3"
        Me.t3.ReadOnly = True
        Me.t3.Size = New System.Drawing.Size(58, 20)
        Me.t3.TabIndex = 56
        Me.t3.type = calriro.chekadTexbox.type.Normal
        Me.t3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t3.WatermarkText = "انتخاب باF1"
        '
        'LabelX23
        '
        Me.LabelX23.AutoSize = True
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.Location = New System.Drawing.Point(532, 187)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(78, 15)
        Me.LabelX23.TabIndex = 55
        Me.LabelX23.Text = "سطح3 وابسته از"
        Me.LabelX23.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'nm3
        '
        Me.nm3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.nm3.Border.Class = "TextBoxBorder"
        Me.nm3.Enabled = False
        Me.nm3.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.nm3.Location = New System.Drawing.Point(300, 185)
        Me.nm3.Name = "nm3"
        Me.nm3.Size = New System.Drawing.Size(169, 20)
        Me.nm3.TabIndex = 54
        Me.nm3.type = calriro.chekadTexbox.type.Normal
        Me.nm3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t2.Location = New System.Drawing.Point(192, 159)
        Me.t2.Name = "t2"
        Me.t2.ReadOnly = True
        Me.t2.Size = New System.Drawing.Size(58, 20)
        Me.t2.TabIndex = 53
        Me.t2.type = calriro.chekadTexbox.type.Normal
        Me.t2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t2.WatermarkText = "انتخاب باF1"
        '
        'LabelX20
        '
        Me.LabelX20.AutoSize = True
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.Location = New System.Drawing.Point(262, 161)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(9, 15)
        Me.LabelX20.TabIndex = 52
        Me.LabelX20.Text = "تا"
        Me.LabelX20.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'nm2
        '
        Me.nm2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.nm2.Border.Class = "TextBoxBorder"
        Me.nm2.Enabled = False
        Me.nm2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.nm2.Location = New System.Drawing.Point(24, 159)
        Me.nm2.Name = "nm2"
        Me.nm2.Size = New System.Drawing.Size(169, 20)
        Me.nm2.TabIndex = 51
        Me.nm2.type = calriro.chekadTexbox.type.Normal
        Me.nm2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t1.Location = New System.Drawing.Point(469, 159)
        Me.t1.Name = "t1"
        Me.t1.ReadOnly = True
        Me.t1.Size = New System.Drawing.Size(58, 20)
        Me.t1.TabIndex = 50
        Me.t1.type = calriro.chekadTexbox.type.Normal
        Me.t1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t1.WatermarkText = "انتخاب باF1"
        '
        'LabelX21
        '
        Me.LabelX21.AutoSize = True
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.Location = New System.Drawing.Point(532, 161)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(78, 15)
        Me.LabelX21.TabIndex = 49
        Me.LabelX21.Text = "سطح2 وابسته از"
        Me.LabelX21.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'nm1
        '
        Me.nm1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.nm1.Border.Class = "TextBoxBorder"
        Me.nm1.Enabled = False
        Me.nm1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.nm1.Location = New System.Drawing.Point(301, 159)
        Me.nm1.Name = "nm1"
        Me.nm1.Size = New System.Drawing.Size(169, 20)
        Me.nm1.TabIndex = 48
        Me.nm1.type = calriro.chekadTexbox.type.Normal
        Me.nm1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't12
        '
        Me.t12.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t12.Border.Class = "TextBoxBorder"
        Me.t12.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t12.Location = New System.Drawing.Point(192, 133)
        Me.t12.Name = "t12"
        Me.t12.ReadOnly = True
        Me.t12.Size = New System.Drawing.Size(58, 20)
        Me.t12.TabIndex = 47
        Me.t12.type = calriro.chekadTexbox.type.Normal
        Me.t12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t12.WatermarkText = "انتخاب باF1"
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.Location = New System.Drawing.Point(262, 135)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(9, 15)
        Me.LabelX10.TabIndex = 46
        Me.LabelX10.Text = "تا"
        Me.LabelX10.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'n12
        '
        Me.n12.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.n12.Border.Class = "TextBoxBorder"
        Me.n12.Enabled = False
        Me.n12.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n12.Location = New System.Drawing.Point(24, 133)
        Me.n12.Name = "n12"
        Me.n12.Size = New System.Drawing.Size(169, 20)
        Me.n12.TabIndex = 45
        Me.n12.type = calriro.chekadTexbox.type.Normal
        Me.n12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't11
        '
        Me.t11.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t11.Border.Class = "TextBoxBorder"
        Me.t11.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t11.Location = New System.Drawing.Point(469, 133)
        Me.t11.Name = "t11"
        Me.t11.ReadOnly = True
        Me.t11.Size = New System.Drawing.Size(58, 20)
        Me.t11.TabIndex = 44
        Me.t11.type = calriro.chekadTexbox.type.Normal
        Me.t11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t11.WatermarkText = "انتخاب باF1"
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.Location = New System.Drawing.Point(532, 135)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(78, 15)
        Me.LabelX15.TabIndex = 43
        Me.LabelX15.Text = "سطح1 وابسته از"
        Me.LabelX15.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'n11
        '
        Me.n11.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.n11.Border.Class = "TextBoxBorder"
        Me.n11.Enabled = False
        Me.n11.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n11.Location = New System.Drawing.Point(301, 133)
        Me.n11.Name = "n11"
        Me.n11.Size = New System.Drawing.Size(169, 20)
        Me.n11.TabIndex = 42
        Me.n11.type = calriro.chekadTexbox.type.Normal
        Me.n11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't510
        '
        Me.t510.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t510.Border.Class = "TextBoxBorder"
        Me.t510.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t510.Location = New System.Drawing.Point(192, 107)
        Me.t510.Name = "t510"
        Me.t510.ReadOnly = True
        Me.t510.Size = New System.Drawing.Size(58, 20)
        Me.t510.TabIndex = 41
        Me.t510.type = calriro.chekadTexbox.type.Normal
        Me.t510.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t510.WatermarkText = "انتخاب باF1"
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.Location = New System.Drawing.Point(262, 109)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(9, 15)
        Me.LabelX16.TabIndex = 40
        Me.LabelX16.Text = "تا"
        Me.LabelX16.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'n10
        '
        Me.n10.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.n10.Border.Class = "TextBoxBorder"
        Me.n10.Enabled = False
        Me.n10.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n10.Location = New System.Drawing.Point(24, 107)
        Me.n10.Name = "n10"
        Me.n10.Size = New System.Drawing.Size(169, 20)
        Me.n10.TabIndex = 39
        Me.n10.type = calriro.chekadTexbox.type.Normal
        Me.n10.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't59
        '
        Me.t59.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t59.Border.Class = "TextBoxBorder"
        Me.t59.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t59.Location = New System.Drawing.Point(469, 107)
        Me.t59.Name = "t59"
        Me.t59.ReadOnly = True
        Me.t59.Size = New System.Drawing.Size(58, 20)
        Me.t59.TabIndex = 38
        Me.t59.type = calriro.chekadTexbox.type.Normal
        Me.t59.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t59.WatermarkText = "انتخاب باF1"
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.Location = New System.Drawing.Point(544, 109)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(66, 15)
        Me.LabelX17.TabIndex = 37
        Me.LabelX17.Text = "گروه وابسته از"
        Me.LabelX17.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'n59
        '
        Me.n59.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.n59.Border.Class = "TextBoxBorder"
        Me.n59.Enabled = False
        Me.n59.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n59.Location = New System.Drawing.Point(301, 107)
        Me.n59.Name = "n59"
        Me.n59.Size = New System.Drawing.Size(169, 20)
        Me.n59.TabIndex = 36
        Me.n59.type = calriro.chekadTexbox.type.Normal
        Me.n59.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't58
        '
        Me.t58.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t58.Border.Class = "TextBoxBorder"
        Me.t58.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t58.Location = New System.Drawing.Point(192, 81)
        Me.t58.Name = "t58"
        Me.t58.ReadOnly = True
        Me.t58.Size = New System.Drawing.Size(58, 20)
        Me.t58.TabIndex = 35
        Me.t58.type = calriro.chekadTexbox.type.Normal
        Me.t58.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t58.WatermarkText = "انتخاب باF1"
        '
        'LabelX18
        '
        Me.LabelX18.AutoSize = True
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.Location = New System.Drawing.Point(262, 83)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(9, 15)
        Me.LabelX18.TabIndex = 34
        Me.LabelX18.Text = "تا"
        Me.LabelX18.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'n58
        '
        Me.n58.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.n58.Border.Class = "TextBoxBorder"
        Me.n58.Enabled = False
        Me.n58.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n58.Location = New System.Drawing.Point(24, 81)
        Me.n58.Name = "n58"
        Me.n58.Size = New System.Drawing.Size(169, 20)
        Me.n58.TabIndex = 33
        Me.n58.type = calriro.chekadTexbox.type.Normal
        Me.n58.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't57
        '
        Me.t57.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t57.Border.Class = "TextBoxBorder"
        Me.t57.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t57.Location = New System.Drawing.Point(469, 81)
        Me.t57.Name = "t57"
        Me.t57.ReadOnly = True
        Me.t57.Size = New System.Drawing.Size(58, 20)
        Me.t57.TabIndex = 32
        Me.t57.type = calriro.chekadTexbox.type.Normal
        Me.t57.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t57.WatermarkText = "انتخاب باF1"
        '
        'LabelX19
        '
        Me.LabelX19.AutoSize = True
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.Location = New System.Drawing.Point(554, 83)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(56, 15)
        Me.LabelX19.TabIndex = 31
        Me.LabelX19.Text = "تفصیلی 2 از"
        Me.LabelX19.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'n57
        '
        Me.n57.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.n57.Border.Class = "TextBoxBorder"
        Me.n57.Enabled = False
        Me.n57.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n57.Location = New System.Drawing.Point(301, 81)
        Me.n57.Name = "n57"
        Me.n57.Size = New System.Drawing.Size(169, 20)
        Me.n57.TabIndex = 30
        Me.n57.type = calriro.chekadTexbox.type.Normal
        Me.n57.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't56
        '
        Me.t56.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t56.Border.Class = "TextBoxBorder"
        Me.t56.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t56.Location = New System.Drawing.Point(192, 55)
        Me.t56.Name = "t56"
        Me.t56.ReadOnly = True
        Me.t56.Size = New System.Drawing.Size(58, 20)
        Me.t56.TabIndex = 29
        Me.t56.type = calriro.chekadTexbox.type.Normal
        Me.t56.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t56.WatermarkText = "انتخاب باF1"
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.Location = New System.Drawing.Point(262, 57)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(9, 15)
        Me.LabelX13.TabIndex = 28
        Me.LabelX13.Text = "تا"
        Me.LabelX13.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'n56
        '
        Me.n56.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.n56.Border.Class = "TextBoxBorder"
        Me.n56.Enabled = False
        Me.n56.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n56.Location = New System.Drawing.Point(24, 55)
        Me.n56.Name = "n56"
        Me.n56.Size = New System.Drawing.Size(169, 20)
        Me.n56.TabIndex = 27
        Me.n56.type = calriro.chekadTexbox.type.Normal
        Me.n56.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't55
        '
        Me.t55.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t55.Border.Class = "TextBoxBorder"
        Me.t55.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t55.Location = New System.Drawing.Point(469, 55)
        Me.t55.Name = "t55"
        Me.t55.ReadOnly = True
        Me.t55.Size = New System.Drawing.Size(58, 20)
        Me.t55.TabIndex = 26
        Me.t55.type = calriro.chekadTexbox.type.Normal
        Me.t55.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t55.WatermarkText = "انتخاب باF1"
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.Location = New System.Drawing.Point(554, 57)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(56, 15)
        Me.LabelX14.TabIndex = 25
        Me.LabelX14.Text = "تفصیلی 1 از"
        Me.LabelX14.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'n55
        '
        Me.n55.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.n55.Border.Class = "TextBoxBorder"
        Me.n55.Enabled = False
        Me.n55.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n55.Location = New System.Drawing.Point(301, 55)
        Me.n55.Name = "n55"
        Me.n55.Size = New System.Drawing.Size(169, 20)
        Me.n55.TabIndex = 24
        Me.n55.type = calriro.chekadTexbox.type.Normal
        Me.n55.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't54
        '
        Me.t54.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t54.Border.Class = "TextBoxBorder"
        Me.t54.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t54.Location = New System.Drawing.Point(192, 29)
        Me.t54.Name = "t54"
        Me.t54.ReadOnly = True
        Me.t54.Size = New System.Drawing.Size(58, 20)
        Me.t54.TabIndex = 23
        Me.t54.type = calriro.chekadTexbox.type.Normal
        Me.t54.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t54.WatermarkText = "انتخاب باF1"
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.Location = New System.Drawing.Point(262, 31)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(9, 15)
        Me.LabelX11.TabIndex = 22
        Me.LabelX11.Text = "تا"
        Me.LabelX11.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'n54
        '
        Me.n54.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.n54.Border.Class = "TextBoxBorder"
        Me.n54.Enabled = False
        Me.n54.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n54.Location = New System.Drawing.Point(24, 29)
        Me.n54.Name = "n54"
        Me.n54.Size = New System.Drawing.Size(169, 20)
        Me.n54.TabIndex = 21
        Me.n54.type = calriro.chekadTexbox.type.Normal
        Me.n54.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't53
        '
        Me.t53.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t53.Border.Class = "TextBoxBorder"
        Me.t53.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t53.Location = New System.Drawing.Point(469, 29)
        Me.t53.Name = "t53"
        Me.t53.ReadOnly = True
        Me.t53.Size = New System.Drawing.Size(58, 20)
        Me.t53.TabIndex = 20
        Me.t53.type = calriro.chekadTexbox.type.Normal
        Me.t53.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t53.WatermarkText = "انتخاب باF1"
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.Location = New System.Drawing.Point(575, 31)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(35, 15)
        Me.LabelX12.TabIndex = 19
        Me.LabelX12.Text = "معین از"
        Me.LabelX12.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'n53
        '
        Me.n53.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.n53.Border.Class = "TextBoxBorder"
        Me.n53.Enabled = False
        Me.n53.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n53.Location = New System.Drawing.Point(301, 29)
        Me.n53.Name = "n53"
        Me.n53.Size = New System.Drawing.Size(169, 20)
        Me.n53.TabIndex = 18
        Me.n53.type = calriro.chekadTexbox.type.Normal
        Me.n53.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't52
        '
        Me.t52.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t52.Border.Class = "TextBoxBorder"
        Me.t52.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t52.Location = New System.Drawing.Point(192, 3)
        Me.t52.Name = "t52"
        Me.t52.ReadOnly = True
        Me.t52.Size = New System.Drawing.Size(58, 20)
        Me.t52.TabIndex = 17
        Me.t52.type = calriro.chekadTexbox.type.Normal
        Me.t52.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t52.WatermarkText = "انتخاب باF1"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.Location = New System.Drawing.Point(262, 5)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(9, 15)
        Me.LabelX6.TabIndex = 16
        Me.LabelX6.Text = "تا"
        Me.LabelX6.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'n52
        '
        Me.n52.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.n52.Border.Class = "TextBoxBorder"
        Me.n52.Enabled = False
        Me.n52.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n52.Location = New System.Drawing.Point(24, 3)
        Me.n52.Name = "n52"
        Me.n52.Size = New System.Drawing.Size(169, 20)
        Me.n52.TabIndex = 15
        Me.n52.type = calriro.chekadTexbox.type.Normal
        Me.n52.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't51
        '
        Me.t51.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t51.Border.Class = "TextBoxBorder"
        Me.t51.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t51.Location = New System.Drawing.Point(469, 3)
        Me.t51.Name = "t51"
        Me.t51.ReadOnly = True
        Me.t51.Size = New System.Drawing.Size(58, 20)
        Me.t51.TabIndex = 14
        Me.t51.type = calriro.chekadTexbox.type.Normal
        Me.t51.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t51.WatermarkText = "انتخاب باF1"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.Location = New System.Drawing.Point(585, 5)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(25, 15)
        Me.LabelX4.TabIndex = 13
        Me.LabelX4.Text = "کل از"
        Me.LabelX4.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'n51
        '
        Me.n51.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.n51.Border.Class = "TextBoxBorder"
        Me.n51.Enabled = False
        Me.n51.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n51.Location = New System.Drawing.Point(301, 3)
        Me.n51.Name = "n51"
        Me.n51.Size = New System.Drawing.Size(169, 20)
        Me.n51.TabIndex = 12
        Me.n51.type = calriro.chekadTexbox.type.Normal
        Me.n51.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'textEvents
        '
        Me.textEvents.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.textEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textEvents.Location = New System.Drawing.Point(0, 26)
        Me.textEvents.Multiline = True
        Me.textEvents.Name = "textEvents"
        Me.textEvents.Size = New System.Drawing.Size(637, 242)
        Me.textEvents.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 62)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(644, 236)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 32
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-90, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.LabelX9)
        Me.GroupPanel1.Controls.Add(Me.tT18)
        Me.GroupPanel1.Controls.Add(Me.tT17)
        Me.GroupPanel1.Controls.Add(Me.LabelX1)
        Me.GroupPanel1.Location = New System.Drawing.Point(10, 401)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(631, 35)
        '
        '
        '
        Me.GroupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel1.TabIndex = 28
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.Location = New System.Drawing.Point(181, 6)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(9, 15)
        Me.LabelX9.TabIndex = 16
        Me.LabelX9.Text = "تا"
        Me.LabelX9.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'tT18
        '
        '
        '
        '
        Me.tT18.Border.Class = "TextBoxBorder"
        Me.tT18.Location = New System.Drawing.Point(33, 4)
        Me.tT18.MaxLength = 30
        Me.tT18.Name = "tT18"
        Me.tT18.Size = New System.Drawing.Size(128, 20)
        Me.tT18.TabIndex = 15
        Me.tT18.type = calriro.chekadTexbox.type.Normal
        Me.tT18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'tT17
        '
        '
        '
        '
        Me.tT17.Border.Class = "TextBoxBorder"
        Me.tT17.Location = New System.Drawing.Point(375, 4)
        Me.tT17.MaxLength = 30
        Me.tT17.Name = "tT17"
        Me.tT17.Size = New System.Drawing.Size(128, 20)
        Me.tT17.TabIndex = 14
        Me.tT17.type = calriro.chekadTexbox.type.Normal
        Me.tT17.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(509, 6)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(38, 15)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "مبلغ از "
        Me.LabelX1.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'GroupPanel3
        '
        Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.tT15)
        Me.GroupPanel3.Controls.Add(Me.tT13)
        Me.GroupPanel3.Controls.Add(Me.tT16)
        Me.GroupPanel3.Controls.Add(Me.LabelX5)
        Me.GroupPanel3.Controls.Add(Me.LabelX3)
        Me.GroupPanel3.Controls.Add(Me.RadioButtonT2)
        Me.GroupPanel3.Controls.Add(Me.RadioButtonT1)
        Me.GroupPanel3.Controls.Add(Me.tT14)
        Me.GroupPanel3.Location = New System.Drawing.Point(10, 304)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(631, 91)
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
        Me.GroupPanel3.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel3.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel3.TabIndex = 27
        Me.GroupPanel3.Text = "براساس"
        '
        'tT15
        '
        Me.tT15.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tT15.Border.Class = "TextBoxBorder"
        Me.tT15.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tT15.Location = New System.Drawing.Point(399, 38)
        Me.tT15.MaxLength = 10
        Me.tT15.Name = "tT15"
        Me.tT15.Size = New System.Drawing.Size(104, 20)
        Me.tT15.TabIndex = 14
        Me.tT15.type = calriro.chekadTexbox.type.shamsi_date
        Me.tT15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'tT13
        '
        Me.tT13.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tT13.Border.Class = "TextBoxBorder"
        Me.tT13.Location = New System.Drawing.Point(399, 12)
        Me.tT13.MaxLength = 6
        Me.tT13.Name = "tT13"
        Me.tT13.Size = New System.Drawing.Size(104, 20)
        Me.tT13.TabIndex = 13
        Me.tT13.type = calriro.chekadTexbox.type.Normal
        Me.tT13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'tT16
        '
        Me.tT16.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tT16.Border.Class = "TextBoxBorder"
        Me.tT16.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tT16.Location = New System.Drawing.Point(57, 38)
        Me.tT16.MaxLength = 10
        Me.tT16.Name = "tT16"
        Me.tT16.Size = New System.Drawing.Size(104, 20)
        Me.tT16.TabIndex = 12
        Me.tT16.type = calriro.chekadTexbox.type.shamsi_date
        Me.tT16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX5.Location = New System.Drawing.Point(180, 12)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(9, 15)
        Me.LabelX5.TabIndex = 11
        Me.LabelX5.Text = "تا"
        Me.LabelX5.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX3.Location = New System.Drawing.Point(180, 43)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(9, 15)
        Me.LabelX3.TabIndex = 10
        Me.LabelX3.Text = "تا"
        Me.LabelX3.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'RadioButtonT2
        '
        Me.RadioButtonT2.AutoSize = True
        Me.RadioButtonT2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.RadioButtonT2.Location = New System.Drawing.Point(512, 38)
        Me.RadioButtonT2.Name = "RadioButtonT2"
        Me.RadioButtonT2.Size = New System.Drawing.Size(56, 17)
        Me.RadioButtonT2.TabIndex = 9
        Me.RadioButtonT2.Text = "تاریخ از"
        Me.RadioButtonT2.UseVisualStyleBackColor = True
        '
        'RadioButtonT1
        '
        Me.RadioButtonT1.AutoSize = True
        Me.RadioButtonT1.Checked = True
        Me.RadioButtonT1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.RadioButtonT1.Location = New System.Drawing.Point(509, 12)
        Me.RadioButtonT1.Name = "RadioButtonT1"
        Me.RadioButtonT1.Size = New System.Drawing.Size(59, 17)
        Me.RadioButtonT1.TabIndex = 8
        Me.RadioButtonT1.TabStop = True
        Me.RadioButtonT1.Text = "سند از "
        Me.RadioButtonT1.UseVisualStyleBackColor = True
        '
        'tT14
        '
        Me.tT14.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tT14.Border.Class = "TextBoxBorder"
        Me.tT14.Location = New System.Drawing.Point(57, 12)
        Me.tT14.MaxLength = 6
        Me.tT14.Name = "tT14"
        Me.tT14.Size = New System.Drawing.Size(104, 20)
        Me.tT14.TabIndex = 7
        Me.tT14.type = calriro.chekadTexbox.type.Normal
        Me.tT14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'GroupPanel2
        '
        Me.GroupPanel2.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.ComboBox1)
        Me.GroupPanel2.Controls.Add(Me.LabelX26)
        Me.GroupPanel2.Controls.Add(Me.LabelX8)
        Me.GroupPanel2.Controls.Add(Me.cT3)
        Me.GroupPanel2.Controls.Add(Me.LabelX7)
        Me.GroupPanel2.Controls.Add(Me.cT2)
        Me.GroupPanel2.Controls.Add(Me.cT1)
        Me.GroupPanel2.Controls.Add(Me.LabelX2)
        Me.GroupPanel2.Location = New System.Drawing.Point(10, 442)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(631, 78)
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
        Me.GroupPanel2.TabIndex = 26
        Me.GroupPanel2.Text = "نحوه نمایش"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.White
        Me.ComboBox1.ForeColor = System.Drawing.Color.Black
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"همه", "سایر", "جاری", "عمرانی"})
        Me.ComboBox1.Location = New System.Drawing.Point(3, 18)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(89, 21)
        Me.ComboBox1.TabIndex = 76
        '
        'LabelX26
        '
        Me.LabelX26.AutoSize = True
        Me.LabelX26.Location = New System.Drawing.Point(98, 21)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(52, 15)
        Me.LabelX26.TabIndex = 75
        Me.LabelX26.Text = "نوع پرداخت"
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.Location = New System.Drawing.Point(261, 21)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(55, 15)
        Me.LabelX8.TabIndex = 49
        Me.LabelX8.Text = "نحوه نمایش"
        Me.LabelX8.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'cT3
        '
        Me.cT3.BackColor = System.Drawing.Color.White
        Me.cT3.FormattingEnabled = True
        Me.cT3.Items.AddRange(New Object() {"مانده غير صفر", "مانده صفر", "همه حسابها"})
        Me.cT3.Location = New System.Drawing.Point(156, 18)
        Me.cT3.Name = "cT3"
        Me.cT3.Size = New System.Drawing.Size(99, 21)
        Me.cT3.TabIndex = 48
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(418, 21)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(40, 15)
        Me.LabelX7.TabIndex = 0
        Me.LabelX7.Text = "نوع سند"
        Me.LabelX7.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'cT2
        '
        Me.cT2.FormattingEnabled = True
        Me.cT2.Items.AddRange(New Object() {"اسناد موقت", "اسناد پيش نويس ", "اسناد دايم", "کلیه اسناد"})
        Me.cT2.Location = New System.Drawing.Point(325, 18)
        Me.cT2.Name = "cT2"
        Me.cT2.Size = New System.Drawing.Size(87, 21)
        Me.cT2.TabIndex = 47
        Me.cT2.Text = "اسناد موقت"
        '
        'cT1
        '
        Me.cT1.FormattingEnabled = True
        Me.cT1.Items.AddRange(New Object() {"چهار ستونی ", "دو ستونی", "شش ستونی", "هشت ستونی"})
        Me.cT1.Location = New System.Drawing.Point(466, 18)
        Me.cT1.Name = "cT1"
        Me.cT1.Size = New System.Drawing.Size(95, 21)
        Me.cT1.TabIndex = 46
        Me.cT1.Text = "چهار ستونی "
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(567, 21)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(53, 15)
        Me.LabelX2.TabIndex = 44
        Me.LabelX2.Text = "تعداد ستون"
        Me.LabelX2.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'DotNetBarManager1
        '
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.F1)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlC)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlA)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlV)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlX)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlZ)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlY)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Del)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Ins)
        Me.DotNetBarManager1.BottomDockSite = Me.DockSite4
        Me.DotNetBarManager1.DefinitionName = ""
        Me.DotNetBarManager1.EnableFullSizeDock = False
        Me.DotNetBarManager1.LeftDockSite = Me.DockSite1
        Me.DotNetBarManager1.ParentForm = Me
        Me.DotNetBarManager1.RightDockSite = Me.DockSite2
        Me.DotNetBarManager1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.DotNetBarManager1.ToolbarBottomDockSite = Me.DockSite8
        Me.DotNetBarManager1.ToolbarLeftDockSite = Me.DockSite5
        Me.DotNetBarManager1.ToolbarRightDockSite = Me.DockSite6
        Me.DotNetBarManager1.ToolbarTopDockSite = Me.DockSite7
        Me.DotNetBarManager1.TopDockSite = Me.DockSite3
        '
        'DockSite4
        '
        Me.DockSite4.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite4.Location = New System.Drawing.Point(0, 527)
        Me.DockSite4.Name = "DockSite4"
        Me.DockSite4.Size = New System.Drawing.Size(638, 0)
        Me.DockSite4.TabIndex = 17
        Me.DockSite4.TabStop = False
        '
        'DockSite1
        '
        Me.DockSite1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite1.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite1.Location = New System.Drawing.Point(0, 0)
        Me.DockSite1.Name = "DockSite1"
        Me.DockSite1.Size = New System.Drawing.Size(0, 527)
        Me.DockSite1.TabIndex = 14
        Me.DockSite1.TabStop = False
        '
        'DockSite2
        '
        Me.DockSite2.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite2.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite2.Location = New System.Drawing.Point(638, 0)
        Me.DockSite2.Name = "DockSite2"
        Me.DockSite2.Size = New System.Drawing.Size(0, 527)
        Me.DockSite2.TabIndex = 15
        Me.DockSite2.TabStop = False
        '
        'DockSite8
        '
        Me.DockSite8.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite8.Location = New System.Drawing.Point(0, 527)
        Me.DockSite8.Name = "DockSite8"
        Me.DockSite8.Size = New System.Drawing.Size(638, 0)
        Me.DockSite8.TabIndex = 21
        Me.DockSite8.TabStop = False
        '
        'DockSite5
        '
        Me.DockSite5.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite5.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite5.Location = New System.Drawing.Point(0, 0)
        Me.DockSite5.Name = "DockSite5"
        Me.DockSite5.Size = New System.Drawing.Size(0, 527)
        Me.DockSite5.TabIndex = 18
        Me.DockSite5.TabStop = False
        '
        'DockSite6
        '
        Me.DockSite6.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite6.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite6.Location = New System.Drawing.Point(638, 0)
        Me.DockSite6.Name = "DockSite6"
        Me.DockSite6.Size = New System.Drawing.Size(0, 527)
        Me.DockSite6.TabIndex = 19
        Me.DockSite6.TabStop = False
        '
        'DockSite7
        '
        Me.DockSite7.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite7.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite7.Location = New System.Drawing.Point(0, 0)
        Me.DockSite7.Name = "DockSite7"
        Me.DockSite7.Size = New System.Drawing.Size(638, 0)
        Me.DockSite7.TabIndex = 20
        Me.DockSite7.TabStop = False
        '
        'DockSite3
        '
        Me.DockSite3.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite3.Location = New System.Drawing.Point(0, 0)
        Me.DockSite3.Name = "DockSite3"
        Me.DockSite3.Size = New System.Drawing.Size(638, 0)
        Me.DockSite3.TabIndex = 16
        Me.DockSite3.TabStop = False
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.PrintToolStripButton, Me.ToolStripButton4, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(638, 25)
        Me.BindingNavigator1.TabIndex = 30
        Me.BindingNavigator1.Text = "BindingNavigator1"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.SystemColors.Control
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "بازگشت -Esc"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "&چاپ - F6"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "حذف فیلتر"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "He&lpراهنما"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'Form_Taraze_Jame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(638, 527)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.Controls.Add(Me.DockSite2)
        Me.Controls.Add(Me.DockSite1)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.DockSite3)
        Me.Controls.Add(Me.DockSite4)
        Me.Controls.Add(Me.DockSite5)
        Me.Controls.Add(Me.DockSite6)
        Me.Controls.Add(Me.DockSite7)
        Me.Controls.Add(Me.DockSite8)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(499, 556)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(499, 556)
        Me.Name = "Form_Taraze_Jame"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                                             تراز ج" & _
            "امع"
        Me.PanelEx1.ResumeLayout(False)
        Me.expandablePanel1.ResumeLayout(False)
        Me.expandablePanel1.PerformLayout()
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel3.PerformLayout()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
