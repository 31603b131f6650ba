Partial Class A_Frm_Etelaate_Bime
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle133 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle132 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(A_Frm_Etelaate_Bime))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel
        Me.DataGridView5 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridView4 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TextboxX_chekadAll5 = New Fensaro.TextboxX_chekadAll
        Me.TextBoxX27 = New Fensaro.TextboxX_chekadAll
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX19 = New Fensaro.TextboxX_chekadAll
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX
        Me.GroupPanel5 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TextBoxX20 = New Fensaro.TextboxX_chekadAll
        Me.TextBoxX23 = New Fensaro.TextboxX_chekadAll
        Me.LabelX32 = New DevComponents.DotNetBar.LabelX
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX24 = New Fensaro.TextboxX_chekadAll
        Me.TextBoxX25 = New Fensaro.TextboxX_chekadAll
        Me.TextBoxX14 = New Fensaro.TextboxX_chekadAll
        Me.TextBoxX15 = New Fensaro.TextboxX_chekadAll
        Me.TextBoxX16 = New Fensaro.TextboxX_chekadAll
        Me.TextBoxX17 = New Fensaro.TextboxX_chekadAll
        Me.TextBoxX9 = New Fensaro.TextboxX_chekadAll
        Me.TextBoxX10 = New Fensaro.TextboxX_chekadAll
        Me.TextBoxX12 = New Fensaro.TextboxX_chekadAll
        Me.TextBoxX13 = New Fensaro.TextboxX_chekadAll
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX18 = New Fensaro.TextboxX_chekadAll
        Me.TextBoxX11 = New Fensaro.TextboxX_chekadAll
        Me.TextBoxX21 = New Fensaro.TextboxX_chekadAll
        Me.TextBoxX22 = New Fensaro.TextboxX_chekadAll
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX
        Me.ComboBox1 = New combobox_chekad.combobox_chekad
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX
        Me.t3 = New Fensaro.TextboxX_chekadAll
        Me.t2 = New Fensaro.TextboxX_chekadAll
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX
        Me.t1 = New Fensaro.TextboxX_chekadAll
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX6 = New Fensaro.TextboxX_chekadAll
        Me.TextBoxX8 = New Fensaro.TextboxX_chekadAll
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_chekadAll7 = New Fensaro.TextboxX_chekadAll
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX
        Me.BindingNavigator3 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton
        Me.saveToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.editToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.deleteToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.newToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton23 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.TextboxX5 = New Fensaro.TextboxX_chekadAll
        Me.TextboxX3 = New Fensaro.TextboxX_chekadAll
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TextboxX_chekadAll4 = New Fensaro.TextboxX_chekadAll
        Me.TextboxX_chekadAll3 = New Fensaro.TextboxX_chekadAll
        Me.TextboxX_chekadAll2 = New Fensaro.TextboxX_chekadAll
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TextBoxX7 = New Fensaro.TextboxX_chekadAll
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX
        Me.TextBox10 = New Fensaro.TextboxX_chekadAll
        Me.TextBox12 = New Fensaro.TextboxX_chekadAll
        Me.TextBox9 = New Fensaro.TextboxX_chekadAll
        Me.TextBox8 = New Fensaro.TextboxX_chekadAll
        Me.TextBox13 = New Fensaro.TextboxX_chekadAll
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX
        Me.BindingNavigator2 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.saveToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.editToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.deleteToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.newToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TextboxX_chekadAll13 = New Fensaro.TextboxX_chekadAll
        Me.TextboxX_chekadAll12 = New Fensaro.TextboxX_chekadAll
        Me.TextboxX_chekadAll11 = New Fensaro.TextboxX_chekadAll
        Me.TextboxX_chekadAll10 = New Fensaro.TextboxX_chekadAll
        Me.TextboxX_chekadAll1 = New Fensaro.TextboxX_chekadAll
        Me.TextboxX_chekadAll24 = New Fensaro.TextboxX_chekadAll
        Me.TextboxX_chekadAll9 = New Fensaro.TextboxX_chekadAll
        Me.TextboxX_chekadAll6 = New Fensaro.TextboxX_chekadAll
        Me.ButtonX5 = New DevComponents.DotNetBar.ButtonX
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.CheckBox1 = New CheckBx.CheckBx
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.saveToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.editToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.deleteToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.newToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.Button1 = New System.Windows.Forms.Button
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.LDeh = New DevComponents.DotNetBar.LabelX
        Me.TDeh = New Fensaro.TextboxX_chekadAll
        Me.PanelEx1.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel4.SuspendLayout()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel4.SuspendLayout()
        Me.GroupPanel5.SuspendLayout()
        Me.GroupPanel6.SuspendLayout()
        CType(Me.BindingNavigator3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator3.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel2.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.BindingNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator2.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel3.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.LDeh)
        Me.PanelEx1.Controls.Add(Me.TDeh)
        Me.PanelEx1.Controls.Add(Me.TabControl1)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.Button1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(593, 651)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.BackColor = System.Drawing.Color.Transparent
        Me.TabControl1.CanReorderTabs = False
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Controls.Add(Me.TabControlPanel4)
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Location = New System.Drawing.Point(5, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 1
        Me.TabControl1.Size = New System.Drawing.Size(582, 615)
        Me.TabControl1.TabIndex = 245
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TabItem1)
        Me.TabControl1.Tabs.Add(Me.TabItem2)
        Me.TabControl1.Tabs.Add(Me.TabItem4)
        Me.TabControl1.Text = "TabControl1"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.DataGridView5)
        Me.TabControlPanel4.Controls.Add(Me.DataGridView4)
        Me.TabControlPanel4.Controls.Add(Me.GroupPanel4)
        Me.TabControlPanel4.Controls.Add(Me.GroupPanel6)
        Me.TabControlPanel4.Controls.Add(Me.TextBoxX6)
        Me.TabControlPanel4.Controls.Add(Me.TextBoxX8)
        Me.TabControlPanel4.Controls.Add(Me.LabelX21)
        Me.TabControlPanel4.Controls.Add(Me.TextboxX_chekadAll7)
        Me.TabControlPanel4.Controls.Add(Me.LabelX23)
        Me.TabControlPanel4.Controls.Add(Me.BindingNavigator3)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(582, 589)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.TabItem4
        '
        'DataGridView5
        '
        Me.DataGridView5.AllowUserToAddRows = False
        Me.DataGridView5.AllowUserToDeleteRows = False
        Me.DataGridView5.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle133.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle133.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle133.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle133.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle133.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle133.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle133.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle133
        Me.DataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn19, Me.Column16, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.Column15, Me.Column18})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView5.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView5.EnableHeadersVisualStyles = False
        Me.DataGridView5.Location = New System.Drawing.Point(5, 0)
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView5.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView5.RowHeadersVisible = False
        Me.DataGridView5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView5.Size = New System.Drawing.Size(572, 514)
        Me.DataGridView5.TabIndex = 8
        Me.DataGridView5.TabStop = False
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn19.HeaderText = "تاریخ اجرا"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 140
        '
        'Column16
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column16.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column16.HeaderText = "کد دستگاه"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Width = 130
        '
        'DataGridViewTextBoxColumn20
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn20.HeaderText = "سهم کارفرما"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Visible = False
        Me.DataGridViewTextBoxColumn20.Width = 140
        '
        'DataGridViewTextBoxColumn21
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn21.HeaderText = "سهم کارکنان"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Visible = False
        Me.DataGridViewTextBoxColumn21.Width = 140
        '
        'Column15
        '
        Me.Column15.HeaderText = "code_makhfi"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Visible = False
        '
        'Column18
        '
        Me.Column18.HeaderText = "آدرس"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        Me.Column18.Width = 270
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView4.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn10, Me.Column11, Me.Column8, Me.Column14})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView4.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView4.EnableHeadersVisualStyles = False
        Me.DataGridView4.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView4.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView4.RowHeadersVisible = False
        Me.DataGridView4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView4.Size = New System.Drawing.Size(572, 210)
        Me.DataGridView4.TabIndex = 100
        Me.DataGridView4.TabStop = False
        Me.DataGridView4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle132.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle132
        Me.DataGridViewTextBoxColumn5.HeaderText = "تاریخ اجرا"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 90
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "شناسایی"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "نوع"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 50
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle12.NullValue = Nothing
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn16.HeaderText = "اصلی کارمند"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Width = 90
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "اصلی کارفرما"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'Column11
        '
        Me.Column11.HeaderText = "ت 1 کارمند"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 90
        '
        'Column8
        '
        Me.Column8.HeaderText = "ت 1 کارفرما"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 90
        '
        'Column14
        '
        Me.Column14.HeaderText = "code_makhfi"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Visible = False
        '
        'GroupPanel4
        '
        Me.GroupPanel4.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.TextboxX_chekadAll5)
        Me.GroupPanel4.Controls.Add(Me.TextBoxX27)
        Me.GroupPanel4.Controls.Add(Me.LabelX27)
        Me.GroupPanel4.Controls.Add(Me.TextBoxX19)
        Me.GroupPanel4.Controls.Add(Me.LabelX28)
        Me.GroupPanel4.Controls.Add(Me.GroupPanel5)
        Me.GroupPanel4.Controls.Add(Me.LabelX35)
        Me.GroupPanel4.Controls.Add(Me.ComboBox1)
        Me.GroupPanel4.Location = New System.Drawing.Point(13, 95)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(572, 164)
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
        Me.GroupPanel4.TabIndex = 4
        Me.GroupPanel4.Text = "خدمات درمانی"
        Me.GroupPanel4.Visible = False
        '
        'TextboxX_chekadAll5
        '
        Me.TextboxX_chekadAll5.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll5.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll5.Location = New System.Drawing.Point(535, 20)
        Me.TextboxX_chekadAll5.MaxLength = 150
        Me.TextboxX_chekadAll5.Name = "TextboxX_chekadAll5"
        Me.TextboxX_chekadAll5.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextboxX_chekadAll5.Size = New System.Drawing.Size(28, 20)
        Me.TextboxX_chekadAll5.TabIndex = 192
        Me.TextboxX_chekadAll5.TypeAll = Fensaro.TypeAll.text
        Me.TextboxX_chekadAll5.Visible = False
        '
        'TextBoxX27
        '
        Me.TextBoxX27.BackColor = System.Drawing.Color.White
        Me.TextBoxX27.Border.Class = "TextBoxBorder"
        Me.TextBoxX27.Location = New System.Drawing.Point(404, 7)
        Me.TextBoxX27.MaxLength = 10
        Me.TextBoxX27.Name = "TextBoxX27"
        Me.TextBoxX27.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX27.ShortcutsEnabled = False
        Me.TextBoxX27.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxX27.TabIndex = 1
        Me.TextBoxX27.TabStop = False
        Me.TextBoxX27.TypeAll = Fensaro.TypeAll.Tarikh_Shamsi
        '
        'LabelX27
        '
        Me.LabelX27.AutoSize = True
        Me.LabelX27.BackColor = System.Drawing.Color.Transparent
        Me.LabelX27.Location = New System.Drawing.Point(488, 8)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(43, 15)
        Me.LabelX27.TabIndex = 191
        Me.LabelX27.Text = "تاریخ اجرا"
        '
        'TextBoxX19
        '
        Me.TextBoxX19.BackColor = System.Drawing.Color.White
        Me.TextBoxX19.Border.Class = "TextBoxBorder"
        Me.TextBoxX19.Location = New System.Drawing.Point(194, 7)
        Me.TextBoxX19.MaxLength = 15
        Me.TextBoxX19.Name = "TextBoxX19"
        Me.TextBoxX19.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX19.ShortcutsEnabled = False
        Me.TextBoxX19.Size = New System.Drawing.Size(109, 20)
        Me.TextBoxX19.TabIndex = 2
        Me.TextBoxX19.TabStop = False
        Me.TextBoxX19.TypeAll = Fensaro.TypeAll.Adad
        '
        'LabelX28
        '
        Me.LabelX28.AutoSize = True
        Me.LabelX28.BackColor = System.Drawing.Color.Transparent
        Me.LabelX28.Location = New System.Drawing.Point(309, 8)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(61, 15)
        Me.LabelX28.TabIndex = 187
        Me.LabelX28.Text = "کد شناسایی"
        '
        'GroupPanel5
        '
        Me.GroupPanel5.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel5.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel5.Controls.Add(Me.TextBoxX20)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX23)
        Me.GroupPanel5.Controls.Add(Me.LabelX32)
        Me.GroupPanel5.Controls.Add(Me.LabelX34)
        Me.GroupPanel5.Controls.Add(Me.LabelX31)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX24)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX25)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX14)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX15)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX16)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX17)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX9)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX10)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX12)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX13)
        Me.GroupPanel5.Controls.Add(Me.LabelX33)
        Me.GroupPanel5.Controls.Add(Me.LabelX25)
        Me.GroupPanel5.Controls.Add(Me.LabelX24)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX18)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX11)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX21)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX22)
        Me.GroupPanel5.Location = New System.Drawing.Point(2, 34)
        Me.GroupPanel5.Name = "GroupPanel5"
        Me.GroupPanel5.Size = New System.Drawing.Size(563, 106)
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
        Me.GroupPanel5.TabIndex = 186
        Me.GroupPanel5.Text = "مبلغ سرانه "
        '
        'TextBoxX20
        '
        Me.TextBoxX20.BackColor = System.Drawing.Color.White
        Me.TextBoxX20.Border.Class = "TextBoxBorder"
        Me.TextBoxX20.Location = New System.Drawing.Point(33, 29)
        Me.TextBoxX20.MaxLength = 5
        Me.TextBoxX20.Name = "TextBoxX20"
        Me.TextBoxX20.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX20.ShortcutsEnabled = False
        Me.TextBoxX20.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxX20.TabIndex = 11
        Me.TextBoxX20.TypeAll = Fensaro.TypeAll.text
        Me.TextBoxX20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX20.WatermarkText = "درصد"
        '
        'TextBoxX23
        '
        Me.TextBoxX23.BackColor = System.Drawing.Color.White
        Me.TextBoxX23.Border.Class = "TextBoxBorder"
        Me.TextBoxX23.Location = New System.Drawing.Point(33, 56)
        Me.TextBoxX23.MaxLength = 5
        Me.TextBoxX23.Name = "TextBoxX23"
        Me.TextBoxX23.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX23.ShortcutsEnabled = False
        Me.TextBoxX23.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxX23.TabIndex = 19
        Me.TextBoxX23.TypeAll = Fensaro.TypeAll.text
        Me.TextBoxX23.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX23.WatermarkText = "درصد"
        '
        'LabelX32
        '
        Me.LabelX32.AutoSize = True
        Me.LabelX32.BackColor = System.Drawing.Color.Transparent
        Me.LabelX32.Location = New System.Drawing.Point(67, 8)
        Me.LabelX32.Name = "LabelX32"
        Me.LabelX32.Size = New System.Drawing.Size(34, 15)
        Me.LabelX32.TabIndex = 21
        Me.LabelX32.Text = "تبعی 3"
        '
        'LabelX34
        '
        Me.LabelX34.AutoSize = True
        Me.LabelX34.BackColor = System.Drawing.Color.Transparent
        Me.LabelX34.Location = New System.Drawing.Point(283, 8)
        Me.LabelX34.Name = "LabelX34"
        Me.LabelX34.Size = New System.Drawing.Size(34, 15)
        Me.LabelX34.TabIndex = 19
        Me.LabelX34.Text = "تبعی 1"
        '
        'LabelX31
        '
        Me.LabelX31.AutoSize = True
        Me.LabelX31.BackColor = System.Drawing.Color.Transparent
        Me.LabelX31.Location = New System.Drawing.Point(175, 8)
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.Size = New System.Drawing.Size(34, 15)
        Me.LabelX31.TabIndex = 22
        Me.LabelX31.Text = "تبعی 2"
        '
        'TextBoxX24
        '
        Me.TextBoxX24.BackColor = System.Drawing.Color.White
        Me.TextBoxX24.Border.Class = "TextBoxBorder"
        Me.TextBoxX24.Location = New System.Drawing.Point(67, 29)
        Me.TextBoxX24.MaxLength = 11
        Me.TextBoxX24.Name = "TextBoxX24"
        Me.TextBoxX24.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX24.ShortcutsEnabled = False
        Me.TextBoxX24.Size = New System.Drawing.Size(68, 20)
        Me.TextBoxX24.TabIndex = 10
        Me.TextBoxX24.TypeAll = Fensaro.TypeAll.Adad
        Me.TextBoxX24.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX24.WatermarkText = "مبلغ"
        '
        'TextBoxX25
        '
        Me.TextBoxX25.BackColor = System.Drawing.Color.White
        Me.TextBoxX25.Border.Class = "TextBoxBorder"
        Me.TextBoxX25.Location = New System.Drawing.Point(67, 56)
        Me.TextBoxX25.MaxLength = 11
        Me.TextBoxX25.Name = "TextBoxX25"
        Me.TextBoxX25.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX25.ShortcutsEnabled = False
        Me.TextBoxX25.Size = New System.Drawing.Size(68, 20)
        Me.TextBoxX25.TabIndex = 18
        Me.TextBoxX25.TypeAll = Fensaro.TypeAll.Adad
        Me.TextBoxX25.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX25.WatermarkText = "مبلغ"
        '
        'TextBoxX14
        '
        Me.TextBoxX14.BackColor = System.Drawing.Color.White
        Me.TextBoxX14.Border.Class = "TextBoxBorder"
        Me.TextBoxX14.Location = New System.Drawing.Point(141, 29)
        Me.TextBoxX14.MaxLength = 5
        Me.TextBoxX14.Name = "TextBoxX14"
        Me.TextBoxX14.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX14.ShortcutsEnabled = False
        Me.TextBoxX14.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxX14.TabIndex = 9
        Me.TextBoxX14.TypeAll = Fensaro.TypeAll.text
        Me.TextBoxX14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX14.WatermarkText = "درصد"
        '
        'TextBoxX15
        '
        Me.TextBoxX15.BackColor = System.Drawing.Color.White
        Me.TextBoxX15.Border.Class = "TextBoxBorder"
        Me.TextBoxX15.Location = New System.Drawing.Point(141, 56)
        Me.TextBoxX15.MaxLength = 5
        Me.TextBoxX15.Name = "TextBoxX15"
        Me.TextBoxX15.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX15.ShortcutsEnabled = False
        Me.TextBoxX15.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxX15.TabIndex = 17
        Me.TextBoxX15.TypeAll = Fensaro.TypeAll.text
        Me.TextBoxX15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX15.WatermarkText = "درصد"
        '
        'TextBoxX16
        '
        Me.TextBoxX16.BackColor = System.Drawing.Color.White
        Me.TextBoxX16.Border.Class = "TextBoxBorder"
        Me.TextBoxX16.Location = New System.Drawing.Point(175, 29)
        Me.TextBoxX16.MaxLength = 11
        Me.TextBoxX16.Name = "TextBoxX16"
        Me.TextBoxX16.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX16.ShortcutsEnabled = False
        Me.TextBoxX16.Size = New System.Drawing.Size(68, 20)
        Me.TextBoxX16.TabIndex = 8
        Me.TextBoxX16.TypeAll = Fensaro.TypeAll.Adad
        Me.TextBoxX16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX16.WatermarkText = "مبلغ"
        '
        'TextBoxX17
        '
        Me.TextBoxX17.BackColor = System.Drawing.Color.White
        Me.TextBoxX17.Border.Class = "TextBoxBorder"
        Me.TextBoxX17.Location = New System.Drawing.Point(175, 56)
        Me.TextBoxX17.MaxLength = 11
        Me.TextBoxX17.Name = "TextBoxX17"
        Me.TextBoxX17.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX17.ShortcutsEnabled = False
        Me.TextBoxX17.Size = New System.Drawing.Size(68, 20)
        Me.TextBoxX17.TabIndex = 16
        Me.TextBoxX17.TypeAll = Fensaro.TypeAll.Adad
        Me.TextBoxX17.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX17.WatermarkText = "مبلغ"
        '
        'TextBoxX9
        '
        Me.TextBoxX9.BackColor = System.Drawing.Color.White
        Me.TextBoxX9.Border.Class = "TextBoxBorder"
        Me.TextBoxX9.Location = New System.Drawing.Point(249, 29)
        Me.TextBoxX9.MaxLength = 5
        Me.TextBoxX9.Name = "TextBoxX9"
        Me.TextBoxX9.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX9.ShortcutsEnabled = False
        Me.TextBoxX9.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxX9.TabIndex = 7
        Me.TextBoxX9.TypeAll = Fensaro.TypeAll.text
        Me.TextBoxX9.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX9.WatermarkText = "درصد"
        '
        'TextBoxX10
        '
        Me.TextBoxX10.BackColor = System.Drawing.Color.White
        Me.TextBoxX10.Border.Class = "TextBoxBorder"
        Me.TextBoxX10.Location = New System.Drawing.Point(249, 56)
        Me.TextBoxX10.MaxLength = 5
        Me.TextBoxX10.Name = "TextBoxX10"
        Me.TextBoxX10.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX10.ShortcutsEnabled = False
        Me.TextBoxX10.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxX10.TabIndex = 15
        Me.TextBoxX10.TypeAll = Fensaro.TypeAll.text
        Me.TextBoxX10.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX10.WatermarkText = "درصد"
        '
        'TextBoxX12
        '
        Me.TextBoxX12.BackColor = System.Drawing.Color.White
        Me.TextBoxX12.Border.Class = "TextBoxBorder"
        Me.TextBoxX12.Location = New System.Drawing.Point(283, 29)
        Me.TextBoxX12.MaxLength = 11
        Me.TextBoxX12.Name = "TextBoxX12"
        Me.TextBoxX12.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX12.ShortcutsEnabled = False
        Me.TextBoxX12.Size = New System.Drawing.Size(68, 20)
        Me.TextBoxX12.TabIndex = 6
        Me.TextBoxX12.TypeAll = Fensaro.TypeAll.Adad
        Me.TextBoxX12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX12.WatermarkText = "مبلغ"
        '
        'TextBoxX13
        '
        Me.TextBoxX13.BackColor = System.Drawing.Color.White
        Me.TextBoxX13.Border.Class = "TextBoxBorder"
        Me.TextBoxX13.Location = New System.Drawing.Point(283, 56)
        Me.TextBoxX13.MaxLength = 11
        Me.TextBoxX13.Name = "TextBoxX13"
        Me.TextBoxX13.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX13.ShortcutsEnabled = False
        Me.TextBoxX13.Size = New System.Drawing.Size(68, 20)
        Me.TextBoxX13.TabIndex = 14
        Me.TextBoxX13.TypeAll = Fensaro.TypeAll.Adad
        Me.TextBoxX13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX13.WatermarkText = "مبلغ"
        '
        'LabelX33
        '
        Me.LabelX33.AutoSize = True
        Me.LabelX33.BackColor = System.Drawing.Color.Transparent
        Me.LabelX33.Location = New System.Drawing.Point(391, 8)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(34, 15)
        Me.LabelX33.TabIndex = 20
        Me.LabelX33.Text = "اصلی "
        '
        'LabelX25
        '
        Me.LabelX25.AutoSize = True
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        Me.LabelX25.Location = New System.Drawing.Point(465, 57)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(59, 15)
        Me.LabelX25.TabIndex = 40
        Me.LabelX25.Text = "سهم کارفرما"
        '
        'LabelX24
        '
        Me.LabelX24.AutoSize = True
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.Location = New System.Drawing.Point(467, 30)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(57, 15)
        Me.LabelX24.TabIndex = 39
        Me.LabelX24.Text = "سهم کارمند"
        '
        'TextBoxX18
        '
        Me.TextBoxX18.BackColor = System.Drawing.Color.White
        Me.TextBoxX18.Border.Class = "TextBoxBorder"
        Me.TextBoxX18.Location = New System.Drawing.Point(357, 29)
        Me.TextBoxX18.MaxLength = 5
        Me.TextBoxX18.Name = "TextBoxX18"
        Me.TextBoxX18.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX18.ShortcutsEnabled = False
        Me.TextBoxX18.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxX18.TabIndex = 5
        Me.TextBoxX18.TypeAll = Fensaro.TypeAll.text
        Me.TextBoxX18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX18.WatermarkText = "درصد"
        '
        'TextBoxX11
        '
        Me.TextBoxX11.BackColor = System.Drawing.Color.White
        Me.TextBoxX11.Border.Class = "TextBoxBorder"
        Me.TextBoxX11.Location = New System.Drawing.Point(357, 56)
        Me.TextBoxX11.MaxLength = 5
        Me.TextBoxX11.Name = "TextBoxX11"
        Me.TextBoxX11.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX11.ShortcutsEnabled = False
        Me.TextBoxX11.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxX11.TabIndex = 13
        Me.TextBoxX11.TypeAll = Fensaro.TypeAll.text
        Me.TextBoxX11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX11.WatermarkText = "درصد"
        '
        'TextBoxX21
        '
        Me.TextBoxX21.BackColor = System.Drawing.Color.White
        Me.TextBoxX21.Border.Class = "TextBoxBorder"
        Me.TextBoxX21.Location = New System.Drawing.Point(391, 29)
        Me.TextBoxX21.MaxLength = 11
        Me.TextBoxX21.Name = "TextBoxX21"
        Me.TextBoxX21.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX21.ShortcutsEnabled = False
        Me.TextBoxX21.Size = New System.Drawing.Size(68, 20)
        Me.TextBoxX21.TabIndex = 4
        Me.TextBoxX21.TypeAll = Fensaro.TypeAll.Adad
        Me.TextBoxX21.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX21.WatermarkText = "مبلغ"
        '
        'TextBoxX22
        '
        Me.TextBoxX22.BackColor = System.Drawing.Color.White
        Me.TextBoxX22.Border.Class = "TextBoxBorder"
        Me.TextBoxX22.Location = New System.Drawing.Point(391, 56)
        Me.TextBoxX22.MaxLength = 11
        Me.TextBoxX22.Name = "TextBoxX22"
        Me.TextBoxX22.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX22.ShortcutsEnabled = False
        Me.TextBoxX22.Size = New System.Drawing.Size(68, 20)
        Me.TextBoxX22.TabIndex = 12
        Me.TextBoxX22.TypeAll = Fensaro.TypeAll.Adad
        Me.TextBoxX22.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX22.WatermarkText = "مبلغ"
        '
        'LabelX35
        '
        Me.LabelX35.AutoSize = True
        Me.LabelX35.BackColor = System.Drawing.Color.Transparent
        Me.LabelX35.Location = New System.Drawing.Point(124, 8)
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.Size = New System.Drawing.Size(39, 15)
        Me.LabelX35.TabIndex = 185
        Me.LabelX35.Text = "نوع اداره"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.White
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"عادی", "خودکفا"})
        Me.ComboBox1.Location = New System.Drawing.Point(36, 6)
        Me.ComboBox1.MaxLength = 6
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(82, 21)
        Me.ComboBox1.TabIndex = 3
        Me.ComboBox1.TabStop = False
        '
        'GroupPanel6
        '
        Me.GroupPanel6.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel6.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel6.Controls.Add(Me.LabelX19)
        Me.GroupPanel6.Controls.Add(Me.t3)
        Me.GroupPanel6.Controls.Add(Me.t2)
        Me.GroupPanel6.Controls.Add(Me.LabelX18)
        Me.GroupPanel6.Controls.Add(Me.t1)
        Me.GroupPanel6.Controls.Add(Me.LabelX29)
        Me.GroupPanel6.Location = New System.Drawing.Point(5, 520)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(572, 65)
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
        Me.GroupPanel6.TabIndex = 5
        '
        'LabelX19
        '
        Me.LabelX19.AutoSize = True
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.Location = New System.Drawing.Point(519, 33)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(27, 15)
        Me.LabelX19.TabIndex = 201
        Me.LabelX19.Text = "آدرس"
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.Location = New System.Drawing.Point(10, 32)
        Me.t3.MaxLength = 200
        Me.t3.Name = "t3"
        Me.t3.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.t3.ShortcutsEnabled = False
        Me.t3.Size = New System.Drawing.Size(498, 20)
        Me.t3.TabIndex = 200
        Me.t3.TypeAll = Fensaro.TypeAll.text
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Location = New System.Drawing.Point(10, 5)
        Me.t2.MaxLength = 11
        Me.t2.Name = "t2"
        Me.t2.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.t2.ShortcutsEnabled = False
        Me.t2.Size = New System.Drawing.Size(83, 20)
        Me.t2.TabIndex = 199
        Me.t2.TypeAll = Fensaro.TypeAll.text
        '
        'LabelX18
        '
        Me.LabelX18.AutoSize = True
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.Location = New System.Drawing.Point(105, 7)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(50, 15)
        Me.LabelX18.TabIndex = 198
        Me.LabelX18.Text = "کد دستگاه"
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Location = New System.Drawing.Point(432, 5)
        Me.t1.MaxLength = 10
        Me.t1.Name = "t1"
        Me.t1.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.t1.ShortcutsEnabled = False
        Me.t1.Size = New System.Drawing.Size(76, 20)
        Me.t1.TabIndex = 196
        Me.t1.TypeAll = Fensaro.TypeAll.Tarikh_Shamsi
        '
        'LabelX29
        '
        Me.LabelX29.AutoSize = True
        Me.LabelX29.BackColor = System.Drawing.Color.Transparent
        Me.LabelX29.Location = New System.Drawing.Point(519, 7)
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.Size = New System.Drawing.Size(43, 15)
        Me.LabelX29.TabIndex = 195
        Me.LabelX29.Text = "تاریخ اجرا"
        '
        'TextBoxX6
        '
        Me.TextBoxX6.BackColor = System.Drawing.Color.White
        Me.TextBoxX6.Border.Class = "TextBoxBorder"
        Me.TextBoxX6.Location = New System.Drawing.Point(162, 453)
        Me.TextBoxX6.MaxLength = 5
        Me.TextBoxX6.Name = "TextBoxX6"
        Me.TextBoxX6.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX6.ShortcutsEnabled = False
        Me.TextBoxX6.Size = New System.Drawing.Size(62, 20)
        Me.TextBoxX6.TabIndex = 188
        Me.TextBoxX6.TypeAll = Fensaro.TypeAll.text
        '
        'TextBoxX8
        '
        Me.TextBoxX8.BackColor = System.Drawing.Color.White
        Me.TextBoxX8.Border.Class = "TextBoxBorder"
        Me.TextBoxX8.Location = New System.Drawing.Point(27, 453)
        Me.TextBoxX8.MaxLength = 5
        Me.TextBoxX8.Name = "TextBoxX8"
        Me.TextBoxX8.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX8.ShortcutsEnabled = False
        Me.TextBoxX8.Size = New System.Drawing.Size(62, 20)
        Me.TextBoxX8.TabIndex = 189
        Me.TextBoxX8.TypeAll = Fensaro.TypeAll.text
        '
        'LabelX21
        '
        Me.LabelX21.AutoSize = True
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.Location = New System.Drawing.Point(228, 455)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(59, 15)
        Me.LabelX21.TabIndex = 187
        Me.LabelX21.Text = "سهم کارفرما"
        '
        'TextboxX_chekadAll7
        '
        Me.TextboxX_chekadAll7.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll7.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll7.Location = New System.Drawing.Point(522, 386)
        Me.TextboxX_chekadAll7.MaxLength = 150
        Me.TextboxX_chekadAll7.Name = "TextboxX_chekadAll7"
        Me.TextboxX_chekadAll7.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextboxX_chekadAll7.Size = New System.Drawing.Size(40, 20)
        Me.TextboxX_chekadAll7.TabIndex = 197
        Me.TextboxX_chekadAll7.TypeAll = Fensaro.TypeAll.text
        Me.TextboxX_chekadAll7.Visible = False
        '
        'LabelX23
        '
        Me.LabelX23.AutoSize = True
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.Location = New System.Drawing.Point(91, 455)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(61, 15)
        Me.LabelX23.TabIndex = 186
        Me.LabelX23.Text = "سهم کارکنان"
        '
        'BindingNavigator3
        '
        Me.BindingNavigator3.AddNewItem = Nothing
        Me.BindingNavigator3.AutoSize = False
        Me.BindingNavigator3.CountItem = Nothing
        Me.BindingNavigator3.DeleteItem = Nothing
        Me.BindingNavigator3.Dock = System.Windows.Forms.DockStyle.None
        Me.BindingNavigator3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator7, Me.ToolStripButton17, Me.saveToolStripButton3, Me.editToolStripButton3, Me.deleteToolStripButton3, Me.newToolStripButton3, Me.ToolStripButton22, Me.ToolStripSeparator8, Me.ToolStripButton23, Me.ToolStripSeparator9})
        Me.BindingNavigator3.Location = New System.Drawing.Point(4, 383)
        Me.BindingNavigator3.MoveFirstItem = Nothing
        Me.BindingNavigator3.MoveLastItem = Nothing
        Me.BindingNavigator3.MoveNextItem = Nothing
        Me.BindingNavigator3.MovePreviousItem = Nothing
        Me.BindingNavigator3.Name = "BindingNavigator3"
        Me.BindingNavigator3.PositionItem = Nothing
        Me.BindingNavigator3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator3.Size = New System.Drawing.Size(572, 25)
        Me.BindingNavigator3.TabIndex = 9
        Me.BindingNavigator3.Text = "BindingNavigator3"
        Me.BindingNavigator3.Visible = False
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.SystemColors.Control
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton17.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton17.Text = "بازگشت -Esc"
        '
        'saveToolStripButton3
        '
        Me.saveToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.saveToolStripButton3.Image = CType(resources.GetObject("saveToolStripButton3.Image"), System.Drawing.Image)
        Me.saveToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.saveToolStripButton3.Name = "saveToolStripButton3"
        Me.saveToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.saveToolStripButton3.Text = "&ثبت - F4"
        '
        'editToolStripButton3
        '
        Me.editToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.editToolStripButton3.Image = CType(resources.GetObject("editToolStripButton3.Image"), System.Drawing.Image)
        Me.editToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.editToolStripButton3.Name = "editToolStripButton3"
        Me.editToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.editToolStripButton3.Text = "&اصلاح - F8"
        '
        'deleteToolStripButton3
        '
        Me.deleteToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.deleteToolStripButton3.Image = CType(resources.GetObject("deleteToolStripButton3.Image"), System.Drawing.Image)
        Me.deleteToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.deleteToolStripButton3.Name = "deleteToolStripButton3"
        Me.deleteToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.deleteToolStripButton3.Text = "حذف - F5"
        '
        'newToolStripButton3
        '
        Me.newToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.newToolStripButton3.Image = CType(resources.GetObject("newToolStripButton3.Image"), System.Drawing.Image)
        Me.newToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.newToolStripButton3.Name = "newToolStripButton3"
        Me.newToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.newToolStripButton3.Text = "&جدید - F2"
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton22.Image = CType(resources.GetObject("ToolStripButton22.Image"), System.Drawing.Image)
        Me.ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton22.Text = "&چاپ - F6"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton23
        '
        Me.ToolStripButton23.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton23.Image = CType(resources.GetObject("ToolStripButton23.Image"), System.Drawing.Image)
        Me.ToolStripButton23.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton23.Name = "ToolStripButton23"
        Me.ToolStripButton23.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton23.Text = "He&lpراهنما"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'TabItem4
        '
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "بیمه بازنشستگی"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.TabControlPanel2.Controls.Add(Me.TextboxX5)
        Me.TabControlPanel2.Controls.Add(Me.TextboxX3)
        Me.TabControlPanel2.Controls.Add(Me.DataGridView3)
        Me.TabControlPanel2.Controls.Add(Me.DataGridView2)
        Me.TabControlPanel2.Controls.Add(Me.GroupPanel2)
        Me.TabControlPanel2.Controls.Add(Me.GroupPanel1)
        Me.TabControlPanel2.Controls.Add(Me.BindingNavigator2)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(582, 589)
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
        'TextboxX5
        '
        Me.TextboxX5.BackColor = System.Drawing.Color.White
        Me.TextboxX5.Border.Class = "TextBoxBorder"
        Me.TextboxX5.Location = New System.Drawing.Point(544, 496)
        Me.TextboxX5.MaxLength = 150
        Me.TextboxX5.Name = "TextboxX5"
        Me.TextboxX5.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextboxX5.Size = New System.Drawing.Size(30, 20)
        Me.TextboxX5.TabIndex = 166
        Me.TextboxX5.TypeAll = Fensaro.TypeAll.text
        Me.TextboxX5.Visible = False
        '
        'TextboxX3
        '
        Me.TextboxX3.BackColor = System.Drawing.Color.White
        Me.TextboxX3.Border.Class = "TextBoxBorder"
        Me.TextboxX3.Location = New System.Drawing.Point(544, 282)
        Me.TextboxX3.MaxLength = 150
        Me.TextboxX3.Name = "TextboxX3"
        Me.TextboxX3.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextboxX3.Size = New System.Drawing.Size(30, 20)
        Me.TextboxX3.TabIndex = 165
        Me.TextboxX3.TypeAll = Fensaro.TypeAll.text
        Me.TextboxX3.Visible = False
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.Column13})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView3.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView3.EnableHeadersVisualStyles = False
        Me.DataGridView3.Location = New System.Drawing.Point(8, 376)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView3.Size = New System.Drawing.Size(566, 124)
        Me.DataGridView3.TabIndex = 6
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn9.HeaderText = "تاریخ اجرا"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 135
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn11.HeaderText = " کارفرما"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 135
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn12.HeaderText = "بیکاری"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 135
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn13.HeaderText = "بیمه شده"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Width = 135
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn14.HeaderText = "زیان آور"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Visible = False
        Me.DataGridViewTextBoxColumn14.Width = 90
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn15.HeaderText = "صندوق"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Visible = False
        Me.DataGridViewTextBoxColumn15.Width = 90
        '
        'Column13
        '
        Me.Column13.HeaderText = "code_makhfi"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Visible = False
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.Column9, Me.Column10, Me.Column12})
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.Location = New System.Drawing.Point(8, 0)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(566, 284)
        Me.DataGridView2.TabIndex = 5
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn2.HeaderText = "تاریخ اجرا"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 180
        '
        'Column9
        '
        DataGridViewCellStyle26.Format = "N0"
        DataGridViewCellStyle26.NullValue = Nothing
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle26
        Me.Column9.HeaderText = "حداقل حقوق"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 180
        '
        'Column10
        '
        DataGridViewCellStyle29.Format = "N0"
        DataGridViewCellStyle29.NullValue = Nothing
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle29
        Me.Column10.HeaderText = "حداکثر حقوق"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 180
        '
        'Column12
        '
        Me.Column12.HeaderText = "code_makhfi"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Visible = False
        '
        'GroupPanel2
        '
        Me.GroupPanel2.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.TextboxX_chekadAll4)
        Me.GroupPanel2.Controls.Add(Me.TextboxX_chekadAll3)
        Me.GroupPanel2.Controls.Add(Me.TextboxX_chekadAll2)
        Me.GroupPanel2.Controls.Add(Me.LabelX17)
        Me.GroupPanel2.Controls.Add(Me.LabelX13)
        Me.GroupPanel2.Controls.Add(Me.LabelX3)
        Me.GroupPanel2.Location = New System.Drawing.Point(8, 290)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(566, 55)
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
        Me.GroupPanel2.TabIndex = 3
        Me.GroupPanel2.Text = "مبلغ روزانه "
        '
        'TextboxX_chekadAll4
        '
        Me.TextboxX_chekadAll4.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll4.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll4.Location = New System.Drawing.Point(19, 7)
        Me.TextboxX_chekadAll4.MaxLength = 15
        Me.TextboxX_chekadAll4.Name = "TextboxX_chekadAll4"
        Me.TextboxX_chekadAll4.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextboxX_chekadAll4.ShortcutsEnabled = False
        Me.TextboxX_chekadAll4.Size = New System.Drawing.Size(67, 20)
        Me.TextboxX_chekadAll4.TabIndex = 28
        Me.TextboxX_chekadAll4.TypeAll = Fensaro.TypeAll.Mablagh
        '
        'TextboxX_chekadAll3
        '
        Me.TextboxX_chekadAll3.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll3.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll3.Location = New System.Drawing.Point(203, 7)
        Me.TextboxX_chekadAll3.MaxLength = 15
        Me.TextboxX_chekadAll3.Name = "TextboxX_chekadAll3"
        Me.TextboxX_chekadAll3.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextboxX_chekadAll3.ShortcutsEnabled = False
        Me.TextboxX_chekadAll3.Size = New System.Drawing.Size(67, 20)
        Me.TextboxX_chekadAll3.TabIndex = 27
        Me.TextboxX_chekadAll3.TypeAll = Fensaro.TypeAll.Mablagh
        '
        'TextboxX_chekadAll2
        '
        Me.TextboxX_chekadAll2.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll2.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll2.Location = New System.Drawing.Point(393, 7)
        Me.TextboxX_chekadAll2.MaxLength = 10
        Me.TextboxX_chekadAll2.Name = "TextboxX_chekadAll2"
        Me.TextboxX_chekadAll2.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextboxX_chekadAll2.ShortcutsEnabled = False
        Me.TextboxX_chekadAll2.Size = New System.Drawing.Size(67, 20)
        Me.TextboxX_chekadAll2.TabIndex = 8
        Me.TextboxX_chekadAll2.TypeAll = Fensaro.TypeAll.Tarikh_Shamsi
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.Location = New System.Drawing.Point(498, 8)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(43, 15)
        Me.LabelX17.TabIndex = 26
        Me.LabelX17.Text = "تاریخ اجرا"
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.Location = New System.Drawing.Point(291, 8)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(60, 15)
        Me.LabelX13.TabIndex = 20
        Me.LabelX13.Text = "حداقل حقوق"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.Location = New System.Drawing.Point(92, 8)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(61, 15)
        Me.LabelX3.TabIndex = 19
        Me.LabelX3.Text = "حداکثر حقوق"
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.TextBoxX7)
        Me.GroupPanel1.Controls.Add(Me.LabelX22)
        Me.GroupPanel1.Controls.Add(Me.TextBox10)
        Me.GroupPanel1.Controls.Add(Me.TextBox12)
        Me.GroupPanel1.Controls.Add(Me.TextBox9)
        Me.GroupPanel1.Controls.Add(Me.TextBox8)
        Me.GroupPanel1.Controls.Add(Me.TextBox13)
        Me.GroupPanel1.Controls.Add(Me.LabelX6)
        Me.GroupPanel1.Controls.Add(Me.LabelX5)
        Me.GroupPanel1.Controls.Add(Me.LabelX4)
        Me.GroupPanel1.Controls.Add(Me.LabelX15)
        Me.GroupPanel1.Controls.Add(Me.LabelX16)
        Me.GroupPanel1.Location = New System.Drawing.Point(8, 504)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(566, 81)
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
        Me.GroupPanel1.TabIndex = 2
        Me.GroupPanel1.Text = "درصد حق بیمه"
        '
        'TextBoxX7
        '
        Me.TextBoxX7.BackColor = System.Drawing.Color.White
        Me.TextBoxX7.Border.Class = "TextBoxBorder"
        Me.TextBoxX7.Location = New System.Drawing.Point(393, 7)
        Me.TextBoxX7.MaxLength = 10
        Me.TextBoxX7.Name = "TextBoxX7"
        Me.TextBoxX7.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBoxX7.ShortcutsEnabled = False
        Me.TextBoxX7.Size = New System.Drawing.Size(67, 20)
        Me.TextBoxX7.TabIndex = 24
        Me.TextBoxX7.TypeAll = Fensaro.TypeAll.Tarikh_Shamsi
        '
        'LabelX22
        '
        Me.LabelX22.AutoSize = True
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        Me.LabelX22.Location = New System.Drawing.Point(498, 8)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(43, 15)
        Me.LabelX22.TabIndex = 25
        Me.LabelX22.Text = "تاریخ اجرا"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.White
        Me.TextBox10.Border.Class = "TextBoxBorder"
        Me.TextBox10.Location = New System.Drawing.Point(425, 33)
        Me.TextBox10.MaxLength = 5
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBox10.ShortcutsEnabled = False
        Me.TextBox10.Size = New System.Drawing.Size(35, 20)
        Me.TextBox10.TabIndex = 2
        Me.TextBox10.TypeAll = Fensaro.TypeAll.text
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.White
        Me.TextBox12.Border.Class = "TextBoxBorder"
        Me.TextBox12.Location = New System.Drawing.Point(197, 33)
        Me.TextBox12.MaxLength = 5
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBox12.ShortcutsEnabled = False
        Me.TextBox12.Size = New System.Drawing.Size(35, 20)
        Me.TextBox12.TabIndex = 3
        Me.TextBox12.TypeAll = Fensaro.TypeAll.text
        Me.TextBox12.Visible = False
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.White
        Me.TextBox9.Border.Class = "TextBoxBorder"
        Me.TextBox9.Location = New System.Drawing.Point(19, 7)
        Me.TextBox9.MaxLength = 5
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBox9.ShortcutsEnabled = False
        Me.TextBox9.Size = New System.Drawing.Size(35, 20)
        Me.TextBox9.TabIndex = 1
        Me.TextBox9.TypeAll = Fensaro.TypeAll.text
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.White
        Me.TextBox8.Border.Class = "TextBoxBorder"
        Me.TextBox8.Location = New System.Drawing.Point(197, 7)
        Me.TextBox8.MaxLength = 5
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBox8.ShortcutsEnabled = False
        Me.TextBox8.Size = New System.Drawing.Size(35, 20)
        Me.TextBox8.TabIndex = 0
        Me.TextBox8.TypeAll = Fensaro.TypeAll.text
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.White
        Me.TextBox13.Border.Class = "TextBoxBorder"
        Me.TextBox13.Location = New System.Drawing.Point(19, 33)
        Me.TextBox13.MaxLength = 5
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextBox13.ShortcutsEnabled = False
        Me.TextBox13.Size = New System.Drawing.Size(35, 20)
        Me.TextBox13.TabIndex = 4
        Me.TextBox13.TypeAll = Fensaro.TypeAll.text
        Me.TextBox13.Visible = False
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.Location = New System.Drawing.Point(238, 34)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(107, 15)
        Me.LabelX6.TabIndex = 20
        Me.LabelX6.Text = "مشاغل سخت وزیان آور"
        Me.LabelX6.Visible = False
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.Location = New System.Drawing.Point(60, 34)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(79, 15)
        Me.LabelX5.TabIndex = 0
        Me.LabelX5.Text = "صندوق کار آموزی"
        Me.LabelX5.Visible = False
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.Location = New System.Drawing.Point(461, 34)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(80, 15)
        Me.LabelX4.TabIndex = 18
        Me.LabelX4.Text = "سهم بیمه شده "
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.Location = New System.Drawing.Point(263, 8)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(82, 15)
        Me.LabelX15.TabIndex = 17
        Me.LabelX15.Text = "بیمه سهم کارفرما"
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.Location = New System.Drawing.Point(79, 8)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(60, 15)
        Me.LabelX16.TabIndex = 16
        Me.LabelX16.Text = "بیمه بیکاری "
        '
        'BindingNavigator2
        '
        Me.BindingNavigator2.AddNewItem = Nothing
        Me.BindingNavigator2.AutoSize = False
        Me.BindingNavigator2.CountItem = Nothing
        Me.BindingNavigator2.DeleteItem = Nothing
        Me.BindingNavigator2.Dock = System.Windows.Forms.DockStyle.None
        Me.BindingNavigator2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator4, Me.ToolStripButton9, Me.saveToolStripButton2, Me.editToolStripButton2, Me.deleteToolStripButton2, Me.newToolStripButton2, Me.ToolStripButton15, Me.ToolStripSeparator5, Me.ToolStripButton16, Me.ToolStripSeparator6})
        Me.BindingNavigator2.Location = New System.Drawing.Point(8, 348)
        Me.BindingNavigator2.MoveFirstItem = Nothing
        Me.BindingNavigator2.MoveLastItem = Nothing
        Me.BindingNavigator2.MoveNextItem = Nothing
        Me.BindingNavigator2.MovePreviousItem = Nothing
        Me.BindingNavigator2.Name = "BindingNavigator2"
        Me.BindingNavigator2.PositionItem = Nothing
        Me.BindingNavigator2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator2.Size = New System.Drawing.Size(566, 25)
        Me.BindingNavigator2.TabIndex = 7
        Me.BindingNavigator2.Text = "BindingNavigator2"
        Me.BindingNavigator2.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.SystemColors.Control
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "بازگشت -Esc"
        '
        'saveToolStripButton2
        '
        Me.saveToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.saveToolStripButton2.Image = CType(resources.GetObject("saveToolStripButton2.Image"), System.Drawing.Image)
        Me.saveToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.saveToolStripButton2.Name = "saveToolStripButton2"
        Me.saveToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.saveToolStripButton2.Text = "&ثبت - F4"
        '
        'editToolStripButton2
        '
        Me.editToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.editToolStripButton2.Image = CType(resources.GetObject("editToolStripButton2.Image"), System.Drawing.Image)
        Me.editToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.editToolStripButton2.Name = "editToolStripButton2"
        Me.editToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.editToolStripButton2.Text = "&اصلاح - F8"
        '
        'deleteToolStripButton2
        '
        Me.deleteToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.deleteToolStripButton2.Image = CType(resources.GetObject("deleteToolStripButton2.Image"), System.Drawing.Image)
        Me.deleteToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.deleteToolStripButton2.Name = "deleteToolStripButton2"
        Me.deleteToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.deleteToolStripButton2.Text = "حذف - F5"
        '
        'newToolStripButton2
        '
        Me.newToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.newToolStripButton2.Image = CType(resources.GetObject("newToolStripButton2.Image"), System.Drawing.Image)
        Me.newToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.newToolStripButton2.Name = "newToolStripButton2"
        Me.newToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.newToolStripButton2.Text = "&جدید - F2"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton15.Text = "&چاپ - F6"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton16.Text = "He&lpراهنما"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "بیمه تامین اجتماعی"
        Me.TabItem2.Visible = False
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.DataGridView1)
        Me.TabControlPanel1.Controls.Add(Me.GroupPanel3)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(582, 589)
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
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column1, Me.Column3, Me.Column17, Me.Column2, Me.Column4, Me.Column6, Me.Column5})
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(7, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(569, 433)
        Me.DataGridView1.TabIndex = 1
        '
        'Column7
        '
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle31
        Me.Column7.HeaderText = "کد"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 40
        '
        'Column1
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle32
        Me.Column1.HeaderText = "کد کارگاه"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "نام کارگاه "
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 110
        '
        'Column17
        '
        Me.Column17.HeaderText = "غیرفعال"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        Me.Column17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column17.Width = 50
        '
        'Column2
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle33
        Me.Column2.HeaderText = "ردیف پیمان"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 85
        '
        'Column4
        '
        Me.Column4.HeaderText = "نام کارفرما"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 120
        '
        'Column6
        '
        Me.Column6.HeaderText = "شعبه "
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 150
        '
        'Column5
        '
        Me.Column5.HeaderText = "آدرس کارگاه "
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 150
        '
        'GroupPanel3
        '
        Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.TextboxX_chekadAll13)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_chekadAll12)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_chekadAll11)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_chekadAll10)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_chekadAll1)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_chekadAll24)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_chekadAll9)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_chekadAll6)
        Me.GroupPanel3.Controls.Add(Me.ButtonX5)
        Me.GroupPanel3.Controls.Add(Me.LabelX2)
        Me.GroupPanel3.Controls.Add(Me.LabelX1)
        Me.GroupPanel3.Controls.Add(Me.CheckBox1)
        Me.GroupPanel3.Controls.Add(Me.LabelX14)
        Me.GroupPanel3.Controls.Add(Me.LabelX7)
        Me.GroupPanel3.Controls.Add(Me.LabelX12)
        Me.GroupPanel3.Controls.Add(Me.LabelX11)
        Me.GroupPanel3.Controls.Add(Me.LabelX8)
        Me.GroupPanel3.Controls.Add(Me.LabelX10)
        Me.GroupPanel3.Controls.Add(Me.LabelX9)
        Me.GroupPanel3.Location = New System.Drawing.Point(6, 439)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(570, 142)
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
        Me.GroupPanel3.TabIndex = 149
        '
        'TextboxX_chekadAll13
        '
        Me.TextboxX_chekadAll13.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll13.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll13.Location = New System.Drawing.Point(29, 99)
        Me.TextboxX_chekadAll13.MaxLength = 2
        Me.TextboxX_chekadAll13.Name = "TextboxX_chekadAll13"
        Me.TextboxX_chekadAll13.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextboxX_chekadAll13.ShortcutsEnabled = False
        Me.TextboxX_chekadAll13.Size = New System.Drawing.Size(28, 20)
        Me.TextboxX_chekadAll13.TabIndex = 257
        Me.TextboxX_chekadAll13.TypeAll = Fensaro.TypeAll.Adad
        '
        'TextboxX_chekadAll12
        '
        Me.TextboxX_chekadAll12.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll12.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll12.Location = New System.Drawing.Point(164, 99)
        Me.TextboxX_chekadAll12.MaxLength = 40
        Me.TextboxX_chekadAll12.Name = "TextboxX_chekadAll12"
        Me.TextboxX_chekadAll12.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextboxX_chekadAll12.Size = New System.Drawing.Size(318, 20)
        Me.TextboxX_chekadAll12.TabIndex = 6
        Me.TextboxX_chekadAll12.TypeAll = Fensaro.TypeAll.text
        '
        'TextboxX_chekadAll11
        '
        Me.TextboxX_chekadAll11.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll11.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll11.Location = New System.Drawing.Point(292, 72)
        Me.TextboxX_chekadAll11.MaxLength = 30
        Me.TextboxX_chekadAll11.Name = "TextboxX_chekadAll11"
        Me.TextboxX_chekadAll11.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextboxX_chekadAll11.Size = New System.Drawing.Size(190, 20)
        Me.TextboxX_chekadAll11.TabIndex = 4
        Me.TextboxX_chekadAll11.TypeAll = Fensaro.TypeAll.text
        '
        'TextboxX_chekadAll10
        '
        Me.TextboxX_chekadAll10.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll10.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll10.Location = New System.Drawing.Point(82, 45)
        Me.TextboxX_chekadAll10.MaxLength = 3
        Me.TextboxX_chekadAll10.Name = "TextboxX_chekadAll10"
        Me.TextboxX_chekadAll10.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextboxX_chekadAll10.Size = New System.Drawing.Size(62, 20)
        Me.TextboxX_chekadAll10.TabIndex = 3
        Me.TextboxX_chekadAll10.TypeAll = Fensaro.TypeAll.text
        '
        'TextboxX_chekadAll1
        '
        Me.TextboxX_chekadAll1.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll1.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll1.Location = New System.Drawing.Point(292, 45)
        Me.TextboxX_chekadAll1.MaxLength = 30
        Me.TextboxX_chekadAll1.Name = "TextboxX_chekadAll1"
        Me.TextboxX_chekadAll1.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextboxX_chekadAll1.Size = New System.Drawing.Size(190, 20)
        Me.TextboxX_chekadAll1.TabIndex = 253
        Me.TextboxX_chekadAll1.TypeAll = Fensaro.TypeAll.text
        '
        'TextboxX_chekadAll24
        '
        Me.TextboxX_chekadAll24.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll24.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll24.Location = New System.Drawing.Point(12, 18)
        Me.TextboxX_chekadAll24.MaxLength = 10
        Me.TextboxX_chekadAll24.Name = "TextboxX_chekadAll24"
        Me.TextboxX_chekadAll24.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextboxX_chekadAll24.ShortcutsEnabled = False
        Me.TextboxX_chekadAll24.Size = New System.Drawing.Size(132, 20)
        Me.TextboxX_chekadAll24.TabIndex = 2
        Me.TextboxX_chekadAll24.TypeAll = Fensaro.TypeAll.Adad
        '
        'TextboxX_chekadAll9
        '
        Me.TextboxX_chekadAll9.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll9.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll9.Location = New System.Drawing.Point(405, 18)
        Me.TextboxX_chekadAll9.MaxLength = 4
        Me.TextboxX_chekadAll9.Name = "TextboxX_chekadAll9"
        Me.TextboxX_chekadAll9.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextboxX_chekadAll9.ShortcutsEnabled = False
        Me.TextboxX_chekadAll9.Size = New System.Drawing.Size(77, 20)
        Me.TextboxX_chekadAll9.TabIndex = 0
        Me.TextboxX_chekadAll9.TypeAll = Fensaro.TypeAll.Adad
        '
        'TextboxX_chekadAll6
        '
        Me.TextboxX_chekadAll6.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll6.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll6.Location = New System.Drawing.Point(32, 72)
        Me.TextboxX_chekadAll6.MaxLength = 20
        Me.TextboxX_chekadAll6.Name = "TextboxX_chekadAll6"
        Me.TextboxX_chekadAll6.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TextboxX_chekadAll6.ReadOnly = True
        Me.TextboxX_chekadAll6.Size = New System.Drawing.Size(112, 20)
        Me.TextboxX_chekadAll6.TabIndex = 5
        Me.TextboxX_chekadAll6.TypeAll = Fensaro.TypeAll.text
        Me.TextboxX_chekadAll6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextboxX_chekadAll6.WatermarkText = "انتخاب با F1"
        '
        'ButtonX5
        '
        Me.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX5.Image = CType(resources.GetObject("ButtonX5.Image"), System.Drawing.Image)
        Me.ButtonX5.Location = New System.Drawing.Point(12, 72)
        Me.ButtonX5.Name = "ButtonX5"
        Me.ButtonX5.Size = New System.Drawing.Size(20, 20)
        Me.ButtonX5.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonX5.TabIndex = 242
        Me.ButtonX5.Tooltip = "جدید"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(12, 101)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(13, 15)
        Me.LabelX2.TabIndex = 203
        Me.LabelX2.Text = "%"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(83, 99)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(59, 15)
        Me.LabelX1.TabIndex = 201
        Me.LabelX1.Text = "نرخ حق بیمه"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSendFocus = CheckBx.autoSendFocus.AllowStart
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox1.Location = New System.Drawing.Point(292, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox1.Size = New System.Drawing.Size(59, 15)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "غیر فعال"
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.Location = New System.Drawing.Point(538, 18)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(13, 15)
        Me.LabelX14.TabIndex = 149
        Me.LabelX14.Text = "کد"
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(503, 72)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(48, 15)
        Me.LabelX7.TabIndex = 147
        Me.LabelX7.Text = "نام کارفرما"
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.Location = New System.Drawing.Point(500, 45)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(50, 15)
        Me.LabelX12.TabIndex = 137
        Me.LabelX12.Text = "نام کارگاه "
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.Location = New System.Drawing.Point(150, 45)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(57, 15)
        Me.LabelX11.TabIndex = 139
        Me.LabelX11.Text = "ردیف پیمان "
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.Location = New System.Drawing.Point(488, 99)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(62, 15)
        Me.LabelX8.TabIndex = 145
        Me.LabelX8.Text = "آدرس کارگاه "
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.Location = New System.Drawing.Point(159, 18)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(49, 15)
        Me.LabelX10.TabIndex = 141
        Me.LabelX10.Text = "کد کارگاه "
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.Location = New System.Drawing.Point(180, 72)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(28, 15)
        Me.LabelX9.TabIndex = 143
        Me.LabelX9.Text = "شعبه"
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "اطلاعات کارگاه"
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripButton1, Me.saveToolStripButton1, Me.editToolStripButton1, Me.deleteToolStripButton1, Me.newToolStripButton1, Me.ToolStripButton7, Me.ToolStripSeparator2, Me.ToolStripButton8, Me.ToolStripSeparator3})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(593, 25)
        Me.BindingNavigator1.TabIndex = 0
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
        'saveToolStripButton1
        '
        Me.saveToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.saveToolStripButton1.Image = CType(resources.GetObject("saveToolStripButton1.Image"), System.Drawing.Image)
        Me.saveToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.saveToolStripButton1.Name = "saveToolStripButton1"
        Me.saveToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.saveToolStripButton1.Text = "&ثبت - F4"
        '
        'editToolStripButton1
        '
        Me.editToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.editToolStripButton1.Image = CType(resources.GetObject("editToolStripButton1.Image"), System.Drawing.Image)
        Me.editToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.editToolStripButton1.Name = "editToolStripButton1"
        Me.editToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.editToolStripButton1.Text = "&اصلاح - F8"
        '
        'deleteToolStripButton1
        '
        Me.deleteToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.deleteToolStripButton1.Image = CType(resources.GetObject("deleteToolStripButton1.Image"), System.Drawing.Image)
        Me.deleteToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.deleteToolStripButton1.Name = "deleteToolStripButton1"
        Me.deleteToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.deleteToolStripButton1.Text = "حذف - F5"
        '
        'newToolStripButton1
        '
        Me.newToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.newToolStripButton1.Image = CType(resources.GetObject("newToolStripButton1.Image"), System.Drawing.Image)
        Me.newToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.newToolStripButton1.Name = "newToolStripButton1"
        Me.newToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.newToolStripButton1.Text = "&جدید - F2"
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
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "He&lpراهنما"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(684, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.TabStop = False
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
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
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ToolStripButton3"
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
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "آخرین "
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "بعدی "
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
        Me.BindingNavigatorMoveLastItem.Text = "اولین "
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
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
        'LDeh
        '
        Me.LDeh.AutoSize = True
        Me.LDeh.BackColor = System.Drawing.Color.Transparent
        Me.LDeh.Location = New System.Drawing.Point(549, 5)
        Me.LDeh.Name = "LDeh"
        Me.LDeh.Size = New System.Drawing.Size(35, 15)
        Me.LDeh.TabIndex = 247
        Me.LDeh.Text = "دهیاری"
        '
        'TDeh
        '
        Me.TDeh.BackColor = System.Drawing.Color.White
        Me.TDeh.Border.Class = "TextBoxBorder"
        Me.TDeh.Location = New System.Drawing.Point(183, 3)
        Me.TDeh.MaxLength = 200
        Me.TDeh.Name = "TDeh"
        Me.TDeh.NoeEjbariAll = Fensaro.NoeEjbariAll.EjbariNadarad
        Me.TDeh.ReadOnly = True
        Me.TDeh.ShortcutsEnabled = False
        Me.TDeh.Size = New System.Drawing.Size(362, 20)
        Me.TDeh.TabIndex = 246
        Me.TDeh.TypeAll = Fensaro.TypeAll.text
        Me.TDeh.WatermarkText = "انتخاب با F1"
        '
        'A_Frm_Etelaate_Bime
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(593, 651)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(601, 685)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(601, 685)
        Me.Name = "A_Frm_Etelaate_Bime"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                               اطلاعات بیمه "
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel4.ResumeLayout(False)
        Me.TabControlPanel4.PerformLayout()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel4.PerformLayout()
        Me.GroupPanel5.ResumeLayout(False)
        Me.GroupPanel5.PerformLayout()
        Me.GroupPanel6.ResumeLayout(False)
        Me.GroupPanel6.PerformLayout()
        CType(Me.BindingNavigator3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator3.ResumeLayout(False)
        Me.BindingNavigator3.PerformLayout()
        Me.TabControlPanel2.ResumeLayout(False)
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.BindingNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator2.ResumeLayout(False)
        Me.BindingNavigator2.PerformLayout()
        Me.TabControlPanel1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel3.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
