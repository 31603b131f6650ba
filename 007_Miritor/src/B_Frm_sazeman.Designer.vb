Partial Class B_Frm_sazeman
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(B_Frm_sazeman))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.LDeh = New DevComponents.DotNetBar.LabelX
        Me.TDeh = New fensaro.TextboxX_fensaroAll
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.TextBoxX1 = New fensaro.TextboxX_fensaroAll
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TCodeSazman = New fensaro.TextboxX_fensaroAll
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX
        Me.TextboxX_fensaroAll9 = New fensaro.TextboxX_fensaroAll
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_fensaroAll6 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll5 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll4 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX3 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll2 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll1 = New fensaro.TextboxX_fensaroAll
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX2 = New fensaro.TextboxX_fensaroAll
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.Combobox_fensaro1 = New combobox_fensaro.combobox_fensaro
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TextboxX_fensaroAll3 = New fensaro.TextboxX_fensaroAll
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_fensaroAll8 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll7 = New fensaro.TextboxX_fensaroAll
        Me.TextBox3 = New fensaro.TextboxX_fensaroAll
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.ComboBox1 = New combobox_fensaro.combobox_fensaro
        Me.CheckBox1 = New CheckBx.CheckBx
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.TextBox6 = New fensaro.TextboxX_fensaroAll
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.editToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.deleteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel2.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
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
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column6})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(5, 4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(422, 357)
        Me.DataGridView1.TabIndex = 126
        '
        'Column1
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column1.HeaderText = "کد"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "نام سازمان "
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 200
        '
        'Column3
        '
        Me.Column3.HeaderText = "شعبه "
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 150
        '
        'Column6
        '
        Me.Column6.HeaderText = "نوع"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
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
        Me.PanelEx1.Controls.Add(Me.LDeh)
        Me.PanelEx1.Controls.Add(Me.TDeh)
        Me.PanelEx1.Controls.Add(Me.TabControl1)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(447, 561)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 173
        '
        'LDeh
        '
        Me.LDeh.AutoSize = True
        Me.LDeh.BackColor = System.Drawing.Color.Transparent
        Me.LDeh.Location = New System.Drawing.Point(404, 4)
        Me.LDeh.Name = "LDeh"
        Me.LDeh.Size = New System.Drawing.Size(35, 15)
        Me.LDeh.TabIndex = 267
        Me.LDeh.Text = "دهیاری"
        '
        'TDeh
        '
        Me.TDeh.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TDeh.Border.Class = "TextBoxBorder"
        Me.TDeh.Location = New System.Drawing.Point(182, 2)
        Me.TDeh.MaxLength = 200
        Me.TDeh.Name = "TDeh"
        Me.TDeh.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TDeh.ReadOnly = True
        Me.TDeh.ShortcutsEnabled = False
        Me.TDeh.Size = New System.Drawing.Size(216, 20)
        Me.TDeh.TabIndex = 266
        Me.TDeh.TypeAll = fensaro.TypeAll.Text
        Me.TDeh.WatermarkText = "انتخاب با F1"
        '
        'TabControl1
        '
        Me.TabControl1.BackColor = System.Drawing.Color.Transparent
        Me.TabControl1.CanReorderTabs = False
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Location = New System.Drawing.Point(7, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 1
        Me.TabControl1.Size = New System.Drawing.Size(432, 525)
        Me.TabControl1.TabIndex = 245
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TabItem2)
        Me.TabControl1.Tabs.Add(Me.TabItem1)
        Me.TabControl1.Text = "TabControl1"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.TextBoxX1)
        Me.TabControlPanel1.Controls.Add(Me.DataGridView2)
        Me.TabControlPanel1.Controls.Add(Me.LabelX12)
        Me.TabControlPanel1.Controls.Add(Me.GroupPanel2)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(432, 499)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TabItem2
        '
        'TextBoxX1
        '
        Me.TextBoxX1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBoxX1.Border.Class = "TextBoxBorder"
        Me.TextBoxX1.Location = New System.Drawing.Point(59, 317)
        Me.TextBoxX1.MaxLength = 150
        Me.TextBoxX1.Name = "TextBoxX1"
        Me.TextBoxX1.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TextBoxX1.Size = New System.Drawing.Size(248, 20)
        Me.TextBoxX1.TabIndex = 155
        Me.TextBoxX1.TypeAll = fensaro.TypeAll.Text
        Me.TextBoxX1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX1.WatermarkText = "نام شعبه"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.Column5, Me.Column4, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.Location = New System.Drawing.Point(5, 4)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(422, 307)
        Me.DataGridView2.TabIndex = 127
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn1.HeaderText = "کد"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "نام شعبه"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 180
        '
        'Column5
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column5.HeaderText = "کدحساب"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 60
        '
        'Column4
        '
        Me.Column4.HeaderText = "حساب"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 130
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "ش ثبت"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 70
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn4.HeaderText = "کد اقتصادی "
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "آدرس"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 200
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.Location = New System.Drawing.Point(336, 317)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(37, 15)
        Me.LabelX12.TabIndex = 154
        Me.LabelX12.Text = "جستجو"
        '
        'GroupPanel2
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.TCodeSazman)
        Me.GroupPanel2.Controls.Add(Me.LabelX16)
        Me.GroupPanel2.Controls.Add(Me.ButtonX2)
        Me.GroupPanel2.Controls.Add(Me.TextboxX_fensaroAll9)
        Me.GroupPanel2.Controls.Add(Me.LabelX5)
        Me.GroupPanel2.Controls.Add(Me.TextboxX_fensaroAll6)
        Me.GroupPanel2.Controls.Add(Me.TextboxX_fensaroAll5)
        Me.GroupPanel2.Controls.Add(Me.TextboxX_fensaroAll4)
        Me.GroupPanel2.Controls.Add(Me.TextboxX3)
        Me.GroupPanel2.Controls.Add(Me.TextboxX_fensaroAll2)
        Me.GroupPanel2.Controls.Add(Me.TextboxX_fensaroAll1)
        Me.GroupPanel2.Controls.Add(Me.LabelX2)
        Me.GroupPanel2.Controls.Add(Me.TextBoxX2)
        Me.GroupPanel2.Controls.Add(Me.LabelX7)
        Me.GroupPanel2.Controls.Add(Me.LabelX8)
        Me.GroupPanel2.Controls.Add(Me.LabelX9)
        Me.GroupPanel2.Controls.Add(Me.LabelX10)
        Me.GroupPanel2.Controls.Add(Me.LabelX11)
        Me.GroupPanel2.Location = New System.Drawing.Point(5, 344)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(422, 151)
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
        Me.GroupPanel2.TabIndex = 153
        '
        'TCodeSazman
        '
        Me.TCodeSazman.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TCodeSazman.Border.Class = "TextBoxBorder"
        Me.TCodeSazman.Location = New System.Drawing.Point(139, 9)
        Me.TCodeSazman.MaxLength = 6
        Me.TCodeSazman.Name = "TCodeSazman"
        Me.TCodeSazman.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TCodeSazman.ShortcutsEnabled = False
        Me.TCodeSazman.Size = New System.Drawing.Size(67, 20)
        Me.TCodeSazman.TabIndex = 242
        Me.TCodeSazman.TypeAll = fensaro.TypeAll.number_N
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.Location = New System.Drawing.Point(210, 12)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(50, 15)
        Me.LabelX16.TabIndex = 241
        Me.LabelX16.Text = "کد سازمان"
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX2.Image = CType(resources.GetObject("ButtonX2.Image"), System.Drawing.Image)
        Me.ButtonX2.Location = New System.Drawing.Point(25, 60)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(20, 20)
        Me.ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ButtonX2.TabIndex = 240
        Me.ButtonX2.Tooltip = "جدید"
        '
        'TextboxX_fensaroAll9
        '
        Me.TextboxX_fensaroAll9.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_fensaroAll9.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll9.Location = New System.Drawing.Point(25, 9)
        Me.TextboxX_fensaroAll9.MaxLength = 6
        Me.TextboxX_fensaroAll9.Name = "TextboxX_fensaroAll9"
        Me.TextboxX_fensaroAll9.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TextboxX_fensaroAll9.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll9.Size = New System.Drawing.Size(67, 20)
        Me.TextboxX_fensaroAll9.TabIndex = 28
        Me.TextboxX_fensaroAll9.TypeAll = fensaro.TypeAll.number_N
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.Location = New System.Drawing.Point(93, 12)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(42, 15)
        Me.LabelX5.TabIndex = 27
        Me.LabelX5.Text = "کد شعبه"
        '
        'TextboxX_fensaroAll6
        '
        Me.TextboxX_fensaroAll6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_fensaroAll6.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll6.Location = New System.Drawing.Point(25, 114)
        Me.TextboxX_fensaroAll6.MaxLength = 150
        Me.TextboxX_fensaroAll6.Name = "TextboxX_fensaroAll6"
        Me.TextboxX_fensaroAll6.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TextboxX_fensaroAll6.Size = New System.Drawing.Size(300, 20)
        Me.TextboxX_fensaroAll6.TabIndex = 26
        Me.TextboxX_fensaroAll6.TypeAll = fensaro.TypeAll.Text
        '
        'TextboxX_fensaroAll5
        '
        Me.TextboxX_fensaroAll5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_fensaroAll5.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll5.Location = New System.Drawing.Point(25, 87)
        Me.TextboxX_fensaroAll5.MaxLength = 10
        Me.TextboxX_fensaroAll5.Name = "TextboxX_fensaroAll5"
        Me.TextboxX_fensaroAll5.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TextboxX_fensaroAll5.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll5.Size = New System.Drawing.Size(67, 20)
        Me.TextboxX_fensaroAll5.TabIndex = 25
        Me.TextboxX_fensaroAll5.TypeAll = fensaro.TypeAll.number_N
        '
        'TextboxX_fensaroAll4
        '
        Me.TextboxX_fensaroAll4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_fensaroAll4.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll4.Location = New System.Drawing.Point(181, 87)
        Me.TextboxX_fensaroAll4.MaxLength = 15
        Me.TextboxX_fensaroAll4.Name = "TextboxX_fensaroAll4"
        Me.TextboxX_fensaroAll4.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TextboxX_fensaroAll4.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll4.Size = New System.Drawing.Size(144, 20)
        Me.TextboxX_fensaroAll4.TabIndex = 24
        Me.TextboxX_fensaroAll4.TypeAll = fensaro.TypeAll.number_N
        '
        'TextboxX3
        '
        Me.TextboxX3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX3.Border.Class = "TextBoxBorder"
        Me.TextboxX3.Location = New System.Drawing.Point(258, 60)
        Me.TextboxX3.MaxLength = 10
        Me.TextboxX3.Name = "TextboxX3"
        Me.TextboxX3.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TextboxX3.ShortcutsEnabled = False
        Me.TextboxX3.Size = New System.Drawing.Size(67, 20)
        Me.TextboxX3.TabIndex = 23
        Me.TextboxX3.TypeAll = fensaro.TypeAll.number_N
        Me.TextboxX3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextboxX3.WatermarkText = "انتخاب باF1"
        '
        'TextboxX_fensaroAll2
        '
        Me.TextboxX_fensaroAll2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_fensaroAll2.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll2.Location = New System.Drawing.Point(25, 35)
        Me.TextboxX_fensaroAll2.MaxLength = 100
        Me.TextboxX_fensaroAll2.Name = "TextboxX_fensaroAll2"
        Me.TextboxX_fensaroAll2.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TextboxX_fensaroAll2.Size = New System.Drawing.Size(300, 20)
        Me.TextboxX_fensaroAll2.TabIndex = 22
        Me.TextboxX_fensaroAll2.TypeAll = fensaro.TypeAll.Text
        '
        'TextboxX_fensaroAll1
        '
        Me.TextboxX_fensaroAll1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_fensaroAll1.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll1.Location = New System.Drawing.Point(264, 9)
        Me.TextboxX_fensaroAll1.MaxLength = 3
        Me.TextboxX_fensaroAll1.Name = "TextboxX_fensaroAll1"
        Me.TextboxX_fensaroAll1.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TextboxX_fensaroAll1.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll1.Size = New System.Drawing.Size(61, 20)
        Me.TextboxX_fensaroAll1.TabIndex = 21
        Me.TextboxX_fensaroAll1.TypeAll = fensaro.TypeAll.number_N
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(358, 60)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(33, 15)
        Me.LabelX2.TabIndex = 19
        Me.LabelX2.Text = "حساب"
        '
        'TextBoxX2
        '
        Me.TextBoxX2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBoxX2.Border.Class = "TextBoxBorder"
        Me.TextBoxX2.Enabled = False
        Me.TextBoxX2.Location = New System.Drawing.Point(45, 60)
        Me.TextBoxX2.MaxLength = 150
        Me.TextBoxX2.Name = "TextBoxX2"
        Me.TextBoxX2.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TextBoxX2.Size = New System.Drawing.Size(214, 20)
        Me.TextBoxX2.TabIndex = 18
        Me.TextBoxX2.TypeAll = fensaro.TypeAll.Text
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(364, 113)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(27, 15)
        Me.LabelX7.TabIndex = 17
        Me.LabelX7.Text = "آدرس"
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.Location = New System.Drawing.Point(331, 87)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(60, 15)
        Me.LabelX8.TabIndex = 16
        Me.LabelX8.Text = "کد اقتصادی "
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.Location = New System.Drawing.Point(378, 13)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(13, 15)
        Me.LabelX9.TabIndex = 15
        Me.LabelX9.Text = "کد"
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.Location = New System.Drawing.Point(347, 35)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(44, 15)
        Me.LabelX10.TabIndex = 14
        Me.LabelX10.Text = "نام شعبه"
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.Location = New System.Drawing.Point(98, 87)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(52, 15)
        Me.LabelX11.TabIndex = 13
        Me.LabelX11.Text = "شماره ثبت"
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel1
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "شعبه"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.TabControlPanel2.Controls.Add(Me.LabelX14)
        Me.TabControlPanel2.Controls.Add(Me.DataGridView1)
        Me.TabControlPanel2.Controls.Add(Me.LabelX6)
        Me.TabControlPanel2.Controls.Add(Me.Combobox_fensaro1)
        Me.TabControlPanel2.Controls.Add(Me.GroupPanel1)
        Me.TabControlPanel2.Controls.Add(Me.TextBox6)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(432, 499)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.TabItem1
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.Location = New System.Drawing.Point(120, 369)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(34, 15)
        Me.LabelX14.TabIndex = 204
        Me.LabelX14.Text = "وضعیت"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.Location = New System.Drawing.Point(361, 369)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(37, 15)
        Me.LabelX6.TabIndex = 151
        Me.LabelX6.Text = "جستجو"
        '
        'Combobox_fensaro1
        '
        Me.Combobox_fensaro1.BackColor = System.Drawing.Color.White
        Me.Combobox_fensaro1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combobox_fensaro1.FormattingEnabled = True
        Me.Combobox_fensaro1.Items.AddRange(New Object() {"فعال", "غیر فعال", "همه"})
        Me.Combobox_fensaro1.Location = New System.Drawing.Point(35, 367)
        Me.Combobox_fensaro1.Name = "Combobox_fensaro1"
        Me.Combobox_fensaro1.Size = New System.Drawing.Size(85, 21)
        Me.Combobox_fensaro1.TabIndex = 203
        '
        'GroupPanel1
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.TextboxX_fensaroAll3)
        Me.GroupPanel1.Controls.Add(Me.LabelX15)
        Me.GroupPanel1.Controls.Add(Me.TextboxX_fensaroAll8)
        Me.GroupPanel1.Controls.Add(Me.TextboxX_fensaroAll7)
        Me.GroupPanel1.Controls.Add(Me.TextBox3)
        Me.GroupPanel1.Controls.Add(Me.LabelX13)
        Me.GroupPanel1.Controls.Add(Me.ComboBox1)
        Me.GroupPanel1.Controls.Add(Me.CheckBox1)
        Me.GroupPanel1.Controls.Add(Me.LabelX4)
        Me.GroupPanel1.Controls.Add(Me.LabelX3)
        Me.GroupPanel1.Controls.Add(Me.LabelX1)
        Me.GroupPanel1.Location = New System.Drawing.Point(5, 394)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(422, 101)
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
        Me.GroupPanel1.TabIndex = 149
        '
        'TextboxX_fensaroAll3
        '
        Me.TextboxX_fensaroAll3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_fensaroAll3.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll3.Location = New System.Drawing.Point(24, 63)
        Me.TextboxX_fensaroAll3.MaxLength = 100
        Me.TextboxX_fensaroAll3.Name = "TextboxX_fensaroAll3"
        Me.TextboxX_fensaroAll3.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TextboxX_fensaroAll3.Size = New System.Drawing.Size(106, 20)
        Me.TextboxX_fensaroAll3.TabIndex = 205
        Me.TextboxX_fensaroAll3.TypeAll = fensaro.TypeAll.number_N
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.Location = New System.Drawing.Point(131, 65)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(65, 15)
        Me.LabelX15.TabIndex = 204
        Me.LabelX15.Text = "شماره حساب"
        '
        'TextboxX_fensaroAll8
        '
        Me.TextboxX_fensaroAll8.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_fensaroAll8.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll8.Location = New System.Drawing.Point(24, 37)
        Me.TextboxX_fensaroAll8.MaxLength = 100
        Me.TextboxX_fensaroAll8.Name = "TextboxX_fensaroAll8"
        Me.TextboxX_fensaroAll8.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TextboxX_fensaroAll8.Size = New System.Drawing.Size(311, 20)
        Me.TextboxX_fensaroAll8.TabIndex = 2
        Me.TextboxX_fensaroAll8.TypeAll = fensaro.TypeAll.Text
        '
        'TextboxX_fensaroAll7
        '
        Me.TextboxX_fensaroAll7.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_fensaroAll7.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll7.Location = New System.Drawing.Point(268, 11)
        Me.TextboxX_fensaroAll7.MaxLength = 4
        Me.TextboxX_fensaroAll7.Name = "TextboxX_fensaroAll7"
        Me.TextboxX_fensaroAll7.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TextboxX_fensaroAll7.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll7.Size = New System.Drawing.Size(67, 20)
        Me.TextboxX_fensaroAll7.TabIndex = 0
        Me.TextboxX_fensaroAll7.TypeAll = fensaro.TypeAll.number_N
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox3.Border.Class = "TextBoxBorder"
        Me.TextBox3.Location = New System.Drawing.Point(202, 63)
        Me.TextBox3.MaxLength = 150
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.ShortcutsEnabled = False
        Me.TextBox3.Size = New System.Drawing.Size(133, 20)
        Me.TextBox3.TabIndex = 3
        Me.TextBox3.TypeAll = fensaro.TypeAll.Text
        Me.TextBox3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox3.WatermarkText = "انتخاب باF1"
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.Location = New System.Drawing.Point(218, 12)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(17, 15)
        Me.LabelX13.TabIndex = 203
        Me.LabelX13.Text = "نوع"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.White
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"بانک", "بیمه", "دارایی", "هیچکدام"})
        Me.ComboBox1.Location = New System.Drawing.Point(131, 9)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(85, 21)
        Me.ComboBox1.TabIndex = 4
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSendFocus = CheckBx.autoSendFocus.None
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox1.Location = New System.Drawing.Point(41, 11)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox1.Size = New System.Drawing.Size(59, 15)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "غیر فعال"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.Location = New System.Drawing.Point(379, 15)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(13, 15)
        Me.LabelX4.TabIndex = 15
        Me.LabelX4.Text = "کد"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.Location = New System.Drawing.Point(334, 39)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(58, 15)
        Me.LabelX3.TabIndex = 14
        Me.LabelX3.Text = "نام سازمان "
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(357, 65)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(35, 15)
        Me.LabelX1.TabIndex = 13
        Me.LabelX1.Text = "شعبه "
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox6.Border.Class = "TextBoxBorder"
        Me.TextBox6.Location = New System.Drawing.Point(163, 367)
        Me.TextBox6.MaxLength = 150
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.TextBox6.Size = New System.Drawing.Size(190, 20)
        Me.TextBox6.TabIndex = 152
        Me.TextBox6.TypeAll = fensaro.TypeAll.Text
        Me.TextBox6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox6.WatermarkText = "نام سازمان"
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlPanel2
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "سازمان"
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
        Me.BindingNavigator1.Size = New System.Drawing.Size(447, 25)
        Me.BindingNavigator1.TabIndex = 153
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
        'B_Frm_sazeman
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(447, 561)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "B_Frm_sazeman"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                         سازمانهای مرتبط"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        Me.TabControlPanel1.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        Me.TabControlPanel2.ResumeLayout(False)
        Me.TabControlPanel2.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
