Partial Class Form_Kh_Daftar_As_Daryaftani_Filter
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Kh_Daftar_As_Daryaftani_Filter))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.t73 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.t72 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX37 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX36 = New DevComponents.DotNetBar.LabelX()
        Me.t71 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.t70 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX30 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX()
        Me.c2 = New System.Windows.Forms.ComboBox()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.c1 = New System.Windows.Forms.ComboBox()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel5 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX32 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.t22 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t24 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t21 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t23 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t59 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t58 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t18 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t20 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t17 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t19 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t14 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t16 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t13 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t15 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t10 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t12 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t9 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t11 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t60 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t61 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.ts = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t8 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t6 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t5 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t3 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t4 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t7 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t1 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t2 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t54 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t46 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t37 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t29 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t55 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t47 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t39 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t30 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t57 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t49 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t41 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t32 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t56 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t48 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t40 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t31 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t50 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t42 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t33 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t25 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t51 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t43 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t34 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t26 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t53 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t45 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t36 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t28 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t52 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t44 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t35 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t27 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.PanelEx1.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.GroupPanel4.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.GroupPanel5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.GroupPanel3)
        Me.PanelEx1.Controls.Add(Me.GroupPanel2)
        Me.PanelEx1.Controls.Add(Me.GroupPanel4)
        Me.PanelEx1.Controls.Add(Me.GroupPanel1)
        Me.PanelEx1.Controls.Add(Me.GroupPanel5)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(625, 676)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 3
        '
        'GroupPanel3
        '
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.t22)
        Me.GroupPanel3.Controls.Add(Me.LabelX11)
        Me.GroupPanel3.Controls.Add(Me.LabelX13)
        Me.GroupPanel3.Controls.Add(Me.t24)
        Me.GroupPanel3.Controls.Add(Me.t21)
        Me.GroupPanel3.Controls.Add(Me.t23)
        Me.GroupPanel3.Location = New System.Drawing.Point(9, 428)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(608, 76)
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
        Me.GroupPanel3.TabIndex = 39
        Me.GroupPanel3.Text = "حساب بانک"
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.Location = New System.Drawing.Point(480, 34)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(9, 15)
        Me.LabelX11.TabIndex = 20
        Me.LabelX11.Text = "تا"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.Location = New System.Drawing.Point(483, 8)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(42, 15)
        Me.LabelX13.TabIndex = 35
        Me.LabelX13.Text = "حساب از"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'GroupPanel2
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.t73)
        Me.GroupPanel2.Controls.Add(Me.t72)
        Me.GroupPanel2.Controls.Add(Me.LabelX37)
        Me.GroupPanel2.Controls.Add(Me.LabelX36)
        Me.GroupPanel2.Controls.Add(Me.t71)
        Me.GroupPanel2.Controls.Add(Me.t70)
        Me.GroupPanel2.Controls.Add(Me.t59)
        Me.GroupPanel2.Controls.Add(Me.t58)
        Me.GroupPanel2.Controls.Add(Me.LabelX30)
        Me.GroupPanel2.Controls.Add(Me.LabelX33)
        Me.GroupPanel2.Controls.Add(Me.t18)
        Me.GroupPanel2.Controls.Add(Me.LabelX15)
        Me.GroupPanel2.Controls.Add(Me.LabelX16)
        Me.GroupPanel2.Controls.Add(Me.t20)
        Me.GroupPanel2.Controls.Add(Me.t17)
        Me.GroupPanel2.Controls.Add(Me.t19)
        Me.GroupPanel2.Location = New System.Drawing.Point(9, 324)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(608, 97)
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
        Me.GroupPanel2.TabIndex = 38
        Me.GroupPanel2.Text = "درآمد"
        '
        't73
        '
        Me.t73.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t73.Border.Class = "TextBoxBorder"
        Me.t73.Enabled = False
        Me.t73.Location = New System.Drawing.Point(1, 29)
        Me.t73.Name = "t73"
        Me.t73.Size = New System.Drawing.Size(188, 20)
        Me.t73.TabIndex = 60
        '
        't72
        '
        Me.t72.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t72.Border.Class = "TextBoxBorder"
        Me.t72.Location = New System.Drawing.Point(188, 29)
        Me.t72.MaxLength = 3
        Me.t72.Name = "t72"
        Me.t72.ReadOnly = True
        Me.t72.Size = New System.Drawing.Size(93, 20)
        Me.t72.TabIndex = 61
        Me.t72.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t72.WatermarkText = "انتخاب باF1"
        '
        'LabelX37
        '
        Me.LabelX37.AutoSize = True
        Me.LabelX37.BackColor = System.Drawing.Color.Transparent
        Me.LabelX37.Location = New System.Drawing.Point(284, 29)
        Me.LabelX37.Name = "LabelX37"
        Me.LabelX37.Size = New System.Drawing.Size(9, 15)
        Me.LabelX37.TabIndex = 59
        Me.LabelX37.Text = "تا"
        Me.LabelX37.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX36
        '
        Me.LabelX36.AutoSize = True
        Me.LabelX36.BackColor = System.Drawing.Color.Transparent
        Me.LabelX36.Location = New System.Drawing.Point(559, 29)
        Me.LabelX36.Name = "LabelX36"
        Me.LabelX36.Size = New System.Drawing.Size(43, 15)
        Me.LabelX36.TabIndex = 58
        Me.LabelX36.Text = "وابسته از"
        Me.LabelX36.TextAlignment = System.Drawing.StringAlignment.Center
        '
        't71
        '
        Me.t71.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t71.Border.Class = "TextBoxBorder"
        Me.t71.Enabled = False
        Me.t71.Location = New System.Drawing.Point(294, 29)
        Me.t71.Name = "t71"
        Me.t71.Size = New System.Drawing.Size(172, 20)
        Me.t71.TabIndex = 57
        '
        't70
        '
        Me.t70.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t70.Border.Class = "TextBoxBorder"
        Me.t70.Location = New System.Drawing.Point(465, 29)
        Me.t70.MaxLength = 3
        Me.t70.Name = "t70"
        Me.t70.ReadOnly = True
        Me.t70.Size = New System.Drawing.Size(93, 20)
        Me.t70.TabIndex = 56
        Me.t70.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t70.WatermarkText = "انتخاب باF1"
        '
        'LabelX30
        '
        Me.LabelX30.AutoSize = True
        Me.LabelX30.BackColor = System.Drawing.Color.Transparent
        Me.LabelX30.Location = New System.Drawing.Point(570, 53)
        Me.LabelX30.Name = "LabelX30"
        Me.LabelX30.Size = New System.Drawing.Size(31, 15)
        Me.LabelX30.TabIndex = 39
        Me.LabelX30.Text = "مبلغ از"
        Me.LabelX30.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX33
        '
        Me.LabelX33.AutoSize = True
        Me.LabelX33.BackColor = System.Drawing.Color.Transparent
        Me.LabelX33.Location = New System.Drawing.Point(285, 53)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(9, 15)
        Me.LabelX33.TabIndex = 38
        Me.LabelX33.Text = "تا"
        Me.LabelX33.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.Location = New System.Drawing.Point(284, 6)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(9, 15)
        Me.LabelX15.TabIndex = 20
        Me.LabelX15.Text = "تا"
        Me.LabelX15.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.Location = New System.Drawing.Point(560, 6)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(42, 15)
        Me.LabelX16.TabIndex = 35
        Me.LabelX16.Text = "حساب از"
        Me.LabelX16.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'GroupPanel4
        '
        Me.GroupPanel4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.LabelX7)
        Me.GroupPanel4.Controls.Add(Me.LabelX10)
        Me.GroupPanel4.Controls.Add(Me.t14)
        Me.GroupPanel4.Controls.Add(Me.t16)
        Me.GroupPanel4.Controls.Add(Me.t13)
        Me.GroupPanel4.Controls.Add(Me.t15)
        Me.GroupPanel4.Controls.Add(Me.t10)
        Me.GroupPanel4.Controls.Add(Me.LabelX5)
        Me.GroupPanel4.Controls.Add(Me.LabelX12)
        Me.GroupPanel4.Controls.Add(Me.t12)
        Me.GroupPanel4.Controls.Add(Me.t9)
        Me.GroupPanel4.Controls.Add(Me.t11)
        Me.GroupPanel4.Location = New System.Drawing.Point(9, 189)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(608, 130)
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
        Me.GroupPanel4.TabIndex = 37
        Me.GroupPanel4.Text = "حساب"
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(478, 86)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(43, 15)
        Me.LabelX7.TabIndex = 42
        Me.LabelX7.Text = "تا وابسته"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.Location = New System.Drawing.Point(478, 59)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(43, 15)
        Me.LabelX10.TabIndex = 43
        Me.LabelX10.Text = "از وابسته"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.Location = New System.Drawing.Point(479, 32)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(42, 15)
        Me.LabelX5.TabIndex = 20
        Me.LabelX5.Text = "تا حساب"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.Location = New System.Drawing.Point(479, 5)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(42, 15)
        Me.LabelX12.TabIndex = 35
        Me.LabelX12.Text = "از حساب"
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'GroupPanel1
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.LabelX34)
        Me.GroupPanel1.Controls.Add(Me.LabelX35)
        Me.GroupPanel1.Controls.Add(Me.t60)
        Me.GroupPanel1.Controls.Add(Me.t61)
        Me.GroupPanel1.Controls.Add(Me.LabelX29)
        Me.GroupPanel1.Controls.Add(Me.ts)
        Me.GroupPanel1.Controls.Add(Me.c2)
        Me.GroupPanel1.Controls.Add(Me.LabelX18)
        Me.GroupPanel1.Controls.Add(Me.c1)
        Me.GroupPanel1.Controls.Add(Me.LabelX17)
        Me.GroupPanel1.Controls.Add(Me.LabelX6)
        Me.GroupPanel1.Controls.Add(Me.t8)
        Me.GroupPanel1.Controls.Add(Me.t6)
        Me.GroupPanel1.Controls.Add(Me.t5)
        Me.GroupPanel1.Controls.Add(Me.LabelX9)
        Me.GroupPanel1.Controls.Add(Me.LabelX3)
        Me.GroupPanel1.Controls.Add(Me.LabelX4)
        Me.GroupPanel1.Controls.Add(Me.t3)
        Me.GroupPanel1.Controls.Add(Me.t4)
        Me.GroupPanel1.Controls.Add(Me.t7)
        Me.GroupPanel1.Controls.Add(Me.LabelX14)
        Me.GroupPanel1.Controls.Add(Me.LabelX8)
        Me.GroupPanel1.Controls.Add(Me.LabelX2)
        Me.GroupPanel1.Controls.Add(Me.t1)
        Me.GroupPanel1.Controls.Add(Me.t2)
        Me.GroupPanel1.Controls.Add(Me.LabelX1)
        Me.GroupPanel1.Location = New System.Drawing.Point(9, 29)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(608, 155)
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
        Me.GroupPanel1.TabIndex = 36
        Me.GroupPanel1.Text = "مشخصات سند"
        '
        'LabelX34
        '
        Me.LabelX34.AutoSize = True
        Me.LabelX34.BackColor = System.Drawing.Color.Transparent
        Me.LabelX34.Location = New System.Drawing.Point(201, 5)
        Me.LabelX34.Name = "LabelX34"
        Me.LabelX34.Size = New System.Drawing.Size(67, 15)
        Me.LabelX34.TabIndex = 80
        Me.LabelX34.Text = "تاریخ توافقی از"
        Me.LabelX34.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX35
        '
        Me.LabelX35.AutoSize = True
        Me.LabelX35.BackColor = System.Drawing.Color.Transparent
        Me.LabelX35.Location = New System.Drawing.Point(99, 5)
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.Size = New System.Drawing.Size(9, 15)
        Me.LabelX35.TabIndex = 79
        Me.LabelX35.Text = "تا"
        Me.LabelX35.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX29
        '
        Me.LabelX29.AutoSize = True
        Me.LabelX29.BackColor = System.Drawing.Color.Transparent
        Me.LabelX29.Location = New System.Drawing.Point(217, 110)
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.Size = New System.Drawing.Size(54, 15)
        Me.LabelX29.TabIndex = 76
        Me.LabelX29.Text = "صاحب سند"
        Me.LabelX29.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'c2
        '
        Me.c2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c2.FormattingEnabled = True
        Me.c2.Items.AddRange(New Object() {"سندهای نزد صندوق", "سندهای برگشتی", "سندهای تضمینی"})
        Me.c2.Location = New System.Drawing.Point(77, -17)
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(128, 21)
        Me.c2.TabIndex = 73
        Me.c2.Visible = False
        '
        'LabelX18
        '
        Me.LabelX18.AutoSize = True
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.Location = New System.Drawing.Point(230, -6)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(57, 15)
        Me.LabelX18.TabIndex = 74
        Me.LabelX18.Text = "وضعیت سند"
        Me.LabelX18.Visible = False
        '
        'c1
        '
        Me.c1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c1.FormattingEnabled = True
        Me.c1.Items.AddRange(New Object() {"چک عادی", "چک تضمینی", "ضمانتامه بانکی", "سفته", "سند ملک", "همه", "تاریخ توافقی"})
        Me.c1.Location = New System.Drawing.Point(391, 108)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(129, 21)
        Me.c1.TabIndex = 71
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.Location = New System.Drawing.Point(551, 110)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(40, 15)
        Me.LabelX17.TabIndex = 72
        Me.LabelX17.Text = "نوع سند"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.Location = New System.Drawing.Point(194, 82)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(74, 15)
        Me.LabelX6.TabIndex = 37
        Me.LabelX6.Text = "نام بانک و شعبه"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.Location = New System.Drawing.Point(535, 5)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(56, 15)
        Me.LabelX9.TabIndex = 33
        Me.LabelX9.Text = "تاریخ سند از"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.Location = New System.Drawing.Point(259, 29)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(9, 15)
        Me.LabelX3.TabIndex = 32
        Me.LabelX3.Text = "تا"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.Location = New System.Drawing.Point(526, 29)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(65, 15)
        Me.LabelX4.TabIndex = 31
        Me.LabelX4.Text = "شماره سند از"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.Location = New System.Drawing.Point(431, 5)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(9, 15)
        Me.LabelX14.TabIndex = 26
        Me.LabelX14.Text = "تا"
        Me.LabelX14.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.Location = New System.Drawing.Point(536, 56)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(55, 15)
        Me.LabelX8.TabIndex = 23
        Me.LabelX8.Text = "مبلغ سند از"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(529, 82)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(59, 15)
        Me.LabelX2.TabIndex = 8
        Me.LabelX2.Text = "حساب جاری"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(259, 56)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(9, 15)
        Me.LabelX1.TabIndex = 18
        Me.LabelX1.Text = "تا"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'GroupPanel5
        '
        Me.GroupPanel5.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel5.Controls.Add(Me.GroupBox4)
        Me.GroupPanel5.Controls.Add(Me.GroupBox3)
        Me.GroupPanel5.Controls.Add(Me.LabelX22)
        Me.GroupPanel5.Controls.Add(Me.LabelX21)
        Me.GroupPanel5.Controls.Add(Me.LabelX19)
        Me.GroupPanel5.Controls.Add(Me.LabelX20)
        Me.GroupPanel5.Location = New System.Drawing.Point(9, 508)
        Me.GroupPanel5.Name = "GroupPanel5"
        Me.GroupPanel5.Size = New System.Drawing.Size(608, 160)
        '
        '
        '
        Me.GroupPanel5.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel5.Style.BackColorGradientAngle = 90
        Me.GroupPanel5.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel5.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderBottomWidth = 1
        Me.GroupPanel5.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel5.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderLeftWidth = 1
        Me.GroupPanel5.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderRightWidth = 1
        Me.GroupPanel5.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderTopWidth = 1
        Me.GroupPanel5.Style.CornerDiameter = 4
        Me.GroupPanel5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel5.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel5.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel5.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel5.TabIndex = 35
        Me.GroupPanel5.Text = "سند و برگه"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LabelX25)
        Me.GroupBox4.Controls.Add(Me.LabelX26)
        Me.GroupBox4.Controls.Add(Me.t54)
        Me.GroupBox4.Controls.Add(Me.t46)
        Me.GroupBox4.Controls.Add(Me.t37)
        Me.GroupBox4.Controls.Add(Me.t29)
        Me.GroupBox4.Controls.Add(Me.t55)
        Me.GroupBox4.Controls.Add(Me.t47)
        Me.GroupBox4.Controls.Add(Me.t39)
        Me.GroupBox4.Controls.Add(Me.t30)
        Me.GroupBox4.Controls.Add(Me.t57)
        Me.GroupBox4.Controls.Add(Me.t49)
        Me.GroupBox4.Controls.Add(Me.t41)
        Me.GroupBox4.Controls.Add(Me.t32)
        Me.GroupBox4.Controls.Add(Me.LabelX31)
        Me.GroupBox4.Controls.Add(Me.t56)
        Me.GroupBox4.Controls.Add(Me.t48)
        Me.GroupBox4.Controls.Add(Me.t40)
        Me.GroupBox4.Controls.Add(Me.t31)
        Me.GroupBox4.Controls.Add(Me.LabelX32)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(261, 135)
        Me.GroupBox4.TabIndex = 62
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "برگه"
        '
        'LabelX25
        '
        Me.LabelX25.AutoSize = True
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        Me.LabelX25.Location = New System.Drawing.Point(137, 8)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(41, 15)
        Me.LabelX25.TabIndex = 78
        Me.LabelX25.Text = "تا شماره"
        Me.LabelX25.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX26
        '
        Me.LabelX26.AutoSize = True
        Me.LabelX26.BackColor = System.Drawing.Color.Transparent
        Me.LabelX26.Location = New System.Drawing.Point(205, 8)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(41, 15)
        Me.LabelX26.TabIndex = 77
        Me.LabelX26.Text = "از شماره"
        Me.LabelX26.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX31
        '
        Me.LabelX31.AutoSize = True
        Me.LabelX31.BackColor = System.Drawing.Color.Transparent
        Me.LabelX31.Location = New System.Drawing.Point(11, 8)
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.Size = New System.Drawing.Size(33, 15)
        Me.LabelX31.TabIndex = 63
        Me.LabelX31.Text = "از تاریخ"
        Me.LabelX31.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX32
        '
        Me.LabelX32.AutoSize = True
        Me.LabelX32.BackColor = System.Drawing.Color.Transparent
        Me.LabelX32.Location = New System.Drawing.Point(77, 8)
        Me.LabelX32.Name = "LabelX32"
        Me.LabelX32.Size = New System.Drawing.Size(33, 15)
        Me.LabelX32.TabIndex = 42
        Me.LabelX32.Text = "از تاریخ"
        Me.LabelX32.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.t50)
        Me.GroupBox3.Controls.Add(Me.t42)
        Me.GroupBox3.Controls.Add(Me.LabelX27)
        Me.GroupBox3.Controls.Add(Me.t33)
        Me.GroupBox3.Controls.Add(Me.t25)
        Me.GroupBox3.Controls.Add(Me.t51)
        Me.GroupBox3.Controls.Add(Me.t43)
        Me.GroupBox3.Controls.Add(Me.t34)
        Me.GroupBox3.Controls.Add(Me.LabelX23)
        Me.GroupBox3.Controls.Add(Me.t26)
        Me.GroupBox3.Controls.Add(Me.t53)
        Me.GroupBox3.Controls.Add(Me.t45)
        Me.GroupBox3.Controls.Add(Me.t36)
        Me.GroupBox3.Controls.Add(Me.t28)
        Me.GroupBox3.Controls.Add(Me.LabelX24)
        Me.GroupBox3.Controls.Add(Me.t52)
        Me.GroupBox3.Controls.Add(Me.t44)
        Me.GroupBox3.Controls.Add(Me.t35)
        Me.GroupBox3.Controls.Add(Me.t27)
        Me.GroupBox3.Controls.Add(Me.LabelX28)
        Me.GroupBox3.Location = New System.Drawing.Point(264, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(261, 135)
        Me.GroupBox3.TabIndex = 61
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "سند"
        '
        'LabelX27
        '
        Me.LabelX27.AutoSize = True
        Me.LabelX27.BackColor = System.Drawing.Color.Transparent
        Me.LabelX27.Location = New System.Drawing.Point(142, 8)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(41, 15)
        Me.LabelX27.TabIndex = 58
        Me.LabelX27.Text = "تا شماره"
        Me.LabelX27.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX23
        '
        Me.LabelX23.AutoSize = True
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.Location = New System.Drawing.Point(209, 8)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(41, 15)
        Me.LabelX23.TabIndex = 42
        Me.LabelX23.Text = "از شماره"
        Me.LabelX23.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX24
        '
        Me.LabelX24.AutoSize = True
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.Location = New System.Drawing.Point(16, 8)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(33, 15)
        Me.LabelX24.TabIndex = 63
        Me.LabelX24.Text = "از تاریخ"
        Me.LabelX24.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX28
        '
        Me.LabelX28.AutoSize = True
        Me.LabelX28.BackColor = System.Drawing.Color.Transparent
        Me.LabelX28.Location = New System.Drawing.Point(82, 8)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(33, 15)
        Me.LabelX28.TabIndex = 42
        Me.LabelX28.Text = "از تاریخ"
        Me.LabelX28.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX22
        '
        Me.LabelX22.AutoSize = True
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        Me.LabelX22.Location = New System.Drawing.Point(574, 110)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(27, 15)
        Me.LabelX22.TabIndex = 39
        Me.LabelX22.Text = "عودت"
        Me.LabelX22.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX21
        '
        Me.LabelX21.AutoSize = True
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.Location = New System.Drawing.Point(529, 84)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(72, 15)
        Me.LabelX21.TabIndex = 38
        Me.LabelX21.Text = "وصول و برگشت"
        Me.LabelX21.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX19
        '
        Me.LabelX19.AutoSize = True
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.Location = New System.Drawing.Point(540, 58)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(61, 15)
        Me.LabelX19.TabIndex = 20
        Me.LabelX19.Text = "نقد و واگذاری"
        Me.LabelX19.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX20
        '
        Me.LabelX20.AutoSize = True
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.Location = New System.Drawing.Point(569, 32)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(32, 15)
        Me.LabelX20.TabIndex = 35
        Me.LabelX20.Text = "دریافت"
        Me.LabelX20.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.ToolStripButton1, Me.ToolStripButton4, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(625, 25)
        Me.BindingNavigator1.TabIndex = 2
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
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "نمایش - F9"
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
        Me.HelpToolStripButton.Text = "راهنما"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        't22
        '
        Me.t22.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t22.Border.Class = "TextBoxBorder"
        Me.t22.Enabled = False
        Me.t22.Location = New System.Drawing.Point(81, 7)
        Me.t22.Name = "t22"
        Me.t22.Size = New System.Drawing.Size(304, 20)
        Me.t22.TabIndex = 37
        Me.t22.type = calriro.fensaroTexbox.type.Normal
        '
        't24
        '
        Me.t24.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t24.Border.Class = "TextBoxBorder"
        Me.t24.Enabled = False
        Me.t24.Location = New System.Drawing.Point(81, 33)
        Me.t24.Name = "t24"
        Me.t24.Size = New System.Drawing.Size(304, 20)
        Me.t24.TabIndex = 12
        Me.t24.type = calriro.fensaroTexbox.type.Normal
        '
        't21
        '
        Me.t21.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t21.Border.Class = "TextBoxBorder"
        Me.t21.Location = New System.Drawing.Point(384, 7)
        Me.t21.MaxLength = 3
        Me.t21.Name = "t21"
        Me.t21.ReadOnly = True
        Me.t21.Size = New System.Drawing.Size(93, 20)
        Me.t21.TabIndex = 36
        Me.t21.type = calriro.fensaroTexbox.type.Normal
        Me.t21.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t21.WatermarkText = "انتخاب باF1"
        '
        't23
        '
        Me.t23.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t23.Border.Class = "TextBoxBorder"
        Me.t23.Location = New System.Drawing.Point(384, 33)
        Me.t23.MaxLength = 3
        Me.t23.Name = "t23"
        Me.t23.ReadOnly = True
        Me.t23.Size = New System.Drawing.Size(93, 20)
        Me.t23.TabIndex = 15
        Me.t23.type = calriro.fensaroTexbox.type.Normal
        Me.t23.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t23.WatermarkText = "انتخاب باF1"
        '
        't59
        '
        '
        '
        '
        Me.t59.Border.Class = "TextBoxBorder"
        Me.t59.Location = New System.Drawing.Point(110, 53)
        Me.t59.MaxLength = 15
        Me.t59.Name = "t59"
        Me.t59.Size = New System.Drawing.Size(171, 20)
        Me.t59.TabIndex = 41
        Me.t59.type = calriro.fensaroTexbox.type.Normal
        '
        't58
        '
        '
        '
        '
        Me.t58.Border.Class = "TextBoxBorder"
        Me.t58.Location = New System.Drawing.Point(384, 53)
        Me.t58.MaxLength = 15
        Me.t58.Name = "t58"
        Me.t58.Size = New System.Drawing.Size(174, 20)
        Me.t58.TabIndex = 40
        Me.t58.type = calriro.fensaroTexbox.type.Normal
        '
        't18
        '
        Me.t18.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t18.Border.Class = "TextBoxBorder"
        Me.t18.Enabled = False
        Me.t18.Location = New System.Drawing.Point(294, 5)
        Me.t18.Name = "t18"
        Me.t18.Size = New System.Drawing.Size(172, 20)
        Me.t18.TabIndex = 37
        Me.t18.type = calriro.fensaroTexbox.type.Normal
        '
        't20
        '
        Me.t20.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t20.Border.Class = "TextBoxBorder"
        Me.t20.Enabled = False
        Me.t20.Location = New System.Drawing.Point(1, 5)
        Me.t20.Name = "t20"
        Me.t20.Size = New System.Drawing.Size(188, 20)
        Me.t20.TabIndex = 12
        Me.t20.type = calriro.fensaroTexbox.type.Normal
        '
        't17
        '
        Me.t17.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t17.Border.Class = "TextBoxBorder"
        Me.t17.Location = New System.Drawing.Point(463, 5)
        Me.t17.MaxLength = 3
        Me.t17.Name = "t17"
        Me.t17.ReadOnly = True
        Me.t17.Size = New System.Drawing.Size(95, 20)
        Me.t17.TabIndex = 36
        Me.t17.type = calriro.fensaroTexbox.type.Normal
        Me.t17.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t17.WatermarkText = "انتخاب باF1"
        '
        't19
        '
        Me.t19.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t19.Border.Class = "TextBoxBorder"
        Me.t19.Location = New System.Drawing.Point(188, 5)
        Me.t19.MaxLength = 3
        Me.t19.Name = "t19"
        Me.t19.ReadOnly = True
        Me.t19.Size = New System.Drawing.Size(93, 20)
        Me.t19.TabIndex = 15
        Me.t19.type = calriro.fensaroTexbox.type.Normal
        Me.t19.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t19.WatermarkText = "انتخاب باF1"
        '
        't14
        '
        Me.t14.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t14.Border.Class = "TextBoxBorder"
        Me.t14.Enabled = False
        Me.t14.Location = New System.Drawing.Point(81, 58)
        Me.t14.Name = "t14"
        Me.t14.Size = New System.Drawing.Size(274, 20)
        Me.t14.TabIndex = 41
        Me.t14.type = calriro.fensaroTexbox.type.Normal
        '
        't16
        '
        Me.t16.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t16.Border.Class = "TextBoxBorder"
        Me.t16.Enabled = False
        Me.t16.Location = New System.Drawing.Point(81, 85)
        Me.t16.Name = "t16"
        Me.t16.Size = New System.Drawing.Size(274, 20)
        Me.t16.TabIndex = 38
        Me.t16.type = calriro.fensaroTexbox.type.Normal
        '
        't13
        '
        Me.t13.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t13.Border.Class = "TextBoxBorder"
        Me.t13.Location = New System.Drawing.Point(354, 58)
        Me.t13.MaxLength = 3
        Me.t13.Name = "t13"
        Me.t13.ReadOnly = True
        Me.t13.Size = New System.Drawing.Size(93, 20)
        Me.t13.TabIndex = 40
        Me.t13.type = calriro.fensaroTexbox.type.Normal
        Me.t13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t13.WatermarkText = "انتخاب باF1"
        '
        't15
        '
        Me.t15.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t15.Border.Class = "TextBoxBorder"
        Me.t15.Location = New System.Drawing.Point(354, 85)
        Me.t15.MaxLength = 3
        Me.t15.Name = "t15"
        Me.t15.ReadOnly = True
        Me.t15.Size = New System.Drawing.Size(93, 20)
        Me.t15.TabIndex = 39
        Me.t15.type = calriro.fensaroTexbox.type.Normal
        Me.t15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t15.WatermarkText = "انتخاب باF1"
        '
        't10
        '
        Me.t10.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t10.Border.Class = "TextBoxBorder"
        Me.t10.Enabled = False
        Me.t10.Location = New System.Drawing.Point(81, 4)
        Me.t10.Name = "t10"
        Me.t10.Size = New System.Drawing.Size(274, 20)
        Me.t10.TabIndex = 37
        Me.t10.type = calriro.fensaroTexbox.type.Normal
        '
        't12
        '
        Me.t12.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t12.Border.Class = "TextBoxBorder"
        Me.t12.Enabled = False
        Me.t12.Location = New System.Drawing.Point(81, 31)
        Me.t12.Name = "t12"
        Me.t12.Size = New System.Drawing.Size(274, 20)
        Me.t12.TabIndex = 12
        Me.t12.type = calriro.fensaroTexbox.type.Normal
        '
        't9
        '
        Me.t9.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t9.Border.Class = "TextBoxBorder"
        Me.t9.Location = New System.Drawing.Point(354, 4)
        Me.t9.MaxLength = 3
        Me.t9.Name = "t9"
        Me.t9.ReadOnly = True
        Me.t9.Size = New System.Drawing.Size(93, 20)
        Me.t9.TabIndex = 36
        Me.t9.type = calriro.fensaroTexbox.type.Normal
        Me.t9.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t9.WatermarkText = "انتخاب باF1"
        '
        't11
        '
        Me.t11.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t11.Border.Class = "TextBoxBorder"
        Me.t11.Location = New System.Drawing.Point(354, 31)
        Me.t11.MaxLength = 3
        Me.t11.Name = "t11"
        Me.t11.ReadOnly = True
        Me.t11.Size = New System.Drawing.Size(93, 20)
        Me.t11.TabIndex = 15
        Me.t11.type = calriro.fensaroTexbox.type.Normal
        Me.t11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t11.WatermarkText = "انتخاب باF1"
        '
        't60
        '
        '
        '
        '
        Me.t60.Border.Class = "TextBoxBorder"
        Me.t60.Location = New System.Drawing.Point(115, 2)
        Me.t60.MaxLength = 10
        Me.t60.Name = "t60"
        Me.t60.Size = New System.Drawing.Size(73, 20)
        Me.t60.TabIndex = 77
        Me.t60.type = calriro.fensaroTexbox.type.Normal
        '
        't61
        '
        '
        '
        '
        Me.t61.Border.Class = "TextBoxBorder"
        Me.t61.Location = New System.Drawing.Point(15, 2)
        Me.t61.MaxLength = 10
        Me.t61.Name = "t61"
        Me.t61.Size = New System.Drawing.Size(74, 20)
        Me.t61.TabIndex = 78
        Me.t61.type = calriro.fensaroTexbox.type.Normal
        '
        'ts
        '
        '
        '
        '
        Me.ts.Border.Class = "TextBoxBorder"
        Me.ts.Location = New System.Drawing.Point(14, 108)
        Me.ts.MaxLength = 100
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(174, 20)
        Me.ts.TabIndex = 75
        Me.ts.type = calriro.fensaroTexbox.type.Normal
        '
        't8
        '
        Me.t8.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t8.Border.Class = "TextBoxBorder"
        Me.t8.Location = New System.Drawing.Point(14, 81)
        Me.t8.MaxLength = 15
        Me.t8.Name = "t8"
        Me.t8.ReadOnly = True
        Me.t8.Size = New System.Drawing.Size(174, 20)
        Me.t8.TabIndex = 36
        Me.t8.type = calriro.fensaroTexbox.type.Normal
        Me.t8.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t8.WatermarkText = "انتخاب باF1"
        '
        't6
        '
        '
        '
        '
        Me.t6.Border.Class = "TextBoxBorder"
        Me.t6.Location = New System.Drawing.Point(14, 55)
        Me.t6.MaxLength = 15
        Me.t6.Name = "t6"
        Me.t6.Size = New System.Drawing.Size(174, 20)
        Me.t6.TabIndex = 35
        Me.t6.type = calriro.fensaroTexbox.type.Normal
        '
        't5
        '
        '
        '
        '
        Me.t5.Border.Class = "TextBoxBorder"
        Me.t5.Location = New System.Drawing.Point(346, 55)
        Me.t5.MaxLength = 15
        Me.t5.Name = "t5"
        Me.t5.Size = New System.Drawing.Size(174, 20)
        Me.t5.TabIndex = 34
        Me.t5.type = calriro.fensaroTexbox.type.Normal
        '
        't3
        '
        '
        '
        '
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.Location = New System.Drawing.Point(346, 28)
        Me.t3.MaxLength = 15
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(174, 20)
        Me.t3.TabIndex = 29
        Me.t3.type = calriro.fensaroTexbox.type.Normal
        '
        't4
        '
        '
        '
        '
        Me.t4.Border.Class = "TextBoxBorder"
        Me.t4.Location = New System.Drawing.Point(14, 28)
        Me.t4.MaxLength = 15
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(174, 20)
        Me.t4.TabIndex = 30
        Me.t4.type = calriro.fensaroTexbox.type.Normal
        '
        't7
        '
        '
        '
        '
        Me.t7.Border.Class = "TextBoxBorder"
        Me.t7.Location = New System.Drawing.Point(346, 82)
        Me.t7.MaxLength = 15
        Me.t7.Name = "t7"
        Me.t7.Size = New System.Drawing.Size(174, 20)
        Me.t7.TabIndex = 28
        Me.t7.type = calriro.fensaroTexbox.type.Normal
        '
        't1
        '
        '
        '
        '
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Location = New System.Drawing.Point(447, 2)
        Me.t1.MaxLength = 10
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(74, 20)
        Me.t1.TabIndex = 11
        Me.t1.type = calriro.fensaroTexbox.type.Normal
        '
        't2
        '
        '
        '
        '
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Location = New System.Drawing.Point(347, 2)
        Me.t2.MaxLength = 10
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(74, 20)
        Me.t2.TabIndex = 14
        Me.t2.type = calriro.fensaroTexbox.type.Normal
        '
        't54
        '
        '
        '
        '
        Me.t54.Border.Class = "TextBoxBorder"
        Me.t54.Location = New System.Drawing.Point(199, 107)
        Me.t54.MaxLength = 9
        Me.t54.Name = "t54"
        Me.t54.Size = New System.Drawing.Size(60, 20)
        Me.t54.TabIndex = 76
        Me.t54.type = calriro.fensaroTexbox.type.Numeric
        '
        't46
        '
        '
        '
        '
        Me.t46.Border.Class = "TextBoxBorder"
        Me.t46.Location = New System.Drawing.Point(199, 81)
        Me.t46.MaxLength = 9
        Me.t46.Name = "t46"
        Me.t46.Size = New System.Drawing.Size(60, 20)
        Me.t46.TabIndex = 75
        Me.t46.type = calriro.fensaroTexbox.type.Numeric
        '
        't37
        '
        '
        '
        '
        Me.t37.Border.Class = "TextBoxBorder"
        Me.t37.Location = New System.Drawing.Point(199, 55)
        Me.t37.MaxLength = 9
        Me.t37.Name = "t37"
        Me.t37.Size = New System.Drawing.Size(60, 20)
        Me.t37.TabIndex = 74
        Me.t37.type = calriro.fensaroTexbox.type.Numeric
        '
        't29
        '
        '
        '
        '
        Me.t29.Border.Class = "TextBoxBorder"
        Me.t29.Location = New System.Drawing.Point(199, 29)
        Me.t29.MaxLength = 9
        Me.t29.Name = "t29"
        Me.t29.Size = New System.Drawing.Size(60, 20)
        Me.t29.TabIndex = 73
        Me.t29.type = calriro.fensaroTexbox.type.Numeric
        '
        't55
        '
        '
        '
        '
        Me.t55.Border.Class = "TextBoxBorder"
        Me.t55.Location = New System.Drawing.Point(133, 107)
        Me.t55.MaxLength = 9
        Me.t55.Name = "t55"
        Me.t55.Size = New System.Drawing.Size(60, 20)
        Me.t55.TabIndex = 72
        Me.t55.type = calriro.fensaroTexbox.type.Numeric
        '
        't47
        '
        '
        '
        '
        Me.t47.Border.Class = "TextBoxBorder"
        Me.t47.Location = New System.Drawing.Point(133, 81)
        Me.t47.MaxLength = 9
        Me.t47.Name = "t47"
        Me.t47.Size = New System.Drawing.Size(60, 20)
        Me.t47.TabIndex = 71
        Me.t47.type = calriro.fensaroTexbox.type.Numeric
        '
        't39
        '
        '
        '
        '
        Me.t39.Border.Class = "TextBoxBorder"
        Me.t39.Location = New System.Drawing.Point(133, 55)
        Me.t39.MaxLength = 9
        Me.t39.Name = "t39"
        Me.t39.Size = New System.Drawing.Size(60, 20)
        Me.t39.TabIndex = 70
        Me.t39.type = calriro.fensaroTexbox.type.Numeric
        '
        't30
        '
        '
        '
        '
        Me.t30.Border.Class = "TextBoxBorder"
        Me.t30.Location = New System.Drawing.Point(133, 29)
        Me.t30.MaxLength = 9
        Me.t30.Name = "t30"
        Me.t30.Size = New System.Drawing.Size(60, 20)
        Me.t30.TabIndex = 69
        Me.t30.type = calriro.fensaroTexbox.type.Numeric
        '
        't57
        '
        '
        '
        '
        Me.t57.Border.Class = "TextBoxBorder"
        Me.t57.Location = New System.Drawing.Point(1, 107)
        Me.t57.MaxLength = 10
        Me.t57.Name = "t57"
        Me.t57.Size = New System.Drawing.Size(60, 20)
        Me.t57.TabIndex = 67
        Me.t57.type = calriro.fensaroTexbox.type.Normal
        '
        't49
        '
        '
        '
        '
        Me.t49.Border.Class = "TextBoxBorder"
        Me.t49.Location = New System.Drawing.Point(1, 81)
        Me.t49.MaxLength = 10
        Me.t49.Name = "t49"
        Me.t49.Size = New System.Drawing.Size(60, 20)
        Me.t49.TabIndex = 66
        Me.t49.type = calriro.fensaroTexbox.type.Normal
        '
        't41
        '
        '
        '
        '
        Me.t41.Border.Class = "TextBoxBorder"
        Me.t41.Location = New System.Drawing.Point(1, 55)
        Me.t41.MaxLength = 10
        Me.t41.Name = "t41"
        Me.t41.Size = New System.Drawing.Size(60, 20)
        Me.t41.TabIndex = 65
        Me.t41.type = calriro.fensaroTexbox.type.Normal
        '
        't32
        '
        '
        '
        '
        Me.t32.Border.Class = "TextBoxBorder"
        Me.t32.Location = New System.Drawing.Point(1, 29)
        Me.t32.MaxLength = 10
        Me.t32.Name = "t32"
        Me.t32.Size = New System.Drawing.Size(60, 20)
        Me.t32.TabIndex = 64
        Me.t32.type = calriro.fensaroTexbox.type.Normal
        '
        't56
        '
        '
        '
        '
        Me.t56.Border.Class = "TextBoxBorder"
        Me.t56.Location = New System.Drawing.Point(67, 107)
        Me.t56.MaxLength = 10
        Me.t56.Name = "t56"
        Me.t56.Size = New System.Drawing.Size(60, 20)
        Me.t56.TabIndex = 62
        Me.t56.type = calriro.fensaroTexbox.type.Normal
        '
        't48
        '
        '
        '
        '
        Me.t48.Border.Class = "TextBoxBorder"
        Me.t48.Location = New System.Drawing.Point(67, 81)
        Me.t48.MaxLength = 10
        Me.t48.Name = "t48"
        Me.t48.Size = New System.Drawing.Size(60, 20)
        Me.t48.TabIndex = 61
        Me.t48.type = calriro.fensaroTexbox.type.Normal
        '
        't40
        '
        '
        '
        '
        Me.t40.Border.Class = "TextBoxBorder"
        Me.t40.Location = New System.Drawing.Point(67, 55)
        Me.t40.MaxLength = 10
        Me.t40.Name = "t40"
        Me.t40.Size = New System.Drawing.Size(60, 20)
        Me.t40.TabIndex = 60
        Me.t40.type = calriro.fensaroTexbox.type.Normal
        '
        't31
        '
        '
        '
        '
        Me.t31.Border.Class = "TextBoxBorder"
        Me.t31.Location = New System.Drawing.Point(67, 29)
        Me.t31.MaxLength = 10
        Me.t31.Name = "t31"
        Me.t31.Size = New System.Drawing.Size(60, 20)
        Me.t31.TabIndex = 59
        Me.t31.type = calriro.fensaroTexbox.type.Normal
        '
        't50
        '
        '
        '
        '
        Me.t50.Border.Class = "TextBoxBorder"
        Me.t50.Location = New System.Drawing.Point(199, 107)
        Me.t50.MaxLength = 9
        Me.t50.Name = "t50"
        Me.t50.Size = New System.Drawing.Size(60, 20)
        Me.t50.TabIndex = 76
        Me.t50.type = calriro.fensaroTexbox.type.Numeric
        '
        't42
        '
        '
        '
        '
        Me.t42.Border.Class = "TextBoxBorder"
        Me.t42.Location = New System.Drawing.Point(199, 81)
        Me.t42.MaxLength = 9
        Me.t42.Name = "t42"
        Me.t42.Size = New System.Drawing.Size(60, 20)
        Me.t42.TabIndex = 75
        Me.t42.type = calriro.fensaroTexbox.type.Numeric
        '
        't33
        '
        '
        '
        '
        Me.t33.Border.Class = "TextBoxBorder"
        Me.t33.Location = New System.Drawing.Point(199, 55)
        Me.t33.MaxLength = 9
        Me.t33.Name = "t33"
        Me.t33.Size = New System.Drawing.Size(60, 20)
        Me.t33.TabIndex = 74
        Me.t33.type = calriro.fensaroTexbox.type.Numeric
        '
        't25
        '
        '
        '
        '
        Me.t25.Border.Class = "TextBoxBorder"
        Me.t25.Location = New System.Drawing.Point(199, 29)
        Me.t25.MaxLength = 9
        Me.t25.Name = "t25"
        Me.t25.Size = New System.Drawing.Size(60, 20)
        Me.t25.TabIndex = 73
        Me.t25.type = calriro.fensaroTexbox.type.Numeric
        '
        't51
        '
        '
        '
        '
        Me.t51.Border.Class = "TextBoxBorder"
        Me.t51.Location = New System.Drawing.Point(133, 107)
        Me.t51.MaxLength = 9
        Me.t51.Name = "t51"
        Me.t51.Size = New System.Drawing.Size(60, 20)
        Me.t51.TabIndex = 72
        Me.t51.type = calriro.fensaroTexbox.type.Numeric
        '
        't43
        '
        '
        '
        '
        Me.t43.Border.Class = "TextBoxBorder"
        Me.t43.Location = New System.Drawing.Point(133, 81)
        Me.t43.MaxLength = 9
        Me.t43.Name = "t43"
        Me.t43.Size = New System.Drawing.Size(60, 20)
        Me.t43.TabIndex = 71
        Me.t43.type = calriro.fensaroTexbox.type.Numeric
        '
        't34
        '
        '
        '
        '
        Me.t34.Border.Class = "TextBoxBorder"
        Me.t34.Location = New System.Drawing.Point(133, 55)
        Me.t34.MaxLength = 9
        Me.t34.Name = "t34"
        Me.t34.Size = New System.Drawing.Size(60, 20)
        Me.t34.TabIndex = 70
        Me.t34.type = calriro.fensaroTexbox.type.Numeric
        '
        't26
        '
        '
        '
        '
        Me.t26.Border.Class = "TextBoxBorder"
        Me.t26.Location = New System.Drawing.Point(133, 29)
        Me.t26.MaxLength = 9
        Me.t26.Name = "t26"
        Me.t26.Size = New System.Drawing.Size(60, 20)
        Me.t26.TabIndex = 69
        Me.t26.type = calriro.fensaroTexbox.type.Numeric
        '
        't53
        '
        '
        '
        '
        Me.t53.Border.Class = "TextBoxBorder"
        Me.t53.Location = New System.Drawing.Point(1, 107)
        Me.t53.MaxLength = 10
        Me.t53.Name = "t53"
        Me.t53.Size = New System.Drawing.Size(60, 20)
        Me.t53.TabIndex = 67
        Me.t53.type = calriro.fensaroTexbox.type.Normal
        '
        't45
        '
        '
        '
        '
        Me.t45.Border.Class = "TextBoxBorder"
        Me.t45.Location = New System.Drawing.Point(1, 81)
        Me.t45.MaxLength = 10
        Me.t45.Name = "t45"
        Me.t45.Size = New System.Drawing.Size(60, 20)
        Me.t45.TabIndex = 66
        Me.t45.type = calriro.fensaroTexbox.type.Normal
        '
        't36
        '
        '
        '
        '
        Me.t36.Border.Class = "TextBoxBorder"
        Me.t36.Location = New System.Drawing.Point(1, 55)
        Me.t36.MaxLength = 10
        Me.t36.Name = "t36"
        Me.t36.Size = New System.Drawing.Size(60, 20)
        Me.t36.TabIndex = 65
        Me.t36.type = calriro.fensaroTexbox.type.Normal
        '
        't28
        '
        '
        '
        '
        Me.t28.Border.Class = "TextBoxBorder"
        Me.t28.Location = New System.Drawing.Point(1, 29)
        Me.t28.MaxLength = 10
        Me.t28.Name = "t28"
        Me.t28.Size = New System.Drawing.Size(60, 20)
        Me.t28.TabIndex = 64
        Me.t28.type = calriro.fensaroTexbox.type.Normal
        '
        't52
        '
        '
        '
        '
        Me.t52.Border.Class = "TextBoxBorder"
        Me.t52.Location = New System.Drawing.Point(67, 107)
        Me.t52.MaxLength = 10
        Me.t52.Name = "t52"
        Me.t52.Size = New System.Drawing.Size(60, 20)
        Me.t52.TabIndex = 62
        Me.t52.type = calriro.fensaroTexbox.type.Normal
        '
        't44
        '
        '
        '
        '
        Me.t44.Border.Class = "TextBoxBorder"
        Me.t44.Location = New System.Drawing.Point(67, 81)
        Me.t44.MaxLength = 10
        Me.t44.Name = "t44"
        Me.t44.Size = New System.Drawing.Size(60, 20)
        Me.t44.TabIndex = 61
        Me.t44.type = calriro.fensaroTexbox.type.Normal
        '
        't35
        '
        '
        '
        '
        Me.t35.Border.Class = "TextBoxBorder"
        Me.t35.Location = New System.Drawing.Point(67, 55)
        Me.t35.MaxLength = 10
        Me.t35.Name = "t35"
        Me.t35.Size = New System.Drawing.Size(60, 20)
        Me.t35.TabIndex = 60
        Me.t35.type = calriro.fensaroTexbox.type.Normal
        '
        't27
        '
        '
        '
        '
        Me.t27.Border.Class = "TextBoxBorder"
        Me.t27.Location = New System.Drawing.Point(67, 29)
        Me.t27.MaxLength = 10
        Me.t27.Name = "t27"
        Me.t27.Size = New System.Drawing.Size(60, 20)
        Me.t27.TabIndex = 59
        Me.t27.type = calriro.fensaroTexbox.type.Normal
        '
        'Form_Kh_Daftar_As_Daryaftani_Filter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 676)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(633, 710)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(633, 710)
        Me.Name = "Form_Kh_Daftar_As_Daryaftani_Filter"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                                        فیلتر" & _
            " سند"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel3.PerformLayout()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel4.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.GroupPanel5.ResumeLayout(False)
        Me.GroupPanel5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
