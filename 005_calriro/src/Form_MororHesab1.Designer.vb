<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_MororHesab1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_MororHesab1))
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GridEX1 = New Janus.Windows.GridEX.GridEX()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.تراززیرمجموعهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.دفترحسابToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.کپیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.ch3 = New System.Windows.Forms.CheckBox()
        Me.ch2 = New System.Windows.Forms.CheckBox()
        Me.ch1 = New System.Windows.Forms.CheckBox()
        Me.c8 = New System.Windows.Forms.ComboBox()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.c7 = New System.Windows.Forms.ComboBox()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.c6 = New System.Windows.Forms.ComboBox()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.t2 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.t1 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.c5 = New System.Windows.Forms.ComboBox()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.c4 = New System.Windows.Forms.ComboBox()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.c3 = New System.Windows.Forms.ComboBox()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.c2 = New System.Windows.Forms.ComboBox()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.c1 = New System.Windows.Forms.ComboBox()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.t4 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t3 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.ch4 = New System.Windows.Forms.CheckBox()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'GroupPanel1
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.GridEX1)
        Me.GroupPanel1.Controls.Add(Me.Button2)
        Me.GroupPanel1.Controls.Add(Me.GroupPanel2)
        Me.GroupPanel1.Controls.Add(Me.BindingNavigator1)
        Me.GroupPanel1.Controls.Add(Me.t4)
        Me.GroupPanel1.Controls.Add(Me.t3)
        Me.GroupPanel1.Controls.Add(Me.LabelX6)
        Me.GroupPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel1.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(993, 595)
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
        Me.GroupPanel1.TabIndex = 5
        'GridEX1
        Me.GridEX1.AlternatingColors = True
        Me.GridEX1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.GridEX1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX1.ContextMenuStrip = Me.ContextMenuStrip1
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("GridEX1_DesignTimeLayout.LayoutString")
        Me.GridEX1.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.GridEX1.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.GridEX1.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.GridEX1.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GridEX1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX1.GroupByBoxVisible = False
        Me.GridEX1.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.GridEX1.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX1.Location = New System.Drawing.Point(3, 28)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX1.ScrollBarWidth = 17
        Me.GridEX1.Size = New System.Drawing.Size(981, 454)
        Me.GridEX1.TabIndex = 176
        Me.GridEX1.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
        Me.GridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تراززیرمجموعهToolStripMenuItem, Me.دفترحسابToolStripMenuItem, Me.کپیToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(152, 70)
        'تراززیرمجموعهToolStripMenuItem
        Me.تراززیرمجموعهToolStripMenuItem.Name = "تراززیرمجموعهToolStripMenuItem"
        Me.تراززیرمجموعهToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.تراززیرمجموعهToolStripMenuItem.Text = "تراز زیر مجموعه"
        'دفترحسابToolStripMenuItem
        Me.دفترحسابToolStripMenuItem.Name = "دفترحسابToolStripMenuItem"
        Me.دفترحسابToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.دفترحسابToolStripMenuItem.Text = "دفتر حساب"
        'کپیToolStripMenuItem
        Me.کپیToolStripMenuItem.Name = "کپیToolStripMenuItem"
        Me.کپیToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.کپیToolStripMenuItem.Text = "کپی"
        'Button2
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(-82, 64)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 46
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        'GroupPanel2
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.ch4)
        Me.GroupPanel2.Controls.Add(Me.ch3)
        Me.GroupPanel2.Controls.Add(Me.ch2)
        Me.GroupPanel2.Controls.Add(Me.ch1)
        Me.GroupPanel2.Controls.Add(Me.c8)
        Me.GroupPanel2.Controls.Add(Me.LabelX10)
        Me.GroupPanel2.Controls.Add(Me.c7)
        Me.GroupPanel2.Controls.Add(Me.LabelX9)
        Me.GroupPanel2.Controls.Add(Me.c6)
        Me.GroupPanel2.Controls.Add(Me.LabelX7)
        Me.GroupPanel2.Controls.Add(Me.t2)
        Me.GroupPanel2.Controls.Add(Me.LabelX8)
        Me.GroupPanel2.Controls.Add(Me.LabelX5)
        Me.GroupPanel2.Controls.Add(Me.t1)
        Me.GroupPanel2.Controls.Add(Me.c5)
        Me.GroupPanel2.Controls.Add(Me.LabelX4)
        Me.GroupPanel2.Controls.Add(Me.c4)
        Me.GroupPanel2.Controls.Add(Me.LabelX3)
        Me.GroupPanel2.Controls.Add(Me.c3)
        Me.GroupPanel2.Controls.Add(Me.LabelX2)
        Me.GroupPanel2.Controls.Add(Me.c2)
        Me.GroupPanel2.Controls.Add(Me.LabelX1)
        Me.GroupPanel2.Controls.Add(Me.c1)
        Me.GroupPanel2.Controls.Add(Me.LabelX13)
        Me.GroupPanel2.Location = New System.Drawing.Point(3, 488)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(982, 96)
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
        Me.GroupPanel2.TabIndex = 45
        'ch3
        Me.ch3.AutoSize = True
        Me.ch3.BackColor = System.Drawing.Color.Transparent
        Me.ch3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ch3.Location = New System.Drawing.Point(11, 65)
        Me.ch3.Name = "ch3"
        Me.ch3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ch3.Size = New System.Drawing.Size(87, 17)
        Me.ch3.TabIndex = 72
        Me.ch3.Text = "سند اختتامیه"
        Me.ch3.UseVisualStyleBackColor = False
        'ch2
        Me.ch2.AutoSize = True
        Me.ch2.BackColor = System.Drawing.Color.Transparent
        Me.ch2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ch2.Location = New System.Drawing.Point(173, 65)
        Me.ch2.Name = "ch2"
        Me.ch2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ch2.Size = New System.Drawing.Size(129, 17)
        Me.ch2.TabIndex = 71
        Me.ch2.Text = "بستن حسابهای موقت"
        Me.ch2.UseVisualStyleBackColor = False
        'ch1
        Me.ch1.AutoSize = True
        Me.ch1.BackColor = System.Drawing.Color.Transparent
        Me.ch1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ch1.Location = New System.Drawing.Point(541, 65)
        Me.ch1.Name = "ch1"
        Me.ch1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ch1.Size = New System.Drawing.Size(86, 17)
        Me.ch1.TabIndex = 70
        Me.ch1.Text = "سند افتتاحیه"
        Me.ch1.UseVisualStyleBackColor = False
        'c8
        Me.c8.BackColor = System.Drawing.Color.White
        Me.c8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.c8.FormattingEnabled = True
        Me.c8.Items.AddRange(New Object() {"مانده غیر صفر", "مانده صفر", "همه"})
        Me.c8.Location = New System.Drawing.Point(789, 62)
        Me.c8.MaxLength = 20
        Me.c8.Name = "c8"
        Me.c8.Size = New System.Drawing.Size(109, 22)
        Me.c8.TabIndex = 67
        'LabelX10
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.Location = New System.Drawing.Point(909, 66)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(55, 15)
        Me.LabelX10.TabIndex = 66
        Me.LabelX10.Text = "نحوه نمایش"
        Me.LabelX10.TextLineAlignment = System.Drawing.StringAlignment.Near
        'c7
        Me.c7.BackColor = System.Drawing.Color.White
        Me.c7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.c7.FormattingEnabled = True
        Me.c7.Items.AddRange(New Object() {"کلیه اسناد", "پیش نویس", "موقت", "قطعی"})
        Me.c7.Location = New System.Drawing.Point(11, 34)
        Me.c7.MaxLength = 20
        Me.c7.Name = "c7"
        Me.c7.Size = New System.Drawing.Size(109, 22)
        Me.c7.TabIndex = 65
        'LabelX9
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.Location = New System.Drawing.Point(129, 39)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(40, 15)
        Me.LabelX9.TabIndex = 64
        Me.LabelX9.Text = "نوع سند"
        Me.LabelX9.TextLineAlignment = System.Drawing.StringAlignment.Near
        'c6
        Me.c6.BackColor = System.Drawing.Color.White
        Me.c6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.c6.FormattingEnabled = True
        Me.c6.Items.AddRange(New Object() {"دو ستونی", "چهار ستونی", "شش ستونی", "هشت ستونی"})
        Me.c6.Location = New System.Drawing.Point(789, 36)
        Me.c6.MaxLength = 20
        Me.c6.Name = "c6"
        Me.c6.Size = New System.Drawing.Size(109, 22)
        Me.c6.TabIndex = 63
        'LabelX7
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(937, 36)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(27, 15)
        Me.LabelX7.TabIndex = 62
        Me.LabelX7.Text = "فرمت"
        Me.LabelX7.TextLineAlignment = System.Drawing.StringAlignment.Near
        't2
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t2.Location = New System.Drawing.Point(11, 8)
        Me.t2.MaxLength = 30
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(109, 20)
        Me.t2.TabIndex = 58
        Me.t2.type = calriro.fensaroTexbox.type.Normal
        'LabelX8
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.Location = New System.Drawing.Point(125, 9)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(9, 15)
        Me.LabelX8.TabIndex = 57
        Me.LabelX8.Text = "تا"
        Me.LabelX8.TextLineAlignment = System.Drawing.StringAlignment.Near
        'LabelX5
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.Location = New System.Drawing.Point(256, 9)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(9, 15)
        Me.LabelX5.TabIndex = 55
        Me.LabelX5.Text = "از"
        Me.LabelX5.TextLineAlignment = System.Drawing.StringAlignment.Near
        't1
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t1.Location = New System.Drawing.Point(150, 8)
        Me.t1.MaxLength = 30
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(100, 20)
        Me.t1.TabIndex = 56
        Me.t1.type = calriro.fensaroTexbox.type.Normal
        'c5
        Me.c5.BackColor = System.Drawing.Color.White
        Me.c5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.c5.FormattingEnabled = True
        Me.c5.Items.AddRange(New Object() {"همه", "پیش نویس", "موقت", "قطعی"})
        Me.c5.Location = New System.Drawing.Point(291, 8)
        Me.c5.MaxLength = 20
        Me.c5.Name = "c5"
        Me.c5.Size = New System.Drawing.Size(71, 22)
        Me.c5.TabIndex = 54
        'LabelX4
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.Location = New System.Drawing.Point(368, 9)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(9, 15)
        Me.LabelX4.TabIndex = 53
        Me.LabelX4.Text = "تا"
        Me.LabelX4.TextLineAlignment = System.Drawing.StringAlignment.Near
        'c4
        Me.c4.BackColor = System.Drawing.Color.White
        Me.c4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.c4.FormattingEnabled = True
        Me.c4.Items.AddRange(New Object() {"همه", "پیش نویس", "موقت", "قطعی"})
        Me.c4.Location = New System.Drawing.Point(396, 8)
        Me.c4.MaxLength = 20
        Me.c4.Name = "c4"
        Me.c4.Size = New System.Drawing.Size(79, 22)
        Me.c4.TabIndex = 52
        'LabelX3
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.Location = New System.Drawing.Point(481, 9)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(33, 15)
        Me.LabelX3.TabIndex = 51
        Me.LabelX3.Text = "سال از"
        Me.LabelX3.TextLineAlignment = System.Drawing.StringAlignment.Near
        'c3
        Me.c3.BackColor = System.Drawing.Color.White
        Me.c3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.c3.FormattingEnabled = True
        Me.c3.Items.AddRange(New Object() {"تاریخ", "سند"})
        Me.c3.Location = New System.Drawing.Point(533, 8)
        Me.c3.MaxLength = 20
        Me.c3.Name = "c3"
        Me.c3.Size = New System.Drawing.Size(85, 22)
        Me.c3.TabIndex = 50
        'LabelX2
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(624, 9)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(39, 15)
        Me.LabelX2.TabIndex = 49
        Me.LabelX2.Text = "براساس"
        Me.LabelX2.TextLineAlignment = System.Drawing.StringAlignment.Near
        'c2
        Me.c2.BackColor = System.Drawing.Color.White
        Me.c2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.c2.FormattingEnabled = True
        Me.c2.Items.AddRange(New Object() {"گروه", "یک", "دو", "سه", "چهار"})
        Me.c2.Location = New System.Drawing.Point(678, 8)
        Me.c2.MaxLength = 20
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(71, 22)
        Me.c2.TabIndex = 48
        'LabelX1
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(755, 9)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(28, 15)
        Me.LabelX1.TabIndex = 47
        Me.LabelX1.Text = "سطح"
        Me.LabelX1.TextLineAlignment = System.Drawing.StringAlignment.Near
        'c1
        Me.c1.BackColor = System.Drawing.Color.White
        Me.c1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.c1.FormattingEnabled = True
        Me.c1.Items.AddRange(New Object() {"کل", "معین", "تفصیلی 1", "تفصیلی2", "وابسته"})
        Me.c1.Location = New System.Drawing.Point(789, 8)
        Me.c1.MaxLength = 20
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(109, 22)
        Me.c1.TabIndex = 46
        'LabelX13
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.Location = New System.Drawing.Point(930, 9)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(34, 15)
        Me.LabelX13.TabIndex = 45
        Me.LabelX13.Text = "نوع تراز"
        Me.LabelX13.TextLineAlignment = System.Drawing.StringAlignment.Near
        'BindingNavigator1
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.ToolStripButton1, Me.ToolStripButton3, Me.PrintToolStripButton, Me.ToolStripButton4, Me.ToolStripButton9, Me.toolStripSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(987, 25)
        Me.BindingNavigator1.TabIndex = 36
        Me.BindingNavigator1.Text = "BindingNavigator1"
        'BindingNavigatorSeparator
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        'ToolStripButton2
        Me.ToolStripButton2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.SystemColors.Control
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "بازگشت -Esc"
        'ToolStripButton1
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "بارگذاری"
        'ToolStripButton3
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "خذف فیلتر"
        'PrintToolStripButton
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "نمودار زیر سطح"
        'ToolStripButton4
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "نمودار نسبت هزینه های عمرانی و جاری"
        'ToolStripButton9
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "ارسال به اکسل"
        'toolStripSeparator1
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'HelpToolStripButton
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "راهنما"
        'toolStripSeparator
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        't4
        Me.t4.BackColor = System.Drawing.Color.White
        Me.t4.Border.Class = "TextBoxBorder"
        Me.t4.Enabled = False
        Me.t4.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t4.Location = New System.Drawing.Point(523, 367)
        Me.t4.MaxLength = 30
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(296, 20)
        Me.t4.TabIndex = 61
        Me.t4.type = calriro.fensaroTexbox.type.Normal
        't3
        Me.t3.BackColor = System.Drawing.Color.White
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t3.Location = New System.Drawing.Point(816, 367)
        Me.t3.MaxLength = 30
        Me.t3.Name = "t3"
        Me.t3.ReadOnly = True
        Me.t3.Size = New System.Drawing.Size(63, 20)
        Me.t3.TabIndex = 60
        Me.t3.type = calriro.fensaroTexbox.type.Normal
        'LabelX6
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.Location = New System.Drawing.Point(911, 370)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(34, 15)
        Me.LabelX6.TabIndex = 59
        Me.LabelX6.Text = "وابسته"
        Me.LabelX6.TextLineAlignment = System.Drawing.StringAlignment.Near
        'OfficeFormAdorner1
        Me.OfficeFormAdorner1.DocumentName = "                                                                                                                                                مرور حساب"
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Silver
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        'ch4
        Me.ch4.AutoSize = True
        Me.ch4.BackColor = System.Drawing.Color.Transparent
        Me.ch4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ch4.Location = New System.Drawing.Point(347, 65)
        Me.ch4.Name = "ch4"
        Me.ch4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ch4.Size = New System.Drawing.Size(145, 17)
        Me.ch4.TabIndex = 73
        Me.ch4.Text = "بستن حسابهای بودجه ای"
        Me.ch4.UseVisualStyleBackColor = False
        'Form_MororHesab1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(993, 595)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1001, 629)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1001, 629)
        Me.Name = "Form_MororHesab1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مرور حساب"
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private components As System.ComponentModel.IContainer
End Class
