Partial Class Frm_jadavele_paye_sazman
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_jadavele_paye_sazman))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel7 = New DevComponents.DotNetBar.TabControlPanel
        Me.GroupPanel5 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX
        Me.t1 = New fensaro.TextboxX_chekadAll
        Me.ButtonX6 = New DevComponents.DotNetBar.ButtonX
        Me.t3 = New fensaro.TextboxX_chekadAll
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.t2 = New fensaro.TextboxX_chekadAll
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx
        Me.TreeView2 = New System.Windows.Forms.TreeView
        Me.TabItem7 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx
        Me.ComboBox3 = New combobox_chekad.combobox_chekad
        Me.TextBoxX18 = New fensaro.TextboxX_chekadAll
        Me.TextBoxX12 = New fensaro.TextboxX_chekadAll
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.TextBoxX2 = New fensaro.TextboxX_chekadAll
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX1 = New fensaro.TextboxX_chekadAll
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX5 = New DevComponents.DotNetBar.ButtonX
        Me.TabControl2 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabItem6 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TextBoxX11 = New fensaro.TextboxX_chekadAll
        Me.TextBoxX13 = New fensaro.TextboxX_chekadAll
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBoxX14 = New fensaro.TextboxX_chekadAll
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX15 = New fensaro.TextboxX_chekadAll
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX4 = New fensaro.TextboxX_chekadAll
        Me.TextBoxX7 = New fensaro.TextboxX_chekadAll
        Me.DataGridView_a = New System.Windows.Forms.DataGridView
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.te15 = New fensaro.TextboxX_chekadAll
        Me.te13 = New fensaro.TextboxX_chekadAll
        Me.te16 = New fensaro.TextboxX_chekadAll
        Me.ce2 = New combobox_chekad.combobox_chekad
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.te17 = New fensaro.TextboxX_chekadAll
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX
        Me.te5 = New fensaro.TextboxX_chekadAll
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX
        Me.te2 = New fensaro.TextboxX_chekadAll
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX
        Me.te4 = New fensaro.TextboxX_chekadAll
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX
        Me.te9 = New fensaro.TextboxX_chekadAll
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.te8 = New fensaro.TextboxX_chekadAll
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.te7 = New fensaro.TextboxX_chekadAll
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX
        Me.te10 = New fensaro.TextboxX_chekadAll
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX
        Me.te11 = New fensaro.TextboxX_chekadAll
        Me.te3 = New fensaro.TextboxX_chekadAll
        Me.te6 = New fensaro.TextboxX_chekadAll
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.ce1 = New combobox_chekad.combobox_chekad
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX4 = New DevComponents.DotNetBar.ButtonX
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX
        Me.te1 = New fensaro.TextboxX_chekadAll
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX
        Me.DataGridView_b = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.te12 = New fensaro.TextboxX_chekadAll
        Me.te14 = New fensaro.TextboxX_chekadAll
        Me.TabItem5 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.EditToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.new_childToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel6 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX6 = New fensaro.TextboxX_chekadAll
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX5 = New fensaro.TextboxX_chekadAll
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX10 = New fensaro.TextboxX_chekadAll
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX9 = New fensaro.TextboxX_chekadAll
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel7.SuspendLayout()
        Me.GroupPanel5.SuspendLayout()
        Me.PanelEx5.SuspendLayout()
        Me.TabControlPanel4.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        Me.GroupPanel4.SuspendLayout()
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabControlPanel5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel3.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.DataGridView_b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Default
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.TabControl1)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(549, 581)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.BackColor = System.Drawing.Color.Transparent
        Me.TabControl1.CanReorderTabs = False
        Me.TabControl1.Controls.Add(Me.TabControlPanel7)
        Me.TabControl1.Controls.Add(Me.TabControlPanel4)
        Me.TabControl1.Controls.Add(Me.TabControlPanel3)
        Me.TabControl1.Location = New System.Drawing.Point(4, 31)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(534, 540)
        Me.TabControl1.TabIndex = 49
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TabItem7)
        Me.TabControl1.Tabs.Add(Me.TabItem4)
        Me.TabControl1.Tabs.Add(Me.TabItem5)
        '
        'TabControlPanel7
        '
        Me.TabControlPanel7.Controls.Add(Me.GroupPanel5)
        Me.TabControlPanel7.Controls.Add(Me.PanelEx5)
        Me.TabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel7.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel7.Name = "TabControlPanel7"
        Me.TabControlPanel7.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel7.Size = New System.Drawing.Size(534, 514)
        Me.TabControlPanel7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel7.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel7.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Top) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel7.Style.GradientAngle = 90
        Me.TabControlPanel7.TabIndex = 1
        Me.TabControlPanel7.TabItem = Me.TabItem7
        '
        'GroupPanel5
        '
        Me.GroupPanel5.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel5.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel5.Controls.Add(Me.LabelX22)
        Me.GroupPanel5.Controls.Add(Me.t1)
        Me.GroupPanel5.Controls.Add(Me.ButtonX6)
        Me.GroupPanel5.Controls.Add(Me.t3)
        Me.GroupPanel5.Controls.Add(Me.LabelX6)
        Me.GroupPanel5.Controls.Add(Me.t2)
        Me.GroupPanel5.Controls.Add(Me.LabelX14)
        Me.GroupPanel5.Location = New System.Drawing.Point(7, 369)
        Me.GroupPanel5.Name = "GroupPanel5"
        Me.GroupPanel5.Size = New System.Drawing.Size(521, 137)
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
        Me.GroupPanel5.TabIndex = 51
        Me.GroupPanel5.Text = "مشخصات"
        '
        'LabelX22
        '
        Me.LabelX22.AutoSize = True
        Me.LabelX22.Location = New System.Drawing.Point(410, 16)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(56, 16)
        Me.LabelX22.TabIndex = 5
        Me.LabelX22.Text = "شماره واحد"
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Location = New System.Drawing.Point(297, 18)
        Me.t1.MaxLength = 6
        Me.t1.Name = "t1"
        Me.t1.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.t1.ShortcutsEnabled = False
        Me.t1.Size = New System.Drawing.Size(93, 21)
        Me.t1.TabIndex = 1
        Me.t1.TypeAll = fensaro.TypeAll.code_dore
        '
        'ButtonX6
        '
        Me.ButtonX6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX6.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX6.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonX6.Location = New System.Drawing.Point(-94, 9)
        Me.ButtonX6.Name = "ButtonX6"
        Me.ButtonX6.Size = New System.Drawing.Size(75, 23)
        Me.ButtonX6.TabIndex = 1
        Me.ButtonX6.Text = "ButtonX2"
        Me.ButtonX6.Visible = False
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.Location = New System.Drawing.Point(48, 77)
        Me.t3.MaxLength = 100
        Me.t3.Name = "t3"
        Me.t3.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.t3.ShortcutsEnabled = False
        Me.t3.Size = New System.Drawing.Size(342, 21)
        Me.t3.TabIndex = 3
        Me.t3.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.Location = New System.Drawing.Point(427, 47)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(39, 16)
        Me.LabelX6.TabIndex = 3
        Me.LabelX6.Text = "نام واحد"
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Location = New System.Drawing.Point(195, 47)
        Me.t2.MaxLength = 50
        Me.t2.Name = "t2"
        Me.t2.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.t2.ShortcutsEnabled = False
        Me.t2.Size = New System.Drawing.Size(195, 21)
        Me.t2.TabIndex = 2
        Me.t2.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.Location = New System.Drawing.Point(441, 77)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(25, 16)
        Me.LabelX14.TabIndex = 1
        Me.LabelX14.Text = "شرح"
        '
        'PanelEx5
        '
        Me.PanelEx5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx5.Controls.Add(Me.TreeView2)
        Me.PanelEx5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx5.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(532, 512)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx5.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 155
        '
        'TreeView2
        '
        Me.TreeView2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TreeView2.HideSelection = False
        Me.TreeView2.Location = New System.Drawing.Point(6, 4)
        Me.TreeView2.Name = "TreeView2"
        Me.TreeView2.RightToLeftLayout = True
        Me.TreeView2.Size = New System.Drawing.Size(521, 359)
        Me.TreeView2.TabIndex = 0
        '
        'TabItem7
        '
        Me.TabItem7.AttachedControl = Me.TabControlPanel7
        Me.TabItem7.Name = "TabItem7"
        Me.TabItem7.Text = "واحد سازمان"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.PanelEx3)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(534, 514)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Top) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 3
        Me.TabControlPanel4.TabItem = Me.TabItem4
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx3.Controls.Add(Me.ComboBox3)
        Me.PanelEx3.Controls.Add(Me.TextBoxX18)
        Me.PanelEx3.Controls.Add(Me.TextBoxX12)
        Me.PanelEx3.Controls.Add(Me.GroupPanel4)
        Me.PanelEx3.Controls.Add(Me.TextBoxX4)
        Me.PanelEx3.Controls.Add(Me.TextBoxX7)
        Me.PanelEx3.Controls.Add(Me.DataGridView_a)
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx3.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(532, 512)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 155
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"فعال", "غیر فعال", "همه"})
        Me.ComboBox3.Location = New System.Drawing.Point(422, 285)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(108, 21)
        Me.ComboBox3.TabIndex = 171
        '
        'TextBoxX18
        '
        Me.TextBoxX18.BackColor = System.Drawing.Color.White
        Me.TextBoxX18.Border.Class = "TextBoxBorder"
        Me.TextBoxX18.Location = New System.Drawing.Point(3, 258)
        Me.TextBoxX18.MaxLength = 50
        Me.TextBoxX18.Name = "TextBoxX18"
        Me.TextBoxX18.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.TextBoxX18.ShortcutsEnabled = False
        Me.TextBoxX18.Size = New System.Drawing.Size(161, 21)
        Me.TextBoxX18.TabIndex = 172
        Me.TextBoxX18.TypeAll = fensaro.TypeAll.cod_varedat
        Me.TextBoxX18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX18.WatermarkText = "پست سازمانی"
        '
        'TextBoxX12
        '
        Me.TextBoxX12.BackColor = System.Drawing.Color.White
        Me.TextBoxX12.Border.Class = "TextBoxBorder"
        Me.TextBoxX12.Location = New System.Drawing.Point(163, 258)
        Me.TextBoxX12.MaxLength = 50
        Me.TextBoxX12.Name = "TextBoxX12"
        Me.TextBoxX12.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.TextBoxX12.ShortcutsEnabled = False
        Me.TextBoxX12.Size = New System.Drawing.Size(172, 21)
        Me.TextBoxX12.TabIndex = 171
        Me.TextBoxX12.TypeAll = fensaro.TypeAll.cod_varedat
        Me.TextBoxX12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX12.WatermarkText = "نام خانوادگی"
        '
        'GroupPanel4
        '
        Me.GroupPanel4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.CheckBox1)
        Me.GroupPanel4.Controls.Add(Me.TextBoxX2)
        Me.GroupPanel4.Controls.Add(Me.LabelX17)
        Me.GroupPanel4.Controls.Add(Me.TextBoxX1)
        Me.GroupPanel4.Controls.Add(Me.LabelX2)
        Me.GroupPanel4.Controls.Add(Me.ButtonX3)
        Me.GroupPanel4.Controls.Add(Me.ButtonX5)
        Me.GroupPanel4.Controls.Add(Me.TabControl2)
        Me.GroupPanel4.Controls.Add(Me.TextBoxX11)
        Me.GroupPanel4.Controls.Add(Me.TextBoxX13)
        Me.GroupPanel4.Controls.Add(Me.LabelX8)
        Me.GroupPanel4.Controls.Add(Me.LabelX9)
        Me.GroupPanel4.Controls.Add(Me.TextBox2)
        Me.GroupPanel4.Controls.Add(Me.TextBoxX14)
        Me.GroupPanel4.Controls.Add(Me.LabelX10)
        Me.GroupPanel4.Controls.Add(Me.TextBoxX15)
        Me.GroupPanel4.Controls.Add(Me.LabelX13)
        Me.GroupPanel4.Location = New System.Drawing.Point(3, 304)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(526, 198)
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
        Me.GroupPanel4.TabIndex = 170
        Me.GroupPanel4.Text = "مشخصات پرسنل"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(233, 12)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox1.TabIndex = 138
        Me.CheckBox1.Text = "غیر فعال"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBoxX2
        '
        Me.TextBoxX2.BackColor = System.Drawing.Color.White
        Me.TextBoxX2.Border.Class = "TextBoxBorder"
        Me.TextBoxX2.Location = New System.Drawing.Point(231, 121)
        Me.TextBoxX2.MaxLength = 15
        Me.TextBoxX2.Name = "TextBoxX2"
        Me.TextBoxX2.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.TextBoxX2.ShortcutsEnabled = False
        Me.TextBoxX2.Size = New System.Drawing.Size(213, 21)
        Me.TextBoxX2.TabIndex = 8
        Me.TextBoxX2.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        Me.LabelX17.Location = New System.Drawing.Point(456, 121)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(57, 16)
        Me.LabelX17.TabIndex = 137
        Me.LabelX17.Text = "شماره تلفن"
        '
        'TextBoxX1
        '
        Me.TextBoxX1.BackColor = System.Drawing.Color.White
        Me.TextBoxX1.Border.Class = "TextBoxBorder"
        Me.TextBoxX1.Location = New System.Drawing.Point(231, 94)
        Me.TextBoxX1.MaxLength = 50
        Me.TextBoxX1.Name = "TextBoxX1"
        Me.TextBoxX1.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.TextBoxX1.ShortcutsEnabled = False
        Me.TextBoxX1.Size = New System.Drawing.Size(213, 21)
        Me.TextBoxX1.TabIndex = 7
        Me.TextBoxX1.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.Location = New System.Drawing.Point(486, 95)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(27, 16)
        Me.LabelX2.TabIndex = 135
        Me.LabelX2.Text = "ایمیل"
        '
        'ButtonX3
        '
        Me.ButtonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX3.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX3.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX3.Image = CType(resources.GetObject("ButtonX3.Image"), System.Drawing.Image)
        Me.ButtonX3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX3.Location = New System.Drawing.Point(161, 136)
        Me.ButtonX3.Name = "ButtonX3"
        Me.ButtonX3.Size = New System.Drawing.Size(48, 20)
        Me.ButtonX3.TabIndex = 5
        Me.ButtonX3.Text = "حذف"
        '
        'ButtonX5
        '
        Me.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX5.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX5.Image = CType(resources.GetObject("ButtonX5.Image"), System.Drawing.Image)
        Me.ButtonX5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX5.Location = New System.Drawing.Point(161, 110)
        Me.ButtonX5.Name = "ButtonX5"
        Me.ButtonX5.Size = New System.Drawing.Size(48, 20)
        Me.ButtonX5.TabIndex = 4
        Me.ButtonX5.Text = "انتخاب"
        '
        'TabControl2
        '
        Me.TabControl2.BackColor = System.Drawing.Color.Transparent
        Me.TabControl2.CanReorderTabs = True
        Me.TabControl2.Controls.Add(Me.TabControlPanel5)
        Me.TabControl2.Location = New System.Drawing.Point(9, 9)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.TabControl2.SelectedTabIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(146, 150)
        Me.TabControl2.TabIndex = 133
        Me.TabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl2.Tabs.Add(Me.TabItem6)
        Me.TabControl2.Text = "TabControl2"
        '
        'TabControlPanel5
        '
        Me.TabControlPanel5.Controls.Add(Me.PictureBox1)
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel5.Size = New System.Drawing.Size(146, 124)
        Me.TabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel5.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Top) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel5.Style.GradientAngle = 90
        Me.TabControlPanel5.TabIndex = 0
        Me.TabControlPanel5.TabItem = Me.TabItem6
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Location = New System.Drawing.Point(4, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(138, 119)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 23
        Me.PictureBox1.TabStop = False
        '
        'TabItem6
        '
        Me.TabItem6.AttachedControl = Me.TabControlPanel5
        Me.TabItem6.Name = "TabItem6"
        Me.TabItem6.Text = "عکس"
        '
        'TextBoxX11
        '
        Me.TextBoxX11.BackColor = System.Drawing.Color.White
        Me.TextBoxX11.Border.Class = "TextBoxBorder"
        Me.TextBoxX11.Location = New System.Drawing.Point(231, 147)
        Me.TextBoxX11.MaxLength = 50
        Me.TextBoxX11.Name = "TextBoxX11"
        Me.TextBoxX11.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.TextBoxX11.ReadOnly = True
        Me.TextBoxX11.ShortcutsEnabled = False
        Me.TextBoxX11.Size = New System.Drawing.Size(213, 21)
        Me.TextBoxX11.TabIndex = 9
        Me.TextBoxX11.TypeAll = fensaro.TypeAll.cod_varedat
        Me.TextBoxX11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX11.WatermarkText = "انتخاب با F1"
        '
        'TextBoxX13
        '
        Me.TextBoxX13.BackColor = System.Drawing.Color.White
        Me.TextBoxX13.Border.Class = "TextBoxBorder"
        Me.TextBoxX13.Location = New System.Drawing.Point(231, 66)
        Me.TextBoxX13.MaxLength = 50
        Me.TextBoxX13.Name = "TextBoxX13"
        Me.TextBoxX13.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.TextBoxX13.ShortcutsEnabled = False
        Me.TextBoxX13.Size = New System.Drawing.Size(213, 21)
        Me.TextBoxX13.TabIndex = 6
        Me.TextBoxX13.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.Location = New System.Drawing.Point(448, 149)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(65, 16)
        Me.LabelX8.TabIndex = 12
        Me.LabelX8.Text = "پست سازمان"
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.Location = New System.Drawing.Point(452, 65)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(61, 16)
        Me.LabelX9.TabIndex = 10
        Me.LabelX9.Text = "نام خانوادگی"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(35, -22)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(50, 21)
        Me.TextBox2.TabIndex = 8
        Me.TextBox2.Text = "حذف-F5"
        '
        'TextBoxX14
        '
        Me.TextBoxX14.BackColor = System.Drawing.Color.White
        Me.TextBoxX14.Border.Class = "TextBoxBorder"
        Me.TextBoxX14.Location = New System.Drawing.Point(231, 38)
        Me.TextBoxX14.MaxLength = 50
        Me.TextBoxX14.Name = "TextBoxX14"
        Me.TextBoxX14.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.TextBoxX14.ShortcutsEnabled = False
        Me.TextBoxX14.Size = New System.Drawing.Size(213, 21)
        Me.TextBoxX14.TabIndex = 5
        Me.TextBoxX14.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.Location = New System.Drawing.Point(498, 38)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(15, 16)
        Me.LabelX10.TabIndex = 6
        Me.LabelX10.Text = "نام"
        '
        'TextBoxX15
        '
        Me.TextBoxX15.BackColor = System.Drawing.Color.White
        Me.TextBoxX15.Border.Class = "TextBoxBorder"
        Me.TextBoxX15.Location = New System.Drawing.Point(339, 11)
        Me.TextBoxX15.MaxLength = 10
        Me.TextBoxX15.Name = "TextBoxX15"
        Me.TextBoxX15.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.TextBoxX15.ShortcutsEnabled = False
        Me.TextBoxX15.Size = New System.Drawing.Size(105, 21)
        Me.TextBoxX15.TabIndex = 4
        Me.TextBoxX15.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.Location = New System.Drawing.Point(499, 11)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(14, 16)
        Me.LabelX13.TabIndex = 0
        Me.LabelX13.Text = "کد"
        '
        'TextBoxX4
        '
        Me.TextBoxX4.BackColor = System.Drawing.Color.White
        Me.TextBoxX4.Border.Class = "TextBoxBorder"
        Me.TextBoxX4.Location = New System.Drawing.Point(456, 258)
        Me.TextBoxX4.MaxLength = 10
        Me.TextBoxX4.Name = "TextBoxX4"
        Me.TextBoxX4.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.TextBoxX4.ShortcutsEnabled = False
        Me.TextBoxX4.Size = New System.Drawing.Size(75, 21)
        Me.TextBoxX4.TabIndex = 6
        Me.TextBoxX4.TypeAll = fensaro.TypeAll.cod_varedat
        Me.TextBoxX4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX4.WatermarkText = "کد"
        '
        'TextBoxX7
        '
        Me.TextBoxX7.BackColor = System.Drawing.Color.White
        Me.TextBoxX7.Border.Class = "TextBoxBorder"
        Me.TextBoxX7.Location = New System.Drawing.Point(334, 258)
        Me.TextBoxX7.MaxLength = 50
        Me.TextBoxX7.Name = "TextBoxX7"
        Me.TextBoxX7.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.TextBoxX7.ShortcutsEnabled = False
        Me.TextBoxX7.Size = New System.Drawing.Size(123, 21)
        Me.TextBoxX7.TabIndex = 7
        Me.TextBoxX7.TypeAll = fensaro.TypeAll.cod_varedat
        Me.TextBoxX7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX7.WatermarkText = "نام"
        '
        'DataGridView_a
        '
        Me.DataGridView_a.AllowUserToAddRows = False
        Me.DataGridView_a.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridView_a.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView_a.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_a.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView_a.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_a.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column5, Me.Column6, Me.Column1, Me.Column2})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_a.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridView_a.EnableHeadersVisualStyles = False
        Me.DataGridView_a.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView_a.Name = "DataGridView_a"
        Me.DataGridView_a.ReadOnly = True
        Me.DataGridView_a.RowHeadersVisible = False
        Me.DataGridView_a.ShowCellToolTips = False
        Me.DataGridView_a.Size = New System.Drawing.Size(527, 253)
        Me.DataGridView_a.TabIndex = 8
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "code_dore"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column5.HeaderText = "کد"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 70
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "sal"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column6.HeaderText = "نام"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 130
        '
        'Column1
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column1.HeaderText = "نام خانوادگی"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 180
        '
        'Column2
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column2.HeaderText = "پست سازمانی"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 120
        '
        'TabItem4
        '
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "اشخاص درون سازمانی"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.PanelEx2)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(534, 514)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Top) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 4
        Me.TabControlPanel3.TabItem = Me.TabItem5
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx2.Controls.Add(Me.te15)
        Me.PanelEx2.Controls.Add(Me.te13)
        Me.PanelEx2.Controls.Add(Me.te16)
        Me.PanelEx2.Controls.Add(Me.ce2)
        Me.PanelEx2.Controls.Add(Me.GroupPanel1)
        Me.PanelEx2.Controls.Add(Me.DataGridView_b)
        Me.PanelEx2.Controls.Add(Me.te12)
        Me.PanelEx2.Controls.Add(Me.te14)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(532, 512)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 156
        '
        'te15
        '
        Me.te15.BackColor = System.Drawing.Color.White
        Me.te15.Border.Class = "TextBoxBorder"
        Me.te15.Location = New System.Drawing.Point(155, 264)
        Me.te15.MaxLength = 100
        Me.te15.Name = "te15"
        Me.te15.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te15.ShortcutsEnabled = False
        Me.te15.Size = New System.Drawing.Size(105, 21)
        Me.te15.TabIndex = 172
        Me.te15.TypeAll = fensaro.TypeAll.cod_varedat
        Me.te15.WatermarkText = "عنوان"
        '
        'te13
        '
        Me.te13.BackColor = System.Drawing.Color.White
        Me.te13.Border.Class = "TextBoxBorder"
        Me.te13.Location = New System.Drawing.Point(361, 264)
        Me.te13.MaxLength = 100
        Me.te13.Name = "te13"
        Me.te13.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te13.ShortcutsEnabled = False
        Me.te13.Size = New System.Drawing.Size(96, 21)
        Me.te13.TabIndex = 171
        Me.te13.TypeAll = fensaro.TypeAll.cod_varedat
        Me.te13.WatermarkText = "موسسه"
        '
        'te16
        '
        Me.te16.BackColor = System.Drawing.Color.White
        Me.te16.Border.Class = "TextBoxBorder"
        Me.te16.Location = New System.Drawing.Point(77, 264)
        Me.te16.MaxLength = 9
        Me.te16.Name = "te16"
        Me.te16.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te16.ShortcutsEnabled = False
        Me.te16.Size = New System.Drawing.Size(79, 21)
        Me.te16.TabIndex = 169
        Me.te16.TypeAll = fensaro.TypeAll.cod_varedat
        Me.te16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.te16.WatermarkText = "شخص"
        '
        'ce2
        '
        Me.ce2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ce2.FormattingEnabled = True
        Me.ce2.Items.AddRange(New Object() {"فعال", "غیر فعال", "همه"})
        Me.ce2.Location = New System.Drawing.Point(8, 264)
        Me.ce2.Name = "ce2"
        Me.ce2.Size = New System.Drawing.Size(70, 21)
        Me.ce2.TabIndex = 168
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.te17)
        Me.GroupPanel1.Controls.Add(Me.LabelX26)
        Me.GroupPanel1.Controls.Add(Me.te5)
        Me.GroupPanel1.Controls.Add(Me.LabelX25)
        Me.GroupPanel1.Controls.Add(Me.te2)
        Me.GroupPanel1.Controls.Add(Me.LabelX24)
        Me.GroupPanel1.Controls.Add(Me.te4)
        Me.GroupPanel1.Controls.Add(Me.LabelX23)
        Me.GroupPanel1.Controls.Add(Me.te9)
        Me.GroupPanel1.Controls.Add(Me.LabelX7)
        Me.GroupPanel1.Controls.Add(Me.te8)
        Me.GroupPanel1.Controls.Add(Me.LabelX1)
        Me.GroupPanel1.Controls.Add(Me.CheckBox3)
        Me.GroupPanel1.Controls.Add(Me.te7)
        Me.GroupPanel1.Controls.Add(Me.LabelX18)
        Me.GroupPanel1.Controls.Add(Me.te10)
        Me.GroupPanel1.Controls.Add(Me.LabelX21)
        Me.GroupPanel1.Controls.Add(Me.te11)
        Me.GroupPanel1.Controls.Add(Me.te3)
        Me.GroupPanel1.Controls.Add(Me.te6)
        Me.GroupPanel1.Controls.Add(Me.LabelX3)
        Me.GroupPanel1.Controls.Add(Me.LabelX4)
        Me.GroupPanel1.Controls.Add(Me.ce1)
        Me.GroupPanel1.Controls.Add(Me.LabelX5)
        Me.GroupPanel1.Controls.Add(Me.ButtonX4)
        Me.GroupPanel1.Controls.Add(Me.LabelX19)
        Me.GroupPanel1.Controls.Add(Me.te1)
        Me.GroupPanel1.Controls.Add(Me.LabelX20)
        Me.GroupPanel1.Location = New System.Drawing.Point(6, 291)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(521, 215)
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
        Me.GroupPanel1.TabIndex = 167
        '
        'te17
        '
        Me.te17.BackColor = System.Drawing.Color.White
        Me.te17.Border.Class = "TextBoxBorder"
        Me.te17.Location = New System.Drawing.Point(5, 68)
        Me.te17.MaxLength = 100
        Me.te17.Name = "te17"
        Me.te17.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te17.ReadOnly = True
        Me.te17.ShortcutsEnabled = False
        Me.te17.Size = New System.Drawing.Size(168, 21)
        Me.te17.TabIndex = 16
        Me.te17.TypeAll = fensaro.TypeAll.cod_varedat
        Me.te17.WatermarkText = "انتخاب با F1"
        '
        'LabelX26
        '
        Me.LabelX26.AutoSize = True
        Me.LabelX26.Location = New System.Drawing.Point(220, 68)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(22, 16)
        Me.LabelX26.TabIndex = 157
        Me.LabelX26.Text = "گروه"
        '
        'te5
        '
        Me.te5.BackColor = System.Drawing.Color.White
        Me.te5.Border.Class = "TextBoxBorder"
        Me.te5.Location = New System.Drawing.Point(254, 68)
        Me.te5.MaxLength = 100
        Me.te5.Name = "te5"
        Me.te5.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te5.ReadOnly = True
        Me.te5.ShortcutsEnabled = False
        Me.te5.Size = New System.Drawing.Size(180, 21)
        Me.te5.TabIndex = 15
        Me.te5.TypeAll = fensaro.TypeAll.cod_varedat
        Me.te5.WatermarkText = "انتخاب با F1"
        '
        'LabelX25
        '
        Me.LabelX25.AutoSize = True
        Me.LabelX25.Location = New System.Drawing.Point(434, 68)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(76, 16)
        Me.LabelX25.TabIndex = 156
        Me.LabelX25.Text = "ارتباط باموسسه"
        '
        'te2
        '
        Me.te2.BackColor = System.Drawing.Color.White
        Me.te2.Border.Class = "TextBoxBorder"
        Me.te2.Location = New System.Drawing.Point(5, 14)
        Me.te2.MaxLength = 100
        Me.te2.Name = "te2"
        Me.te2.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te2.ShortcutsEnabled = False
        Me.te2.Size = New System.Drawing.Size(168, 21)
        Me.te2.TabIndex = 12
        Me.te2.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX24
        '
        Me.LabelX24.AutoSize = True
        Me.LabelX24.Location = New System.Drawing.Point(200, 15)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(42, 16)
        Me.LabelX24.TabIndex = 154
        Me.LabelX24.Text = "موسسه"
        '
        'te4
        '
        Me.te4.BackColor = System.Drawing.Color.White
        Me.te4.Border.Class = "TextBoxBorder"
        Me.te4.Location = New System.Drawing.Point(5, 41)
        Me.te4.MaxLength = 50
        Me.te4.Name = "te4"
        Me.te4.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te4.ShortcutsEnabled = False
        Me.te4.Size = New System.Drawing.Size(168, 21)
        Me.te4.TabIndex = 14
        Me.te4.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX23
        '
        Me.LabelX23.AutoSize = True
        Me.LabelX23.Location = New System.Drawing.Point(180, 42)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(62, 16)
        Me.LabelX23.TabIndex = 152
        Me.LabelX23.Text = "عنوان در نامه"
        '
        'te9
        '
        Me.te9.BackColor = System.Drawing.Color.White
        Me.te9.Border.Class = "TextBoxBorder"
        Me.te9.Location = New System.Drawing.Point(5, 122)
        Me.te9.MaxLength = 15
        Me.te9.Name = "te9"
        Me.te9.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te9.ShortcutsEnabled = False
        Me.te9.Size = New System.Drawing.Size(169, 21)
        Me.te9.TabIndex = 20
        Me.te9.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.Location = New System.Drawing.Point(175, 122)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(66, 16)
        Me.LabelX7.TabIndex = 148
        Me.LabelX7.Text = "شماره فکس2"
        '
        'te8
        '
        Me.te8.BackColor = System.Drawing.Color.White
        Me.te8.Border.Class = "TextBoxBorder"
        Me.te8.Location = New System.Drawing.Point(254, 122)
        Me.te8.MaxLength = 15
        Me.te8.Name = "te8"
        Me.te8.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te8.ShortcutsEnabled = False
        Me.te8.Size = New System.Drawing.Size(180, 21)
        Me.te8.TabIndex = 19
        Me.te8.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.Location = New System.Drawing.Point(443, 122)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(66, 16)
        Me.LabelX1.TabIndex = 146
        Me.LabelX1.Text = "شماره فکس1"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox3.Location = New System.Drawing.Point(5, 152)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox3.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox3.TabIndex = 145
        Me.CheckBox3.Text = "  غیر فعال"
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'te7
        '
        Me.te7.BackColor = System.Drawing.Color.White
        Me.te7.Border.Class = "TextBoxBorder"
        Me.te7.Location = New System.Drawing.Point(5, 96)
        Me.te7.MaxLength = 15
        Me.te7.Name = "te7"
        Me.te7.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te7.ShortcutsEnabled = False
        Me.te7.Size = New System.Drawing.Size(169, 21)
        Me.te7.TabIndex = 18
        Me.te7.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX18
        '
        Me.LabelX18.AutoSize = True
        Me.LabelX18.Location = New System.Drawing.Point(176, 97)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(66, 16)
        Me.LabelX18.TabIndex = 140
        Me.LabelX18.Text = "شماره تلفن 2"
        '
        'te10
        '
        Me.te10.BackColor = System.Drawing.Color.White
        Me.te10.Border.Class = "TextBoxBorder"
        Me.te10.Location = New System.Drawing.Point(147, 149)
        Me.te10.MaxLength = 50
        Me.te10.Name = "te10"
        Me.te10.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te10.ShortcutsEnabled = False
        Me.te10.Size = New System.Drawing.Size(287, 21)
        Me.te10.TabIndex = 21
        Me.te10.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX21
        '
        Me.LabelX21.AutoSize = True
        Me.LabelX21.Location = New System.Drawing.Point(483, 151)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(27, 16)
        Me.LabelX21.TabIndex = 139
        Me.LabelX21.Text = "ایمیل"
        '
        'te11
        '
        Me.te11.BackColor = System.Drawing.Color.White
        Me.te11.Border.Class = "TextBoxBorder"
        Me.te11.Location = New System.Drawing.Point(6, 175)
        Me.te11.MaxLength = 50
        Me.te11.Name = "te11"
        Me.te11.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te11.ShortcutsEnabled = False
        Me.te11.Size = New System.Drawing.Size(428, 21)
        Me.te11.TabIndex = 22
        Me.te11.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'te3
        '
        Me.te3.BackColor = System.Drawing.Color.White
        Me.te3.Border.Class = "TextBoxBorder"
        Me.te3.Location = New System.Drawing.Point(254, 41)
        Me.te3.MaxLength = 100
        Me.te3.Name = "te3"
        Me.te3.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te3.ShortcutsEnabled = False
        Me.te3.Size = New System.Drawing.Size(180, 21)
        Me.te3.TabIndex = 13
        Me.te3.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'te6
        '
        Me.te6.BackColor = System.Drawing.Color.White
        Me.te6.Border.Class = "TextBoxBorder"
        Me.te6.Location = New System.Drawing.Point(254, 95)
        Me.te6.MaxLength = 15
        Me.te6.Name = "te6"
        Me.te6.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te6.ShortcutsEnabled = False
        Me.te6.Size = New System.Drawing.Size(180, 21)
        Me.te6.TabIndex = 17
        Me.te6.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.Location = New System.Drawing.Point(444, 96)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(66, 16)
        Me.LabelX3.TabIndex = 11
        Me.LabelX3.Text = "شماره تلفن 1"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.Location = New System.Drawing.Point(323, 14)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(34, 16)
        Me.LabelX4.TabIndex = 9
        Me.LabelX4.Text = "شخص"
        '
        'ce1
        '
        Me.ce1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ce1.FormattingEnabled = True
        Me.ce1.Items.AddRange(New Object() {"حقیقی", "حقوقی"})
        Me.ce1.Location = New System.Drawing.Point(253, 12)
        Me.ce1.MaxLength = 10
        Me.ce1.Name = "ce1"
        Me.ce1.Size = New System.Drawing.Size(64, 21)
        Me.ce1.TabIndex = 11
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.Location = New System.Drawing.Point(482, 175)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(28, 16)
        Me.LabelX5.TabIndex = 7
        Me.LabelX5.Text = "آدرس"
        '
        'ButtonX4
        '
        Me.ButtonX4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX4.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonX4.Location = New System.Drawing.Point(-94, 9)
        Me.ButtonX4.Name = "ButtonX4"
        Me.ButtonX4.Size = New System.Drawing.Size(75, 23)
        Me.ButtonX4.TabIndex = 1
        Me.ButtonX4.Text = "ButtonX4"
        Me.ButtonX4.Visible = False
        '
        'LabelX19
        '
        Me.LabelX19.AutoSize = True
        Me.LabelX19.Location = New System.Drawing.Point(495, 41)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(15, 16)
        Me.LabelX19.TabIndex = 3
        Me.LabelX19.Text = "نام"
        '
        'te1
        '
        Me.te1.BackColor = System.Drawing.Color.White
        Me.te1.Border.Class = "TextBoxBorder"
        Me.te1.Location = New System.Drawing.Point(363, 14)
        Me.te1.MaxLength = 9
        Me.te1.Name = "te1"
        Me.te1.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te1.ShortcutsEnabled = False
        Me.te1.Size = New System.Drawing.Size(71, 21)
        Me.te1.TabIndex = 10
        Me.te1.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX20
        '
        Me.LabelX20.AutoSize = True
        Me.LabelX20.Location = New System.Drawing.Point(496, 14)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(14, 16)
        Me.LabelX20.TabIndex = 1
        Me.LabelX20.Text = "کد"
        '
        'DataGridView_b
        '
        Me.DataGridView_b.AllowUserToAddRows = False
        Me.DataGridView_b.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.DataGridView_b.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView_b.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_b.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView_b.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_b.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.Column7, Me.Column4, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn8, Me.Column3})
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_b.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridView_b.EnableHeadersVisualStyles = False
        Me.DataGridView_b.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView_b.Name = "DataGridView_b"
        Me.DataGridView_b.ReadOnly = True
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_b.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridView_b.RowHeadersVisible = False
        Me.DataGridView_b.ShowCellToolTips = False
        Me.DataGridView_b.Size = New System.Drawing.Size(526, 255)
        Me.DataGridView_b.TabIndex = 6
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn3.HeaderText = "کد"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'Column7
        '
        Me.Column7.HeaderText = "گروه"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "موسسه"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 135
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn4.HeaderText = "نام"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 200
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 135
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn8.HeaderText = "عنوان"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 135
        '
        'Column3
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column3.HeaderText = "شخص"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 70
        '
        'te12
        '
        Me.te12.BackColor = System.Drawing.Color.White
        Me.te12.Border.Class = "TextBoxBorder"
        Me.te12.Location = New System.Drawing.Point(454, 264)
        Me.te12.MaxLength = 9
        Me.te12.Name = "te12"
        Me.te12.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te12.ShortcutsEnabled = False
        Me.te12.Size = New System.Drawing.Size(71, 21)
        Me.te12.TabIndex = 7
        Me.te12.TypeAll = fensaro.TypeAll.cod_varedat
        Me.te12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.te12.WatermarkText = "گروه"
        '
        'te14
        '
        Me.te14.BackColor = System.Drawing.Color.White
        Me.te14.Border.Class = "TextBoxBorder"
        Me.te14.Location = New System.Drawing.Point(257, 264)
        Me.te14.MaxLength = 50
        Me.te14.Name = "te14"
        Me.te14.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.te14.ShortcutsEnabled = False
        Me.te14.Size = New System.Drawing.Size(105, 21)
        Me.te14.TabIndex = 8
        Me.te14.TypeAll = fensaro.TypeAll.cod_varedat
        Me.te14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.te14.WatermarkText = "نام"
        '
        'TabItem5
        '
        Me.TabItem5.AttachedControl = Me.TabControlPanel3
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.Text = "اشخاص برون سازمانی"
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton1, Me.SaveToolStripButton, Me.EditToolStripButton, Me.ToolStripButton2, Me.new_childToolStripButton, Me.NewToolStripButton, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(549, 25)
        Me.BindingNavigator1.TabIndex = 9
        Me.BindingNavigator1.Text = "BindingNavigator1"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "بازگشت_Esc"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "ثبت_F4"
        '
        'EditToolStripButton
        '
        Me.EditToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditToolStripButton.Image = CType(resources.GetObject("EditToolStripButton.Image"), System.Drawing.Image)
        Me.EditToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditToolStripButton.Name = "EditToolStripButton"
        Me.EditToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.EditToolStripButton.Text = "اصلاح - F8"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "حذف-F5"
        '
        'new_childToolStripButton
        '
        Me.new_childToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.new_childToolStripButton.Image = CType(resources.GetObject("new_childToolStripButton.Image"), System.Drawing.Image)
        Me.new_childToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.new_childToolStripButton.Name = "new_childToolStripButton"
        Me.new_childToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.new_childToolStripButton.Text = "&افزودن زیر شاخه - F7"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "جدید_F2"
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
        'TabItem3
        '
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "پست سازمان"
        '
        'TabControlPanel6
        '
        Me.TabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel6.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel6.Name = "TabControlPanel6"
        Me.TabControlPanel6.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel6.Size = New System.Drawing.Size(415, 126)
        Me.TabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(78, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.TabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel6.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Top) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel6.Style.GradientAngle = -90
        Me.TabControlPanel6.TabIndex = 2
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "واحد سازمان"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.GroupPanel2)
        Me.TabControlPanel2.Controls.Add(Me.DataGridView2)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(534, 540)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Top) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.TabItem2
        '
        'GroupPanel2
        '
        Me.GroupPanel2.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Location = New System.Drawing.Point(8, 369)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(521, 162)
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
        Me.GroupPanel2.TabIndex = 49
        Me.GroupPanel2.Text = "مشخصات"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.Location = New System.Drawing.Point(3, 0)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView2.Size = New System.Drawing.Size(526, 363)
        Me.DataGridView2.TabIndex = 48
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn2.HeaderText = "عنوان"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 200
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 273
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn1.HeaderText = "کد"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.Location = New System.Drawing.Point(490, 23)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(0, 0)
        Me.LabelX12.TabIndex = 1
        '
        'TextBoxX6
        '
        Me.TextBoxX6.BackColor = System.Drawing.Color.White
        Me.TextBoxX6.Border.Class = "TextBoxBorder"
        Me.TextBoxX6.Location = New System.Drawing.Point(400, 23)
        Me.TextBoxX6.MaxLength = 4
        Me.TextBoxX6.Name = "TextBoxX6"
        Me.TextBoxX6.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.TextBoxX6.Size = New System.Drawing.Size(71, 20)
        Me.TextBoxX6.TabIndex = 0
        Me.TextBoxX6.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.Location = New System.Drawing.Point(477, 50)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(0, 0)
        Me.LabelX11.TabIndex = 3
        '
        'TextBoxX5
        '
        Me.TextBoxX5.BackColor = System.Drawing.Color.White
        Me.TextBoxX5.Border.Class = "TextBoxBorder"
        Me.TextBoxX5.Location = New System.Drawing.Point(3, 50)
        Me.TextBoxX5.MaxLength = 200
        Me.TextBoxX5.Name = "TextBoxX5"
        Me.TextBoxX5.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.TextBoxX5.Size = New System.Drawing.Size(468, 20)
        Me.TextBoxX5.TabIndex = 1
        Me.TextBoxX5.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonX1.Location = New System.Drawing.Point(-94, 9)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(75, 23)
        Me.ButtonX1.TabIndex = 1
        Me.ButtonX1.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "چارت سازمان"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.GroupPanel3)
        Me.TabControlPanel1.Controls.Add(Me.PanelEx4)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(534, 514)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Top) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TabItem1
        '
        'GroupPanel3
        '
        Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Location = New System.Drawing.Point(7, 369)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(521, 137)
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
        Me.GroupPanel3.TabIndex = 51
        Me.GroupPanel3.Text = "مشخصات"
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx4.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(532, 512)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 155
        '
        'TreeView1
        '
        Me.TreeView1.LineColor = System.Drawing.Color.Empty
        Me.TreeView1.Location = New System.Drawing.Point(6, 4)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.RightToLeftLayout = True
        Me.TreeView1.Size = New System.Drawing.Size(521, 359)
        Me.TreeView1.TabIndex = 2
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.Location = New System.Drawing.Point(423, 31)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(0, 0)
        Me.LabelX16.TabIndex = 1
        '
        'TextBoxX10
        '
        Me.TextBoxX10.BackColor = System.Drawing.Color.White
        Me.TextBoxX10.Border.Class = "TextBoxBorder"
        Me.TextBoxX10.Location = New System.Drawing.Point(211, 31)
        Me.TextBoxX10.MaxLength = 50
        Me.TextBoxX10.Name = "TextBoxX10"
        Me.TextBoxX10.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.TextBoxX10.Size = New System.Drawing.Size(195, 20)
        Me.TextBoxX10.TabIndex = 0
        Me.TextBoxX10.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.Location = New System.Drawing.Point(426, 64)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(0, 0)
        Me.LabelX15.TabIndex = 3
        '
        'TextBoxX9
        '
        Me.TextBoxX9.BackColor = System.Drawing.Color.White
        Me.TextBoxX9.Border.Class = "TextBoxBorder"
        Me.TextBoxX9.Location = New System.Drawing.Point(64, 63)
        Me.TextBoxX9.MaxLength = 50
        Me.TextBoxX9.Name = "TextBoxX9"
        Me.TextBoxX9.NoeEjbariAll = fensaro.NoeEjbariAll.[Erth_Chekad]
        Me.TextBoxX9.Size = New System.Drawing.Size(342, 20)
        Me.TextBoxX9.TabIndex = 1
        Me.TextBoxX9.TypeAll = fensaro.TypeAll.cod_varedat
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonX2.Location = New System.Drawing.Point(-94, 9)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(75, 23)
        Me.ButtonX2.TabIndex = 1
        Me.ButtonX2.Visible = False
        '
        'Frm_jadavele_paye_sazman
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(549, 581)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(557, 615)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(557, 615)
        Me.Name = "Frm_jadavele_paye_sazman"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                        جداول پایه سازمان"
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel7.ResumeLayout(False)
        Me.GroupPanel5.ResumeLayout(False)
        Me.GroupPanel5.PerformLayout()
        Me.PanelEx5.ResumeLayout(False)
        Me.TabControlPanel4.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel4.PerformLayout()
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabControlPanel5.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel3.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.DataGridView_b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.TabControlPanel2.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
