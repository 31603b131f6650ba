Partial Class B_Frm_Estekhtam
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(B_Frm_Estekhtam))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.تعریفپرسنلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.جایگذاریخصوصیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox2 = New fensaro.TextboxX_fensaroAll()
        Me.TextBox1 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.TextBox3 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.CheckBx1 = New CheckBx.CheckBx()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.c10 = New combobox_fensaro.combobox_fensaro()
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.t6 = New fensaro.TextboxX_fensaroAll()
        Me.Co3 = New combobox_fensaro.combobox_fensaro()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.Co2 = New combobox_fensaro.combobox_fensaro()
        Me.c2 = New CheckBx.CheckBx()
        Me.Co1 = New combobox_fensaro.combobox_fensaro()
        Me.c6 = New CheckBx.CheckBx()
        Me.c5 = New CheckBx.CheckBx()
        Me.t5 = New fensaro.TextboxX_fensaroAll()
        Me.c4 = New CheckBx.CheckBx()
        Me.t14 = New fensaro.TextboxX_fensaroAll()
        Me.c1 = New CheckBx.CheckBx()
        Me.t13 = New fensaro.TextboxX_fensaroAll()
        Me.c3 = New CheckBx.CheckBx()
        Me.t11 = New fensaro.TextboxX_fensaroAll()
        Me.t3 = New fensaro.TextboxX_fensaroAll()
        Me.t10 = New fensaro.TextboxX_fensaroAll()
        Me.t4 = New fensaro.TextboxX_fensaroAll()
        Me.t8 = New fensaro.TextboxX_fensaroAll()
        Me.t7 = New fensaro.TextboxX_fensaroAll()
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.t15 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.editToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.deleteToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.t21 = New fensaro.TextboxX_fensaroAll()
        Me.t18 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.t12 = New fensaro.TextboxX_fensaroAll()
        Me.t9 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.C11 = New combobox_fensaro.combobox_fensaro()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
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
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column10, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(6, 37)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(576, 337)
        Me.DataGridView1.TabIndex = 125
        '
        'Column1
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column1.HeaderText = "کد"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 75
        '
        'Column10
        '
        Me.Column10.HeaderText = "نوع استخدام اصلی"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 160
        '
        'Column2
        '
        Me.Column2.HeaderText = "نوع استخدام فرعی"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 200
        '
        'Column3
        '
        Me.Column3.HeaderText = "دارایی"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "تامین احتماعی"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 90
        '
        'Column5
        '
        Me.Column5.HeaderText = "درمانی"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 50
        '
        'Column6
        '
        Me.Column6.HeaderText = "بازنشستگی"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 80
        '
        'Column7
        '
        Me.Column7.HeaderText = "تکمیلی"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 60
        '
        'Column8
        '
        Me.Column8.HeaderText = "عمر"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 50
        '
        'Column9
        '
        Me.Column9.HeaderText = "مبنای محاسبه"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 120
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تعریفپرسنلToolStripMenuItem, Me.جایگذاریخصوصیاتToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(182, 48)
        '
        'تعریفپرسنلToolStripMenuItem
        '
        Me.تعریفپرسنلToolStripMenuItem.Name = "تعریفپرسنلToolStripMenuItem"
        Me.تعریفپرسنلToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.تعریفپرسنلToolStripMenuItem.Text = "کپی عوامل حقوق"
        '
        'جایگذاریخصوصیاتToolStripMenuItem
        '
        Me.جایگذاریخصوصیاتToolStripMenuItem.Name = "جایگذاریخصوصیاتToolStripMenuItem"
        Me.جایگذاریخصوصیاتToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.جایگذاریخصوصیاتToolStripMenuItem.Text = "جایگذاری عوامل حقوق"
        Me.جایگذاریخصوصیاتToolStripMenuItem.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox2.Border.Class = "TextBoxBorder"
        Me.TextBox2.Location = New System.Drawing.Point(70, 73)
        Me.TextBox2.MaxLength = 150
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.TextBox2.Size = New System.Drawing.Size(328, 20)
        Me.TextBox2.TabIndex = 6
        Me.TextBox2.TypeAll = fensaro.TypeAll.All
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox1.Border.Class = "TextBoxBorder"
        Me.TextBox1.Location = New System.Drawing.Point(329, 47)
        Me.TextBox1.MaxLength = 3
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.TextBox1.Size = New System.Drawing.Size(69, 20)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.TypeAll = fensaro.TypeAll.Num
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.Location = New System.Drawing.Point(489, 47)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(13, 15)
        Me.LabelX4.TabIndex = 3
        Me.LabelX4.Text = "کد"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.Location = New System.Drawing.Point(414, 74)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(88, 15)
        Me.LabelX3.TabIndex = 2
        Me.LabelX3.Text = "نوع استخدام فرعی"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.TextBox3)
        Me.PanelEx1.Controls.Add(Me.LabelX6)
        Me.PanelEx1.Controls.Add(Me.TabControl1)
        Me.PanelEx1.Controls.Add(Me.LabelX5)
        Me.PanelEx1.Controls.Add(Me.t15)
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.t21)
        Me.PanelEx1.Controls.Add(Me.t18)
        Me.PanelEx1.Controls.Add(Me.DataGridView1)
        Me.PanelEx1.Controls.Add(Me.LabelX7)
        Me.PanelEx1.Controls.Add(Me.Button1)
        Me.PanelEx1.Controls.Add(Me.t12)
        Me.PanelEx1.Controls.Add(Me.t9)
        Me.PanelEx1.Controls.Add(Me.LabelX8)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(588, 561)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 166
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox3.Border.Class = "TextBoxBorder"
        Me.TextBox3.Location = New System.Drawing.Point(123, 381)
        Me.TextBox3.MaxLength = 150
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.TextBox3.Size = New System.Drawing.Size(238, 20)
        Me.TextBox3.TabIndex = 156
        Me.TextBox3.TypeAll = fensaro.TypeAll.All
        Me.TextBox3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.TextBox3.WatermarkText = "نوع استخدام"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.Location = New System.Drawing.Point(367, 381)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(37, 15)
        Me.LabelX6.TabIndex = 155
        Me.LabelX6.Text = "جستجو"
        '
        'TabControl1
        '
        Me.TabControl1.BackColor = System.Drawing.Color.Transparent
        Me.TabControl1.CanReorderTabs = False
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Location = New System.Drawing.Point(3, 385)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(580, 173)
        Me.TabControl1.TabIndex = 254
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TabItem1)
        Me.TabControl1.Tabs.Add(Me.TabItem2)
        Me.TabControl1.Text = "TabControl1"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.GroupPanel2)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(580, 147)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TabItem1
        '
        'GroupPanel2
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.LabelX11)
        Me.GroupPanel2.Controls.Add(Me.C11)
        Me.GroupPanel2.Controls.Add(Me.CheckBx1)
        Me.GroupPanel2.Controls.Add(Me.LabelX10)
        Me.GroupPanel2.Controls.Add(Me.c10)
        Me.GroupPanel2.Controls.Add(Me.TextBox2)
        Me.GroupPanel2.Controls.Add(Me.LabelX4)
        Me.GroupPanel2.Controls.Add(Me.TextBox1)
        Me.GroupPanel2.Controls.Add(Me.LabelX3)
        Me.GroupPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel2.Location = New System.Drawing.Point(1, 1)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(578, 145)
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
        Me.GroupPanel2.TabIndex = 128
        '
        'CheckBx1
        '
        Me.CheckBx1.AutoSendFocus = CheckBx.autoSendFocus.True
        Me.CheckBx1.AutoSize = True
        Me.CheckBx1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBx1.Location = New System.Drawing.Point(382, 101)
        Me.CheckBx1.Name = "CheckBx1"
        Me.CheckBx1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBx1.Size = New System.Drawing.Size(120, 15)
        Me.CheckBx1.TabIndex = 262
        Me.CheckBx1.Text = "           عدم ثبت سند    "
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.Location = New System.Drawing.Point(225, 48)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(87, 15)
        Me.LabelX10.TabIndex = 261
        Me.LabelX10.Text = "نوع استخدام اصلی"
        '
        'c10
        '
        Me.c10.BackColor = System.Drawing.Color.White
        Me.c10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c10.FormattingEnabled = True
        Me.c10.Items.AddRange(New Object() {"قراردادی", "شرکتی", "رسمی", "پیمانی", "مامور", "سایر", "آزمایشی", "ثابت", "بازنشسته"})
        Me.c10.Location = New System.Drawing.Point(70, 46)
        Me.c10.Name = "c10"
        Me.c10.Size = New System.Drawing.Size(149, 21)
        Me.c10.TabIndex = 260
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "مشخصات"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.GroupPanel3)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(580, 147)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.TabItem2
        '
        'GroupPanel3
        '
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.LabelX21)
        Me.GroupPanel3.Controls.Add(Me.t6)
        Me.GroupPanel3.Controls.Add(Me.Co3)
        Me.GroupPanel3.Controls.Add(Me.LabelX9)
        Me.GroupPanel3.Controls.Add(Me.Co2)
        Me.GroupPanel3.Controls.Add(Me.c2)
        Me.GroupPanel3.Controls.Add(Me.Co1)
        Me.GroupPanel3.Controls.Add(Me.c6)
        Me.GroupPanel3.Controls.Add(Me.c5)
        Me.GroupPanel3.Controls.Add(Me.t5)
        Me.GroupPanel3.Controls.Add(Me.c4)
        Me.GroupPanel3.Controls.Add(Me.t14)
        Me.GroupPanel3.Controls.Add(Me.c1)
        Me.GroupPanel3.Controls.Add(Me.t13)
        Me.GroupPanel3.Controls.Add(Me.c3)
        Me.GroupPanel3.Controls.Add(Me.t11)
        Me.GroupPanel3.Controls.Add(Me.t3)
        Me.GroupPanel3.Controls.Add(Me.t10)
        Me.GroupPanel3.Controls.Add(Me.t4)
        Me.GroupPanel3.Controls.Add(Me.t8)
        Me.GroupPanel3.Controls.Add(Me.t7)
        Me.GroupPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel3.Location = New System.Drawing.Point(1, 1)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(578, 145)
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
        Me.GroupPanel3.TabIndex = 133
        '
        'LabelX21
        '
        Me.LabelX21.AutoSize = True
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.Location = New System.Drawing.Point(144, 102)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(132, 15)
        Me.LabelX21.TabIndex = 257
        Me.LabelX21.Text = "مبنای محاسبه مزایای حکمی"
        '
        't6
        '
        Me.t6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t6.Border.Class = "TextBoxBorder"
        Me.t6.Enabled = False
        Me.t6.Location = New System.Drawing.Point(6, 19)
        Me.t6.MaxLength = 150
        Me.t6.Name = "t6"
        Me.t6.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.t6.ShortcutsEnabled = False
        Me.t6.Size = New System.Drawing.Size(130, 20)
        Me.t6.TabIndex = 251
        Me.t6.TypeAll = fensaro.TypeAll.All
        '
        'Co3
        '
        Me.Co3.BackColor = System.Drawing.Color.White
        Me.Co3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Co3.FormattingEnabled = True
        Me.Co3.Items.AddRange(New Object() {"بطور ثابت", "بر اساس کارکرد موثر", "براساس 30روز"})
        Me.Co3.Location = New System.Drawing.Point(6, 98)
        Me.Co3.Name = "Co3"
        Me.Co3.Size = New System.Drawing.Size(133, 21)
        Me.Co3.TabIndex = 256
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.Location = New System.Drawing.Point(221, 20)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(57, 15)
        Me.LabelX9.TabIndex = 213
        Me.LabelX9.Text = "گروه مالیاتی"
        '
        'Co2
        '
        Me.Co2.BackColor = System.Drawing.Color.White
        Me.Co2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Co2.FormattingEnabled = True
        Me.Co2.Items.AddRange(New Object() {"عدم معافیت", "سهم کارگر", "سهم کارفرما", "سهم کارگر بر عهده کارفرما"})
        Me.Co2.Location = New System.Drawing.Point(283, 97)
        Me.Co2.Name = "Co2"
        Me.Co2.Size = New System.Drawing.Size(191, 21)
        Me.Co2.TabIndex = 255
        '
        'c2
        '
        Me.c2.AutoSendFocus = CheckBx.autoSendFocus.True
        Me.c2.AutoSize = True
        Me.c2.BackColor = System.Drawing.Color.Transparent
        Me.c2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.c2.Location = New System.Drawing.Point(478, 45)
        Me.c2.Name = "c2"
        Me.c2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c2.Size = New System.Drawing.Size(88, 15)
        Me.c2.TabIndex = 2
        Me.c2.Text = "تامین اجتماعی"
        '
        'Co1
        '
        Me.Co1.BackColor = System.Drawing.Color.White
        Me.Co1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Co1.FormattingEnabled = True
        Me.Co1.Items.AddRange(New Object() {"عدم معافیت", "سهم کارگر", "سهم کارفرما", "سهم کارگر بر عهده کارفرما"})
        Me.Co1.Location = New System.Drawing.Point(6, 71)
        Me.Co1.Name = "Co1"
        Me.Co1.Size = New System.Drawing.Size(190, 21)
        Me.Co1.TabIndex = 254
        '
        'c6
        '
        Me.c6.AutoSendFocus = CheckBx.autoSendFocus.True
        Me.c6.AutoSize = True
        Me.c6.BackColor = System.Drawing.Color.Transparent
        Me.c6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.c6.Location = New System.Drawing.Point(505, 97)
        Me.c6.Name = "c6"
        Me.c6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c6.Size = New System.Drawing.Size(61, 15)
        Me.c6.TabIndex = 6
        Me.c6.Text = "بیمه عمر"
        '
        'c5
        '
        Me.c5.AutoSendFocus = CheckBx.autoSendFocus.True
        Me.c5.AutoSize = True
        Me.c5.BackColor = System.Drawing.Color.Transparent
        Me.c5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.c5.Location = New System.Drawing.Point(201, 71)
        Me.c5.Name = "c5"
        Me.c5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c5.Size = New System.Drawing.Size(77, 15)
        Me.c5.TabIndex = 5
        Me.c5.Text = "بیمه تکمیلی"
        '
        't5
        '
        Me.t5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t5.Border.Class = "TextBoxBorder"
        Me.t5.Location = New System.Drawing.Point(135, 19)
        Me.t5.MaxLength = 6
        Me.t5.Name = "t5"
        Me.t5.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.t5.ShortcutsEnabled = False
        Me.t5.Size = New System.Drawing.Size(61, 20)
        Me.t5.TabIndex = 250
        Me.t5.TypeAll = fensaro.TypeAll.Num
        Me.t5.WatermarkText = "انتخاب با F1"
        '
        'c4
        '
        Me.c4.AutoSendFocus = CheckBx.autoSendFocus.True
        Me.c4.AutoSize = True
        Me.c4.BackColor = System.Drawing.Color.Transparent
        Me.c4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.c4.Location = New System.Drawing.Point(489, 71)
        Me.c4.Name = "c4"
        Me.c4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c4.Size = New System.Drawing.Size(77, 15)
        Me.c4.TabIndex = 4
        Me.c4.Text = "بازنشستگی"
        '
        't14
        '
        Me.t14.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t14.Border.Class = "TextBoxBorder"
        Me.t14.Enabled = False
        Me.t14.Location = New System.Drawing.Point(283, 71)
        Me.t14.MaxLength = 150
        Me.t14.Name = "t14"
        Me.t14.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.t14.Size = New System.Drawing.Size(131, 20)
        Me.t14.TabIndex = 243
        Me.t14.TypeAll = fensaro.TypeAll.All
        '
        'c1
        '
        Me.c1.AutoSendFocus = CheckBx.autoSendFocus.True
        Me.c1.AutoSize = True
        Me.c1.BackColor = System.Drawing.Color.Transparent
        Me.c1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.c1.Location = New System.Drawing.Point(517, 21)
        Me.c1.Name = "c1"
        Me.c1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c1.Size = New System.Drawing.Size(49, 15)
        Me.c1.TabIndex = 1
        Me.c1.Text = "دارایی"
        '
        't13
        '
        Me.t13.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t13.Border.Class = "TextBoxBorder"
        Me.t13.Location = New System.Drawing.Point(413, 71)
        Me.t13.MaxLength = 6
        Me.t13.Name = "t13"
        Me.t13.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.t13.ShortcutsEnabled = False
        Me.t13.Size = New System.Drawing.Size(61, 20)
        Me.t13.TabIndex = 242
        Me.t13.TypeAll = fensaro.TypeAll.Num
        Me.t13.WatermarkText = "انتخاب با F1"
        '
        'c3
        '
        Me.c3.AutoSendFocus = CheckBx.autoSendFocus.True
        Me.c3.AutoSize = True
        Me.c3.BackColor = System.Drawing.Color.Transparent
        Me.c3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.c3.Location = New System.Drawing.Point(203, 45)
        Me.c3.Name = "c3"
        Me.c3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c3.Size = New System.Drawing.Size(75, 15)
        Me.c3.TabIndex = 3
        Me.c3.Text = "بیمه درمانی"
        '
        't11
        '
        Me.t11.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t11.Border.Class = "TextBoxBorder"
        Me.t11.Enabled = False
        Me.t11.Location = New System.Drawing.Point(6, 45)
        Me.t11.MaxLength = 150
        Me.t11.Name = "t11"
        Me.t11.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.t11.Size = New System.Drawing.Size(130, 20)
        Me.t11.TabIndex = 241
        Me.t11.TypeAll = fensaro.TypeAll.All
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.Location = New System.Drawing.Point(413, 19)
        Me.t3.MaxLength = 6
        Me.t3.Name = "t3"
        Me.t3.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.t3.ShortcutsEnabled = False
        Me.t3.Size = New System.Drawing.Size(61, 20)
        Me.t3.TabIndex = 236
        Me.t3.TypeAll = fensaro.TypeAll.Num
        Me.t3.WatermarkText = "انتخاب با F1"
        '
        't10
        '
        Me.t10.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t10.Border.Class = "TextBoxBorder"
        Me.t10.Location = New System.Drawing.Point(135, 45)
        Me.t10.MaxLength = 6
        Me.t10.Name = "t10"
        Me.t10.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.t10.ShortcutsEnabled = False
        Me.t10.Size = New System.Drawing.Size(61, 20)
        Me.t10.TabIndex = 240
        Me.t10.TypeAll = fensaro.TypeAll.Num
        Me.t10.WatermarkText = "انتخاب با F1"
        '
        't4
        '
        Me.t4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t4.Border.Class = "TextBoxBorder"
        Me.t4.Enabled = False
        Me.t4.Location = New System.Drawing.Point(283, 19)
        Me.t4.MaxLength = 150
        Me.t4.Name = "t4"
        Me.t4.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.t4.Size = New System.Drawing.Size(131, 20)
        Me.t4.TabIndex = 237
        Me.t4.TypeAll = fensaro.TypeAll.All
        '
        't8
        '
        Me.t8.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t8.Border.Class = "TextBoxBorder"
        Me.t8.Enabled = False
        Me.t8.Location = New System.Drawing.Point(283, 45)
        Me.t8.MaxLength = 150
        Me.t8.Name = "t8"
        Me.t8.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.t8.Size = New System.Drawing.Size(131, 20)
        Me.t8.TabIndex = 239
        Me.t8.TypeAll = fensaro.TypeAll.All
        '
        't7
        '
        Me.t7.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t7.Border.Class = "TextBoxBorder"
        Me.t7.Location = New System.Drawing.Point(413, 45)
        Me.t7.MaxLength = 6
        Me.t7.Name = "t7"
        Me.t7.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.t7.ShortcutsEnabled = False
        Me.t7.Size = New System.Drawing.Size(61, 20)
        Me.t7.TabIndex = 238
        Me.t7.TypeAll = fensaro.TypeAll.Num
        Me.t7.WatermarkText = "انتخاب با F1"
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "سایر"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.Location = New System.Drawing.Point(270, 194)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(31, 15)
        Me.LabelX5.TabIndex = 253
        Me.LabelX5.Text = "شماره"
        Me.LabelX5.Visible = False
        '
        't15
        '
        Me.t15.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t15.Border.Class = "TextBoxBorder"
        Me.t15.Location = New System.Drawing.Point(48, 193)
        Me.t15.MaxLength = 10
        Me.t15.Name = "t15"
        Me.t15.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.t15.ShortcutsEnabled = False
        Me.t15.Size = New System.Drawing.Size(130, 20)
        Me.t15.TabIndex = 252
        Me.t15.TypeAll = fensaro.TypeAll.Num
        Me.t15.Visible = False
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.Location = New System.Drawing.Point(247, 247)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(54, 15)
        Me.LabelX1.TabIndex = 249
        Me.LabelX1.Text = "شماره بیمه"
        Me.LabelX1.Visible = False
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.Location = New System.Drawing.Point(247, 220)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(54, 15)
        Me.LabelX2.TabIndex = 248
        Me.LabelX2.Text = "شماره بیمه"
        Me.LabelX2.Visible = False
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.SaveToolStripButton, Me.editToolStripButton, Me.deleteToolStripButton, Me.NewToolStripButton, Me.PrintToolStripButton, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(588, 25)
        Me.BindingNavigator1.TabIndex = 154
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
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "&ثبت - F4"
        '
        'editToolStripButton
        '
        Me.editToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.editToolStripButton.Image = CType(resources.GetObject("editToolStripButton.Image"), System.Drawing.Image)
        Me.editToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.editToolStripButton.Name = "editToolStripButton"
        Me.editToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.editToolStripButton.Text = "&اصلاح - F8"
        '
        'deleteToolStripButton
        '
        Me.deleteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.deleteToolStripButton.Image = CType(resources.GetObject("deleteToolStripButton.Image"), System.Drawing.Image)
        Me.deleteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.deleteToolStripButton.Name = "deleteToolStripButton"
        Me.deleteToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.deleteToolStripButton.Text = "حذف - F5"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "&جدید - F2"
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
        't21
        '
        Me.t21.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t21.Border.Class = "TextBoxBorder"
        Me.t21.Location = New System.Drawing.Point(48, 246)
        Me.t21.MaxLength = 10
        Me.t21.Name = "t21"
        Me.t21.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.t21.ShortcutsEnabled = False
        Me.t21.Size = New System.Drawing.Size(130, 20)
        Me.t21.TabIndex = 235
        Me.t21.TypeAll = fensaro.TypeAll.Num
        Me.t21.Visible = False
        '
        't18
        '
        Me.t18.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t18.Border.Class = "TextBoxBorder"
        Me.t18.Location = New System.Drawing.Point(48, 219)
        Me.t18.MaxLength = 10
        Me.t18.Name = "t18"
        Me.t18.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.t18.ShortcutsEnabled = False
        Me.t18.Size = New System.Drawing.Size(130, 20)
        Me.t18.TabIndex = 234
        Me.t18.TypeAll = fensaro.TypeAll.Num
        Me.t18.Visible = False
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.Location = New System.Drawing.Point(247, 168)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(54, 15)
        Me.LabelX7.TabIndex = 232
        Me.LabelX7.Text = "شماره بیمه"
        Me.LabelX7.Visible = False
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(433, 196)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 157
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        't12
        '
        Me.t12.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t12.Border.Class = "TextBoxBorder"
        Me.t12.Location = New System.Drawing.Point(48, 167)
        Me.t12.MaxLength = 10
        Me.t12.Name = "t12"
        Me.t12.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.t12.ShortcutsEnabled = False
        Me.t12.Size = New System.Drawing.Size(130, 20)
        Me.t12.TabIndex = 231
        Me.t12.TypeAll = fensaro.TypeAll.Num
        Me.t12.Visible = False
        '
        't9
        '
        Me.t9.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t9.Border.Class = "TextBoxBorder"
        Me.t9.Location = New System.Drawing.Point(48, 141)
        Me.t9.MaxLength = 8
        Me.t9.Name = "t9"
        Me.t9.NoeEjbariAll = fensaro.NoeEjbariAll.ALL
        Me.t9.ShortcutsEnabled = False
        Me.t9.Size = New System.Drawing.Size(130, 20)
        Me.t9.TabIndex = 197
        Me.t9.TypeAll = fensaro.TypeAll.Num
        Me.t9.Visible = False
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.Location = New System.Drawing.Point(247, 142)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(54, 15)
        Me.LabelX8.TabIndex = 198
        Me.LabelX8.Text = "شماره بیمه"
        Me.LabelX8.Visible = False
        '
        'TabItem3
        '
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "شهر"
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.Location = New System.Drawing.Point(225, 102)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(80, 15)
        Me.LabelX11.TabIndex = 264
        Me.LabelX11.Text = "نوع استخدام پاکنا"
        '
        'C11
        '
        Me.C11.BackColor = System.Drawing.Color.White
        Me.C11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C11.FormattingEnabled = True
        Me.C11.Items.AddRange(New Object() {"هیچکدام", "خدمات کشوری", "قانون خاص", "قانون کار", "کار معین مشخص", "نظام هماهنگ پرداخت"})
        Me.C11.Location = New System.Drawing.Point(70, 98)
        Me.C11.Name = "C11"
        Me.C11.Size = New System.Drawing.Size(149, 21)
        Me.C11.TabIndex = 263
        '
        'B_Frm_Estekhtam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(588, 561)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "B_Frm_Estekhtam"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                   انواع استخدام "
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        Me.TabControlPanel2.ResumeLayout(False)
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel3.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
