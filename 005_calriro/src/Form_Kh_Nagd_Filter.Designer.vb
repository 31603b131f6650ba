<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Kh_Nagd_Filter
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Kh_Nagd_Filter))
        Me.c2 = New System.Windows.Forms.ComboBox
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX
        Me.c1 = New System.Windows.Forms.ComboBox
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.t8 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t6 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.t3 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX
        Me.t21 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t22 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.t23 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t24 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t5 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.t4 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t7 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.t1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.t18 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX
        Me.t20 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t17 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t19 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.t14 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t16 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t13 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t15 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t10 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.t12 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t9 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t11 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX
        Me.t31 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t33 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t30 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t32 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.GroupPanel1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.GroupPanel4.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'c2
        '
        Me.c2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c2.FormattingEnabled = True
        Me.c2.Items.AddRange(New Object() {"همه", "سندهای نزد صندوق", "سندهای برگشتی", "سندهای برگشتی به صندوق "})
        Me.c2.Location = New System.Drawing.Point(60, 154)
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(128, 21)
        Me.c2.TabIndex = 73
        '
        'LabelX18
        '
        Me.LabelX18.AutoSize = True
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.Location = New System.Drawing.Point(213, 156)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(55, 15)
        Me.LabelX18.TabIndex = 74
        Me.LabelX18.Text = "وضعیت سند"
        '
        'c1
        '
        Me.c1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c1.FormattingEnabled = True
        Me.c1.Items.AddRange(New Object() {"عادی", "تضمینی", "همه"})
        Me.c1.Location = New System.Drawing.Point(391, 154)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(129, 21)
        Me.c1.TabIndex = 71
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.Location = New System.Drawing.Point(561, 156)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(37, 15)
        Me.LabelX17.TabIndex = 72
        Me.LabelX17.Text = "نوع سند"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.Location = New System.Drawing.Point(194, 128)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(74, 15)
        Me.LabelX6.TabIndex = 37
        Me.LabelX6.Text = "نام بانک و شعبه"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Center
        '
        't8
        '
        Me.t8.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t8.Border.Class = "TextBoxBorder"
        Me.t8.Location = New System.Drawing.Point(14, 127)
        Me.t8.MaxLength = 15
        Me.t8.Name = "t8"
        Me.t8.ReadOnly = True
        Me.t8.Size = New System.Drawing.Size(174, 20)
        Me.t8.TabIndex = 36
        Me.t8.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t8.WatermarkText = "انتخاب باF1"
        '
        't6
        '
        '
        '
        '
        Me.t6.Border.Class = "TextBoxBorder"
        Me.t6.Location = New System.Drawing.Point(14, 102)
        Me.t6.MaxLength = 15
        Me.t6.Name = "t6"
        Me.t6.Size = New System.Drawing.Size(174, 20)
        Me.t6.TabIndex = 35
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.Location = New System.Drawing.Point(259, 75)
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
        Me.LabelX4.Location = New System.Drawing.Point(536, 75)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(62, 15)
        Me.LabelX4.TabIndex = 31
        Me.LabelX4.Text = "شماره سند از"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Center
        '
        't3
        '
        '
        '
        '
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.Location = New System.Drawing.Point(346, 76)
        Me.t3.MaxLength = 15
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(174, 20)
        Me.t3.TabIndex = 29
        '
        'GroupPanel1
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.LabelX19)
        Me.GroupPanel1.Controls.Add(Me.LabelX20)
        Me.GroupPanel1.Controls.Add(Me.t21)
        Me.GroupPanel1.Controls.Add(Me.t22)
        Me.GroupPanel1.Controls.Add(Me.LabelX11)
        Me.GroupPanel1.Controls.Add(Me.LabelX13)
        Me.GroupPanel1.Controls.Add(Me.t23)
        Me.GroupPanel1.Controls.Add(Me.t24)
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
        Me.GroupPanel1.Location = New System.Drawing.Point(12, 34)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(608, 207)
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
        Me.GroupPanel1.TabIndex = 24
        Me.GroupPanel1.Text = "مشخصات سند"
        '
        'LabelX19
        '
        Me.LabelX19.AutoSize = True
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.Location = New System.Drawing.Point(524, 29)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(74, 15)
        Me.LabelX19.TabIndex = 82
        Me.LabelX19.Text = "شماره دریافت از"
        Me.LabelX19.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX20
        '
        Me.LabelX20.AutoSize = True
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.Location = New System.Drawing.Point(426, 26)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(9, 15)
        Me.LabelX20.TabIndex = 81
        Me.LabelX20.Text = "تا"
        Me.LabelX20.TextAlignment = System.Drawing.StringAlignment.Center
        '
        't21
        '
        '
        '
        '
        Me.t21.Border.Class = "TextBoxBorder"
        Me.t21.Location = New System.Drawing.Point(446, 24)
        Me.t21.MaxLength = 6
        Me.t21.Name = "t21"
        Me.t21.Size = New System.Drawing.Size(74, 20)
        Me.t21.TabIndex = 79
        '
        't22
        '
        '
        '
        '
        Me.t22.Border.Class = "TextBoxBorder"
        Me.t22.Location = New System.Drawing.Point(346, 22)
        Me.t22.MaxLength = 6
        Me.t22.Name = "t22"
        Me.t22.Size = New System.Drawing.Size(74, 20)
        Me.t22.TabIndex = 80
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.Location = New System.Drawing.Point(533, 53)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(65, 15)
        Me.LabelX11.TabIndex = 78
        Me.LabelX11.Text = "تاریخ دریافت از"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.Location = New System.Drawing.Point(426, 52)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(9, 15)
        Me.LabelX13.TabIndex = 77
        Me.LabelX13.Text = "تا"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Center
        '
        't23
        '
        '
        '
        '
        Me.t23.Border.Class = "TextBoxBorder"
        Me.t23.Location = New System.Drawing.Point(446, 49)
        Me.t23.MaxLength = 10
        Me.t23.Name = "t23"
        Me.t23.Size = New System.Drawing.Size(74, 20)
        Me.t23.TabIndex = 75
        '
        't24
        '
        '
        '
        '
        Me.t24.Border.Class = "TextBoxBorder"
        Me.t24.Location = New System.Drawing.Point(346, 50)
        Me.t24.MaxLength = 10
        Me.t24.Name = "t24"
        Me.t24.Size = New System.Drawing.Size(74, 20)
        Me.t24.TabIndex = 76
        '
        't5
        '
        '
        '
        '
        Me.t5.Border.Class = "TextBoxBorder"
        Me.t5.Location = New System.Drawing.Point(346, 102)
        Me.t5.MaxLength = 15
        Me.t5.Name = "t5"
        Me.t5.Size = New System.Drawing.Size(174, 20)
        Me.t5.TabIndex = 34
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.Location = New System.Drawing.Point(215, 52)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(53, 15)
        Me.LabelX9.TabIndex = 33
        Me.LabelX9.Text = "تاریخ سند از"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Center
        '
        't4
        '
        '
        '
        '
        Me.t4.Border.Class = "TextBoxBorder"
        Me.t4.Location = New System.Drawing.Point(14, 77)
        Me.t4.MaxLength = 15
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(174, 20)
        Me.t4.TabIndex = 30
        '
        't7
        '
        '
        '
        '
        Me.t7.Border.Class = "TextBoxBorder"
        Me.t7.Location = New System.Drawing.Point(346, 128)
        Me.t7.MaxLength = 20
        Me.t7.Name = "t7"
        Me.t7.Size = New System.Drawing.Size(174, 20)
        Me.t7.TabIndex = 28
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.Location = New System.Drawing.Point(97, 50)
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
        Me.LabelX8.Location = New System.Drawing.Point(546, 102)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(52, 15)
        Me.LabelX8.TabIndex = 23
        Me.LabelX8.Text = "مبلغ سند از"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(539, 128)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(59, 15)
        Me.LabelX2.TabIndex = 8
        Me.LabelX2.Text = "حساب جاری"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        't1
        '
        '
        '
        '
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Location = New System.Drawing.Point(114, 50)
        Me.t1.MaxLength = 10
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(74, 20)
        Me.t1.TabIndex = 11
        '
        't2
        '
        '
        '
        '
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Location = New System.Drawing.Point(14, 50)
        Me.t2.MaxLength = 10
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(74, 20)
        Me.t2.TabIndex = 14
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(259, 102)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(9, 15)
        Me.LabelX1.TabIndex = 18
        Me.LabelX1.Text = "تا"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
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
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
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
        Me.BindingNavigator1.Size = New System.Drawing.Size(633, 25)
        Me.BindingNavigator1.TabIndex = 2
        Me.BindingNavigator1.Text = "BindingNavigator1"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.GroupPanel2)
        Me.PanelEx1.Controls.Add(Me.GroupPanel4)
        Me.PanelEx1.Controls.Add(Me.GroupPanel1)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(633, 553)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 4
        '
        'GroupPanel2
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.LabelX21)
        Me.GroupPanel2.Controls.Add(Me.LabelX22)
        Me.GroupPanel2.Controls.Add(Me.t31)
        Me.GroupPanel2.Controls.Add(Me.t33)
        Me.GroupPanel2.Controls.Add(Me.t30)
        Me.GroupPanel2.Controls.Add(Me.t32)
        Me.GroupPanel2.Controls.Add(Me.t18)
        Me.GroupPanel2.Controls.Add(Me.LabelX15)
        Me.GroupPanel2.Controls.Add(Me.LabelX16)
        Me.GroupPanel2.Controls.Add(Me.t20)
        Me.GroupPanel2.Controls.Add(Me.t17)
        Me.GroupPanel2.Controls.Add(Me.t19)
        Me.GroupPanel2.Location = New System.Drawing.Point(12, 406)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(608, 135)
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
        Me.GroupPanel2.TabIndex = 33
        Me.GroupPanel2.Text = "درآمد"
        '
        't18
        '
        Me.t18.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t18.Border.Class = "TextBoxBorder"
        Me.t18.Enabled = False
        Me.t18.Location = New System.Drawing.Point(81, 9)
        Me.t18.Name = "t18"
        Me.t18.Size = New System.Drawing.Size(274, 20)
        Me.t18.TabIndex = 37
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.Location = New System.Drawing.Point(453, 37)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(68, 15)
        Me.LabelX15.TabIndex = 20
        Me.LabelX15.Text = "تا حساب درآمد"
        Me.LabelX15.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.Location = New System.Drawing.Point(453, 10)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(68, 15)
        Me.LabelX16.TabIndex = 35
        Me.LabelX16.Text = "از حساب درآمد"
        Me.LabelX16.TextAlignment = System.Drawing.StringAlignment.Center
        '
        't20
        '
        Me.t20.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t20.Border.Class = "TextBoxBorder"
        Me.t20.Enabled = False
        Me.t20.Location = New System.Drawing.Point(81, 36)
        Me.t20.Name = "t20"
        Me.t20.Size = New System.Drawing.Size(274, 20)
        Me.t20.TabIndex = 12
        '
        't17
        '
        Me.t17.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t17.Border.Class = "TextBoxBorder"
        Me.t17.Location = New System.Drawing.Point(354, 9)
        Me.t17.MaxLength = 3
        Me.t17.Name = "t17"
        Me.t17.ReadOnly = True
        Me.t17.Size = New System.Drawing.Size(93, 20)
        Me.t17.TabIndex = 36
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
        Me.t19.Location = New System.Drawing.Point(354, 36)
        Me.t19.MaxLength = 3
        Me.t19.Name = "t19"
        Me.t19.ReadOnly = True
        Me.t19.Size = New System.Drawing.Size(93, 20)
        Me.t19.TabIndex = 15
        Me.t19.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t19.WatermarkText = "انتخاب باF1"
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
        Me.GroupPanel4.Location = New System.Drawing.Point(12, 247)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(608, 151)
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
        Me.GroupPanel4.TabIndex = 32
        Me.GroupPanel4.Text = "پرداخت کننده"
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(478, 102)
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
        Me.LabelX10.Location = New System.Drawing.Point(478, 75)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(43, 15)
        Me.LabelX10.TabIndex = 43
        Me.LabelX10.Text = "از وابسته"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Center
        '
        't14
        '
        Me.t14.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t14.Border.Class = "TextBoxBorder"
        Me.t14.Enabled = False
        Me.t14.Location = New System.Drawing.Point(81, 74)
        Me.t14.Name = "t14"
        Me.t14.Size = New System.Drawing.Size(274, 20)
        Me.t14.TabIndex = 41
        '
        't16
        '
        Me.t16.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t16.Border.Class = "TextBoxBorder"
        Me.t16.Enabled = False
        Me.t16.Location = New System.Drawing.Point(81, 101)
        Me.t16.Name = "t16"
        Me.t16.Size = New System.Drawing.Size(274, 20)
        Me.t16.TabIndex = 38
        '
        't13
        '
        Me.t13.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t13.Border.Class = "TextBoxBorder"
        Me.t13.Location = New System.Drawing.Point(354, 74)
        Me.t13.MaxLength = 3
        Me.t13.Name = "t13"
        Me.t13.ReadOnly = True
        Me.t13.Size = New System.Drawing.Size(93, 20)
        Me.t13.TabIndex = 40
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
        Me.t15.Location = New System.Drawing.Point(354, 101)
        Me.t15.MaxLength = 3
        Me.t15.Name = "t15"
        Me.t15.ReadOnly = True
        Me.t15.Size = New System.Drawing.Size(93, 20)
        Me.t15.TabIndex = 39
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
        Me.t10.Location = New System.Drawing.Point(81, 9)
        Me.t10.Name = "t10"
        Me.t10.Size = New System.Drawing.Size(274, 20)
        Me.t10.TabIndex = 37
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.Location = New System.Drawing.Point(479, 37)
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
        Me.LabelX12.Location = New System.Drawing.Point(479, 10)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(42, 15)
        Me.LabelX12.TabIndex = 35
        Me.LabelX12.Text = "از حساب"
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Center
        '
        't12
        '
        Me.t12.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t12.Border.Class = "TextBoxBorder"
        Me.t12.Enabled = False
        Me.t12.Location = New System.Drawing.Point(81, 36)
        Me.t12.Name = "t12"
        Me.t12.Size = New System.Drawing.Size(274, 20)
        Me.t12.TabIndex = 12
        '
        't9
        '
        Me.t9.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t9.Border.Class = "TextBoxBorder"
        Me.t9.Location = New System.Drawing.Point(354, 9)
        Me.t9.MaxLength = 3
        Me.t9.Name = "t9"
        Me.t9.ReadOnly = True
        Me.t9.Size = New System.Drawing.Size(93, 20)
        Me.t9.TabIndex = 36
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
        Me.t11.Location = New System.Drawing.Point(354, 36)
        Me.t11.MaxLength = 3
        Me.t11.Name = "t11"
        Me.t11.ReadOnly = True
        Me.t11.Size = New System.Drawing.Size(93, 20)
        Me.t11.TabIndex = 15
        Me.t11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t11.WatermarkText = "انتخاب باF1"
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'LabelX21
        '
        Me.LabelX21.AutoSize = True
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.Location = New System.Drawing.Point(478, 90)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(43, 15)
        Me.LabelX21.TabIndex = 48
        Me.LabelX21.Text = "تا وابسته"
        Me.LabelX21.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX22
        '
        Me.LabelX22.AutoSize = True
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        Me.LabelX22.Location = New System.Drawing.Point(478, 63)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(43, 15)
        Me.LabelX22.TabIndex = 49
        Me.LabelX22.Text = "از وابسته"
        Me.LabelX22.TextAlignment = System.Drawing.StringAlignment.Center
        '
        't31
        '
        Me.t31.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t31.Border.Class = "TextBoxBorder"
        Me.t31.Enabled = False
        Me.t31.Location = New System.Drawing.Point(81, 62)
        Me.t31.Name = "t31"
        Me.t31.Size = New System.Drawing.Size(274, 20)
        Me.t31.TabIndex = 47
        '
        't33
        '
        Me.t33.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t33.Border.Class = "TextBoxBorder"
        Me.t33.Enabled = False
        Me.t33.Location = New System.Drawing.Point(81, 89)
        Me.t33.Name = "t33"
        Me.t33.Size = New System.Drawing.Size(274, 20)
        Me.t33.TabIndex = 44
        '
        't30
        '
        Me.t30.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t30.Border.Class = "TextBoxBorder"
        Me.t30.Location = New System.Drawing.Point(354, 62)
        Me.t30.MaxLength = 3
        Me.t30.Name = "t30"
        Me.t30.ReadOnly = True
        Me.t30.Size = New System.Drawing.Size(93, 20)
        Me.t30.TabIndex = 46
        Me.t30.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t30.WatermarkText = "انتخاب باF1"
        '
        't32
        '
        Me.t32.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t32.Border.Class = "TextBoxBorder"
        Me.t32.Location = New System.Drawing.Point(354, 89)
        Me.t32.MaxLength = 3
        Me.t32.Name = "t32"
        Me.t32.ReadOnly = True
        Me.t32.Size = New System.Drawing.Size(93, 20)
        Me.t32.TabIndex = 45
        Me.t32.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t32.WatermarkText = "انتخاب باF1"
        '
        'Form_Kh_Nagd_Filter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(633, 553)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font(modPublic.FrmFont, 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(641, 587)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(641, 587)
        Me.Name = "Form_Kh_Nagd_Filter"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                                         فیلتر سند"
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel4.PerformLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX22 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t31 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t33 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t30 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t32 As DevComponents.DotNetBar.Controls.TextBoxX
End Class
