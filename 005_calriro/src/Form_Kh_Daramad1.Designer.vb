Partial Class Form_Kh_Daramad1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Kh_Daramad1))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Tab2 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ch1 = New System.Windows.Forms.CheckBox
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.t10 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t6 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t8 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t12 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.t5 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.t14 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t13 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX
        Me.t7 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t11 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.t9 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX
        Me.t55 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX
        Me.t56 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX
        Me.t53 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX
        Me.t54 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX
        Me.t51 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX
        Me.t52 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t57 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX5 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX6 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX
        Me.t23 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX
        Me.t22 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX
        Me.t24 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t21 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.ButtonX6 = New DevComponents.DotNetBar.ButtonX
        Me.t4 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t3 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.t15 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.t16 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ListBox5 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.ListBox1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.دفتردرآمدفیشToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.تعریفحسابToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفحسابوابستهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفبانکToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.تغییراتتاریختوافقشدهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.مروردرآمدToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.ListBox4 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn58 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn59 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn61 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.ListBox2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.ListBox3 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t17 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column38 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column39 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelEx1.SuspendLayout()
        CType(Me.Tab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab2.SuspendLayout()
        Me.TabControlPanel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.CheckBox1)
        Me.PanelEx1.Controls.Add(Me.Tab2)
        Me.PanelEx1.Controls.Add(Me.GroupBox3)
        Me.PanelEx1.Controls.Add(Me.GroupBox2)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.TabControl1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(793, 661)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 2
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox1.Location = New System.Drawing.Point(10, 138)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox1.Size = New System.Drawing.Size(107, 17)
        Me.CheckBox1.TabIndex = 70
        Me.CheckBox1.Text = "کپی حساب درآمد"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Tab2
        '
        Me.Tab2.BackColor = System.Drawing.Color.Transparent
        Me.Tab2.CanReorderTabs = True
        Me.Tab2.Controls.Add(Me.TabControlPanel2)
        Me.Tab2.Controls.Add(Me.TabControlPanel3)
        Me.Tab2.Location = New System.Drawing.Point(7, 23)
        Me.Tab2.Name = "Tab2"
        Me.Tab2.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Tab2.SelectedTabIndex = 0
        Me.Tab2.Size = New System.Drawing.Size(778, 106)
        Me.Tab2.TabIndex = 16
        Me.Tab2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.Tab2.Tabs.Add(Me.TabItem2)
        Me.Tab2.Tabs.Add(Me.TabItem3)
        Me.Tab2.Text = "TabControl2"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.GroupBox1)
        Me.TabControlPanel3.Controls.Add(Me.GroupPanel1)
        Me.TabControlPanel3.Controls.Add(Me.TextBoxX5)
        Me.TabControlPanel3.Controls.Add(Me.LabelX21)
        Me.TabControlPanel3.Controls.Add(Me.TextBoxX6)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(778, 80)
        '
        '
        '
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 2
        Me.TabControlPanel3.TabItem = Me.TabItem3
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.ch1)
        Me.GroupBox1.Controls.Add(Me.LabelX12)
        Me.GroupBox1.Controls.Add(Me.LabelX11)
        Me.GroupBox1.Controls.Add(Me.t10)
        Me.GroupBox1.Controls.Add(Me.t6)
        Me.GroupBox1.Controls.Add(Me.t8)
        Me.GroupBox1.Controls.Add(Me.t12)
        Me.GroupBox1.Controls.Add(Me.LabelX13)
        Me.GroupBox1.Controls.Add(Me.t5)
        Me.GroupBox1.Controls.Add(Me.LabelX15)
        Me.GroupBox1.Controls.Add(Me.t14)
        Me.GroupBox1.Controls.Add(Me.t13)
        Me.GroupBox1.Controls.Add(Me.LabelX16)
        Me.GroupBox1.Controls.Add(Me.t7)
        Me.GroupBox1.Controls.Add(Me.t11)
        Me.GroupBox1.Controls.Add(Me.LabelX14)
        Me.GroupBox1.Controls.Add(Me.t9)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(983, 63)
        Me.GroupBox1.TabIndex = 60
        Me.GroupBox1.TabStop = False
        '
        'ch1
        '
        Me.ch1.AutoSize = True
        Me.ch1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ch1.Location = New System.Drawing.Point(936, 23)
        Me.ch1.Name = "ch1"
        Me.ch1.Size = New System.Drawing.Size(41, 17)
        Me.ch1.TabIndex = 68
        Me.ch1.Text = "نقد"
        Me.ch1.UseVisualStyleBackColor = True
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.Location = New System.Drawing.Point(887, 39)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(34, 15)
        Me.LabelX12.TabIndex = 53
        Me.LabelX12.Text = "وابسته"
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.Location = New System.Drawing.Point(862, 13)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(59, 15)
        Me.LabelX11.TabIndex = 49
        Me.LabelX11.Text = "دریافت کننده"
        '
        't10
        '
        Me.t10.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t10.Border.Class = "TextBoxBorder"
        Me.t10.Enabled = False
        Me.t10.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t10.Location = New System.Drawing.Point(199, 11)
        Me.t10.MaxLength = 100
        Me.t10.Name = "t10"
        Me.t10.Size = New System.Drawing.Size(218, 20)
        Me.t10.TabIndex = 63
        '
        't6
        '
        Me.t6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t6.Border.Class = "TextBoxBorder"
        Me.t6.Enabled = False
        Me.t6.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t6.Location = New System.Drawing.Point(565, 12)
        Me.t6.MaxLength = 100
        Me.t6.Name = "t6"
        Me.t6.Size = New System.Drawing.Size(202, 20)
        Me.t6.TabIndex = 62
        '
        't8
        '
        Me.t8.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t8.Border.Class = "TextBoxBorder"
        Me.t8.Enabled = False
        Me.t8.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t8.Location = New System.Drawing.Point(565, 38)
        Me.t8.MaxLength = 100
        Me.t8.Name = "t8"
        Me.t8.Size = New System.Drawing.Size(202, 20)
        Me.t8.TabIndex = 61
        '
        't12
        '
        Me.t12.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t12.Border.Class = "TextBoxBorder"
        Me.t12.Enabled = False
        Me.t12.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t12.Location = New System.Drawing.Point(199, 37)
        Me.t12.MaxLength = 100
        Me.t12.Name = "t12"
        Me.t12.Size = New System.Drawing.Size(218, 20)
        Me.t12.TabIndex = 60
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.Location = New System.Drawing.Point(526, 38)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(34, 15)
        Me.LabelX13.TabIndex = 59
        Me.LabelX13.Text = "وابسته"
        '
        't5
        '
        Me.t5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t5.Border.Class = "TextBoxBorder"
        Me.t5.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t5.Location = New System.Drawing.Point(766, 12)
        Me.t5.MaxLength = 12
        Me.t5.Name = "t5"
        Me.t5.ReadOnly = True
        Me.t5.Size = New System.Drawing.Size(90, 20)
        Me.t5.TabIndex = 45
        Me.t5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t5.WatermarkText = "انتخاب با F1"
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.Location = New System.Drawing.Point(172, 39)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(24, 15)
        Me.LabelX15.TabIndex = 61
        Me.LabelX15.Text = "فیش"
        '
        't14
        '
        Me.t14.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t14.Border.Class = "TextBoxBorder"
        Me.t14.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t14.Location = New System.Drawing.Point(6, 38)
        Me.t14.MaxLength = 50
        Me.t14.Name = "t14"
        Me.t14.Size = New System.Drawing.Size(135, 20)
        Me.t14.TabIndex = 62
        '
        't13
        '
        Me.t13.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t13.Border.Class = "TextBoxBorder"
        Me.t13.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t13.Location = New System.Drawing.Point(6, 12)
        Me.t13.MaxLength = 15
        Me.t13.Name = "t13"
        Me.t13.Size = New System.Drawing.Size(135, 20)
        Me.t13.TabIndex = 64
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.Location = New System.Drawing.Point(158, 13)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(38, 15)
        Me.LabelX16.TabIndex = 63
        Me.LabelX16.Text = "وجه نقد"
        '
        't7
        '
        Me.t7.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t7.Border.Class = "TextBoxBorder"
        Me.t7.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t7.Location = New System.Drawing.Point(766, 38)
        Me.t7.MaxLength = 9
        Me.t7.Name = "t7"
        Me.t7.ReadOnly = True
        Me.t7.Size = New System.Drawing.Size(90, 20)
        Me.t7.TabIndex = 50
        Me.t7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t7.WatermarkText = "انتخاب با F1"
        '
        't11
        '
        Me.t11.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t11.Border.Class = "TextBoxBorder"
        Me.t11.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t11.Location = New System.Drawing.Point(416, 37)
        Me.t11.MaxLength = 9
        Me.t11.Name = "t11"
        Me.t11.ReadOnly = True
        Me.t11.Size = New System.Drawing.Size(98, 20)
        Me.t11.TabIndex = 56
        Me.t11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t11.WatermarkText = "انتخاب با F1"
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.Location = New System.Drawing.Point(535, 12)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(25, 15)
        Me.LabelX14.TabIndex = 55
        Me.LabelX14.Text = "درآمد"
        '
        't9
        '
        Me.t9.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t9.Border.Class = "TextBoxBorder"
        Me.t9.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t9.Location = New System.Drawing.Point(416, 11)
        Me.t9.MaxLength = 12
        Me.t9.Name = "t9"
        Me.t9.ReadOnly = True
        Me.t9.Size = New System.Drawing.Size(98, 20)
        Me.t9.TabIndex = 54
        Me.t9.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t9.WatermarkText = "انتخاب با F1"
        '
        'GroupPanel1
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.LabelX26)
        Me.GroupPanel1.Controls.Add(Me.t55)
        Me.GroupPanel1.Controls.Add(Me.LabelX27)
        Me.GroupPanel1.Controls.Add(Me.t56)
        Me.GroupPanel1.Controls.Add(Me.LabelX23)
        Me.GroupPanel1.Controls.Add(Me.t53)
        Me.GroupPanel1.Controls.Add(Me.LabelX25)
        Me.GroupPanel1.Controls.Add(Me.t54)
        Me.GroupPanel1.Controls.Add(Me.LabelX22)
        Me.GroupPanel1.Controls.Add(Me.t51)
        Me.GroupPanel1.Controls.Add(Me.LabelX24)
        Me.GroupPanel1.Controls.Add(Me.t52)
        Me.GroupPanel1.Controls.Add(Me.t57)
        Me.GroupPanel1.Controls.Add(Me.LabelX34)
        Me.GroupPanel1.Location = New System.Drawing.Point(5, 1)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(987, 123)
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
        Me.GroupPanel1.TabIndex = 31
        '
        'LabelX26
        '
        Me.LabelX26.AutoSize = True
        Me.LabelX26.BackColor = System.Drawing.Color.Transparent
        Me.LabelX26.Location = New System.Drawing.Point(848, 66)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(57, 15)
        Me.LabelX26.TabIndex = 139
        Me.LabelX26.Text = "شماره فیش"
        '
        't55
        '
        Me.t55.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t55.Border.Class = "TextBoxBorder"
        Me.t55.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t55.Location = New System.Drawing.Point(611, 66)
        Me.t55.MaxLength = 50
        Me.t55.Name = "t55"
        Me.t55.Size = New System.Drawing.Size(233, 20)
        Me.t55.TabIndex = 138
        '
        'LabelX27
        '
        Me.LabelX27.AutoSize = True
        Me.LabelX27.BackColor = System.Drawing.Color.Transparent
        Me.LabelX27.Location = New System.Drawing.Point(207, 66)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(48, 15)
        Me.LabelX27.TabIndex = 136
        Me.LabelX27.Text = "تاریخ فیش"
        '
        't56
        '
        Me.t56.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t56.Border.Class = "TextBoxBorder"
        Me.t56.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t56.Location = New System.Drawing.Point(66, 65)
        Me.t56.MaxLength = 10
        Me.t56.Name = "t56"
        Me.t56.Size = New System.Drawing.Size(135, 20)
        Me.t56.TabIndex = 137
        '
        'LabelX23
        '
        Me.LabelX23.AutoSize = True
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.Location = New System.Drawing.Point(848, 40)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(57, 15)
        Me.LabelX23.TabIndex = 135
        Me.LabelX23.Text = "شماره فیش"
        '
        't53
        '
        Me.t53.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t53.Border.Class = "TextBoxBorder"
        Me.t53.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t53.Location = New System.Drawing.Point(611, 40)
        Me.t53.MaxLength = 50
        Me.t53.Name = "t53"
        Me.t53.Size = New System.Drawing.Size(233, 20)
        Me.t53.TabIndex = 134
        '
        'LabelX25
        '
        Me.LabelX25.AutoSize = True
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        Me.LabelX25.Location = New System.Drawing.Point(207, 40)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(48, 15)
        Me.LabelX25.TabIndex = 132
        Me.LabelX25.Text = "تاریخ فیش"
        '
        't54
        '
        Me.t54.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t54.Border.Class = "TextBoxBorder"
        Me.t54.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t54.Location = New System.Drawing.Point(66, 39)
        Me.t54.MaxLength = 10
        Me.t54.Name = "t54"
        Me.t54.Size = New System.Drawing.Size(135, 20)
        Me.t54.TabIndex = 133
        '
        'LabelX22
        '
        Me.LabelX22.AutoSize = True
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        Me.LabelX22.Location = New System.Drawing.Point(848, 14)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(57, 15)
        Me.LabelX22.TabIndex = 131
        Me.LabelX22.Text = "شماره فیش"
        '
        't51
        '
        Me.t51.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t51.Border.Class = "TextBoxBorder"
        Me.t51.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t51.Location = New System.Drawing.Point(611, 14)
        Me.t51.MaxLength = 50
        Me.t51.Name = "t51"
        Me.t51.Size = New System.Drawing.Size(233, 20)
        Me.t51.TabIndex = 130
        '
        'LabelX24
        '
        Me.LabelX24.AutoSize = True
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.Location = New System.Drawing.Point(207, 14)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(48, 15)
        Me.LabelX24.TabIndex = 126
        Me.LabelX24.Text = "تاریخ فیش"
        '
        't52
        '
        Me.t52.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t52.Border.Class = "TextBoxBorder"
        Me.t52.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t52.Location = New System.Drawing.Point(66, 13)
        Me.t52.MaxLength = 10
        Me.t52.Name = "t52"
        Me.t52.Size = New System.Drawing.Size(135, 20)
        Me.t52.TabIndex = 127
        '
        't57
        '
        Me.t57.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t57.Border.Class = "TextBoxBorder"
        Me.t57.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t57.Location = New System.Drawing.Point(66, 92)
        Me.t57.MaxLength = 300
        Me.t57.Name = "t57"
        Me.t57.Size = New System.Drawing.Size(778, 20)
        Me.t57.TabIndex = 13
        '
        'LabelX34
        '
        Me.LabelX34.AutoSize = True
        Me.LabelX34.BackColor = System.Drawing.Color.Transparent
        Me.LabelX34.Location = New System.Drawing.Point(883, 93)
        Me.LabelX34.Name = "LabelX34"
        Me.LabelX34.Size = New System.Drawing.Size(22, 15)
        Me.LabelX34.TabIndex = 12
        Me.LabelX34.Text = "بابت"
        '
        'TextBoxX5
        '
        '
        '
        '
        Me.TextBoxX5.Border.Class = "TextBoxBorder"
        Me.TextBoxX5.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxX5.Location = New System.Drawing.Point(4, 464)
        Me.TextBoxX5.Name = "TextBoxX5"
        Me.TextBoxX5.Size = New System.Drawing.Size(344, 20)
        Me.TextBoxX5.TabIndex = 30
        '
        'LabelX21
        '
        Me.LabelX21.AutoSize = True
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.Location = New System.Drawing.Point(479, 465)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(47, 15)
        Me.LabelX21.TabIndex = 28
        Me.LabelX21.Text = "جستجو  :"
        '
        'TextBoxX6
        '
        '
        '
        '
        Me.TextBoxX6.Border.Class = "TextBoxBorder"
        Me.TextBoxX6.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxX6.Location = New System.Drawing.Point(349, 464)
        Me.TextBoxX6.Name = "TextBoxX6"
        Me.TextBoxX6.Size = New System.Drawing.Size(124, 20)
        Me.TextBoxX6.TabIndex = 29
        '
        'TabItem3
        '
        Me.TabItem3.AttachedControl = Me.TabControlPanel3
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "  سایر"
        Me.TabItem3.Visible = False
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.GroupPanel2)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(778, 80)
        '
        '
        '
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 1
        Me.TabControlPanel2.TabItem = Me.TabItem2
        '
        'GroupPanel2
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.LabelX20)
        Me.GroupPanel2.Controls.Add(Me.t23)
        Me.GroupPanel2.Controls.Add(Me.LabelX19)
        Me.GroupPanel2.Controls.Add(Me.t22)
        Me.GroupPanel2.Controls.Add(Me.LabelX17)
        Me.GroupPanel2.Controls.Add(Me.t24)
        Me.GroupPanel2.Controls.Add(Me.t21)
        Me.GroupPanel2.Controls.Add(Me.LabelX10)
        Me.GroupPanel2.Controls.Add(Me.TextBox22)
        Me.GroupPanel2.Controls.Add(Me.ButtonX6)
        Me.GroupPanel2.Controls.Add(Me.t4)
        Me.GroupPanel2.Controls.Add(Me.t3)
        Me.GroupPanel2.Controls.Add(Me.t1)
        Me.GroupPanel2.Controls.Add(Me.t2)
        Me.GroupPanel2.Controls.Add(Me.LabelX18)
        Me.GroupPanel2.Controls.Add(Me.LabelX9)
        Me.GroupPanel2.Controls.Add(Me.t15)
        Me.GroupPanel2.Controls.Add(Me.LabelX5)
        Me.GroupPanel2.Controls.Add(Me.LabelX6)
        Me.GroupPanel2.Controls.Add(Me.LabelX8)
        Me.GroupPanel2.Location = New System.Drawing.Point(6, 6)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(767, 69)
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
        Me.GroupPanel2.TabIndex = 9
        '
        'LabelX20
        '
        Me.LabelX20.AutoSize = True
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.Location = New System.Drawing.Point(343, 95)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(33, 15)
        Me.LabelX20.TabIndex = 131
        Me.LabelX20.Text = "تقسیط"
        '
        't23
        '
        Me.t23.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t23.Border.Class = "TextBoxBorder"
        Me.t23.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t23.Location = New System.Drawing.Point(202, 90)
        Me.t23.MaxLength = 15
        Me.t23.Name = "t23"
        Me.t23.Size = New System.Drawing.Size(135, 20)
        Me.t23.TabIndex = 130
        '
        'LabelX19
        '
        Me.LabelX19.AutoSize = True
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.Location = New System.Drawing.Point(518, 95)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(45, 15)
        Me.LabelX19.TabIndex = 128
        Me.LabelX19.Text = "کل بدهی"
        '
        't22
        '
        Me.t22.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t22.Border.Class = "TextBoxBorder"
        Me.t22.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t22.Location = New System.Drawing.Point(381, 90)
        Me.t22.MaxLength = 15
        Me.t22.Name = "t22"
        Me.t22.Size = New System.Drawing.Size(136, 20)
        Me.t22.TabIndex = 129
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.Location = New System.Drawing.Point(148, 95)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(48, 15)
        Me.LabelX17.TabIndex = 126
        Me.LabelX17.Text = "تاریخ فیش"
        '
        't24
        '
        Me.t24.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t24.Border.Class = "TextBoxBorder"
        Me.t24.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t24.Location = New System.Drawing.Point(9, 90)
        Me.t24.MaxLength = 10
        Me.t24.Name = "t24"
        Me.t24.Size = New System.Drawing.Size(135, 20)
        Me.t24.TabIndex = 127
        '
        't21
        '
        Me.t21.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t21.Border.Class = "TextBoxBorder"
        Me.t21.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t21.Location = New System.Drawing.Point(7, 67)
        Me.t21.MaxLength = 50
        Me.t21.Name = "t21"
        Me.t21.Size = New System.Drawing.Size(168, 20)
        Me.t21.TabIndex = 124
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.Location = New System.Drawing.Point(406, 68)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(28, 15)
        Me.LabelX10.TabIndex = 125
        Me.LabelX10.Text = "پرونده"
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBox22.Enabled = False
        Me.TextBox22.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(605, 84)
        Me.TextBox22.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox22.MaxLength = 6
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(33, 26)
        Me.TextBox22.TabIndex = 123
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox22.Visible = False
        '
        'ButtonX6
        '
        Me.ButtonX6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX6.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX6.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX6.Image = CType(resources.GetObject("ButtonX6.Image"), System.Drawing.Image)
        Me.ButtonX6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonX6.Location = New System.Drawing.Point(15, 3)
        Me.ButtonX6.Name = "ButtonX6"
        Me.ButtonX6.Size = New System.Drawing.Size(22, 22)
        Me.ButtonX6.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ButtonX6.TabIndex = 48
        '
        't4
        '
        Me.t4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t4.Border.Class = "TextBoxBorder"
        Me.t4.Enabled = False
        Me.t4.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t4.Location = New System.Drawing.Point(38, 5)
        Me.t4.MaxLength = 100
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(87, 20)
        Me.t4.TabIndex = 47
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t3.Location = New System.Drawing.Point(224, 66)
        Me.t3.MaxLength = 50
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(176, 20)
        Me.t3.TabIndex = 66
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t1.Location = New System.Drawing.Point(610, 6)
        Me.t1.MaxLength = 9
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(90, 20)
        Me.t1.TabIndex = 9
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t2.Location = New System.Drawing.Point(325, 5)
        Me.t2.MaxLength = 10
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(90, 20)
        Me.t2.TabIndex = 11
        '
        'LabelX18
        '
        Me.LabelX18.AutoSize = True
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.Location = New System.Drawing.Point(181, 68)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(23, 15)
        Me.LabelX18.TabIndex = 67
        Me.LabelX18.Text = "پلاک"
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.Location = New System.Drawing.Point(131, 5)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(72, 15)
        Me.LabelX9.TabIndex = 46
        Me.LabelX9.Text = "سند حسابداری"
        '
        't15
        '
        Me.t15.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t15.Border.Class = "TextBoxBorder"
        Me.t15.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t15.Location = New System.Drawing.Point(18, 31)
        Me.t15.MaxLength = 300
        Me.t15.Name = "t15"
        Me.t15.Size = New System.Drawing.Size(682, 20)
        Me.t15.TabIndex = 13
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.Location = New System.Drawing.Point(713, 36)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(32, 15)
        Me.LabelX5.TabIndex = 12
        Me.LabelX5.Text = "شـــرح"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.Location = New System.Drawing.Point(421, 6)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(23, 15)
        Me.LabelX6.TabIndex = 10
        Me.LabelX6.Text = "تاریخ"
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.Location = New System.Drawing.Point(714, 7)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(31, 15)
        Me.LabelX8.TabIndex = 8
        Me.LabelX8.Text = "شماره"
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "مشخصات"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.t16)
        Me.GroupBox3.Controls.Add(Me.LabelX3)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 571)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(188, 82)
        Me.GroupBox3.TabIndex = 57
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "جمع"
        '
        't16
        '
        Me.t16.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t16.Border.Class = "TextBoxBorder"
        Me.t16.Enabled = False
        Me.t16.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t16.Location = New System.Drawing.Point(5, 33)
        Me.t16.MaxLength = 100
        Me.t16.Name = "t16"
        Me.t16.Size = New System.Drawing.Size(142, 20)
        Me.t16.TabIndex = 67
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.Location = New System.Drawing.Point(151, 32)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(24, 15)
        Me.LabelX3.TabIndex = 60
        Me.LabelX3.Text = "فیش"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ListBox5)
        Me.GroupBox2.Controls.Add(Me.LabelX7)
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.Controls.Add(Me.LabelX1)
        Me.GroupBox2.Location = New System.Drawing.Point(201, 571)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(584, 82)
        Me.GroupBox2.TabIndex = 56
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "حساب"
        '
        'ListBox5
        '
        Me.ListBox5.BackColor = System.Drawing.Color.PowderBlue
        '
        '
        '
        Me.ListBox5.Border.Class = "TextBoxBorder"
        Me.ListBox5.Location = New System.Drawing.Point(6, 12)
        Me.ListBox5.Multiline = True
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(230, 64)
        Me.ListBox5.TabIndex = 60
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(245, 32)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(25, 15)
        Me.LabelX7.TabIndex = 65
        Me.LabelX7.Text = "درآمد"
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.PowderBlue
        '
        '
        '
        Me.ListBox1.Border.Class = "TextBoxBorder"
        Me.ListBox1.Location = New System.Drawing.Point(281, 12)
        Me.ListBox1.Multiline = True
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(230, 64)
        Me.ListBox1.TabIndex = 58
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(516, 32)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(22, 15)
        Me.LabelX1.TabIndex = 58
        Me.LabelX1.Text = "بانک"
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.SaveToolStripButton, Me.ToolStripButton3, Me.ToolStripButton1, Me.NewToolStripButton, Me.PrintToolStripButton, Me.ToolStripButton4, Me.BindingNavigatorSeparator1, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton8, Me.ToolStripButton7, Me.ToolStripSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(793, 25)
        Me.BindingNavigator1.TabIndex = 6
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
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "برگشت ثبت - F8"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "&حذف - F5"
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
        Me.PrintToolStripButton.Text = "& چاپ1 - F7"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "&چاپ2 - F6"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "&آخرین"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "&بعدی"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "&قبلی"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "&اولین"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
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
        'TabControl1
        '
        Me.TabControl1.BackColor = System.Drawing.Color.Transparent
        Me.TabControl1.CanReorderTabs = True
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Location = New System.Drawing.Point(7, 135)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(778, 429)
        Me.TabControl1.TabIndex = 3
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TabItem1)
        Me.TabControl1.Text = "TabControl1"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.DataGridView1)
        Me.TabControlPanel1.Controls.Add(Me.LabelX4)
        Me.TabControlPanel1.Controls.Add(Me.ListBox4)
        Me.TabControlPanel1.Controls.Add(Me.DataGridView2)
        Me.TabControlPanel1.Controls.Add(Me.LabelX2)
        Me.TabControlPanel1.Controls.Add(Me.ListBox2)
        Me.TabControlPanel1.Controls.Add(Me.ListBox3)
        Me.TabControlPanel1.Controls.Add(Me.t17)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(778, 403)
        '
        '
        '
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
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Column10, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.Column7, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.Column9, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19, Me.Column20, Me.Column21, Me.Column22, Me.Column23, Me.Column24, Me.Column25, Me.Column26, Me.Column27, Me.Column28, Me.Column29, Me.Column30, Me.Column31, Me.Column32, Me.Column34, Me.Column35, Me.Column36, Me.Column37, Me.Column38, Me.Column39})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.SystemColors.AppWorkspace
        Me.DataGridView1.Location = New System.Drawing.Point(5, 18)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.Padding = New System.Windows.Forms.Padding(1)
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridView1.ShowCellToolTips = False
        Me.DataGridView1.Size = New System.Drawing.Size(768, 378)
        Me.DataGridView1.TabIndex = 15
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.ToolStripMenuItem8, Me.ToolStripSeparator2, Me.ToolStripMenuItem1, Me.ToolStripMenuItem9, Me.دفتردرآمدفیشToolStripMenuItem, Me.ToolStripSeparator6, Me.ToolStripMenuItem2, Me.ToolStripMenuItem, Me.ToolStripSeparator4, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripSeparator3, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripSeparator8, Me.تعریفحسابToolStripMenuItem, Me.تعریفحسابوابستهToolStripMenuItem, Me.تعریفبانکToolStripMenuItem, Me.ToolStripSeparator5, Me.تغییراتتاریختوافقشدهToolStripMenuItem, Me.مروردرآمدToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(227, 392)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem5.Text = "ایجاد سطر"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem8.Text = "حذف سطر"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(223, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem1.Text = "دفتر حساب دریافت کننده - نقد"
        Me.ToolStripMenuItem1.Visible = False
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem9.Text = "دفتر درآمد - نقد"
        Me.ToolStripMenuItem9.Visible = False
        '
        'دفتردرآمدفیشToolStripMenuItem
        '
        Me.دفتردرآمدفیشToolStripMenuItem.Name = "دفتردرآمدفیشToolStripMenuItem"
        Me.دفتردرآمدفیشToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.دفتردرآمدفیشToolStripMenuItem.Text = "دفتر درآمد - فیش"
        Me.دفتردرآمدفیشToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(223, 6)
        Me.ToolStripSeparator6.Visible = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem2.Text = "دفتر وابسته دریافت کننده - نقد"
        Me.ToolStripMenuItem2.Visible = False
        '
        'ToolStripMenuItem
        '
        Me.ToolStripMenuItem.Name = "ToolStripMenuItem"
        Me.ToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem.Text = "دفتر وابسته درآمد - نقد"
        Me.ToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(223, 6)
        Me.ToolStripSeparator4.Visible = False
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem3.Text = "دفتر حساب بانک"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem4.Text = "دفتر حساب درآمد"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(223, 6)
        Me.ToolStripSeparator3.Visible = False
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem6.Text = "دفتر وابسته حساب انتظامی"
        Me.ToolStripMenuItem6.Visible = False
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem7.Text = "دفتر وابسته  طرف انتظامی"
        Me.ToolStripMenuItem7.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(223, 6)
        Me.ToolStripSeparator8.Visible = False
        '
        'تعریفحسابToolStripMenuItem
        '
        Me.تعریفحسابToolStripMenuItem.Name = "تعریفحسابToolStripMenuItem"
        Me.تعریفحسابToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.تعریفحسابToolStripMenuItem.Text = "تعریف حساب"
        '
        'تعریفحسابوابستهToolStripMenuItem
        '
        Me.تعریفحسابوابستهToolStripMenuItem.Name = "تعریفحسابوابستهToolStripMenuItem"
        Me.تعریفحسابوابستهToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.تعریفحسابوابستهToolStripMenuItem.Text = "تعریف حساب وابسته"
        Me.تعریفحسابوابستهToolStripMenuItem.Visible = False
        '
        'تعریفبانکToolStripMenuItem
        '
        Me.تعریفبانکToolStripMenuItem.Name = "تعریفبانکToolStripMenuItem"
        Me.تعریفبانکToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.تعریفبانکToolStripMenuItem.Text = "تعریف بانک"
        Me.تعریفبانکToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(223, 6)
        '
        'تغییراتتاریختوافقشدهToolStripMenuItem
        '
        Me.تغییراتتاریختوافقشدهToolStripMenuItem.Name = "تغییراتتاریختوافقشدهToolStripMenuItem"
        Me.تغییراتتاریختوافقشدهToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.تغییراتتاریختوافقشدهToolStripMenuItem.Text = "تغییرات تاریخ توافق شده"
        Me.تغییراتتاریختوافقشدهToolStripMenuItem.Visible = False
        '
        'مروردرآمدToolStripMenuItem
        '
        Me.مروردرآمدToolStripMenuItem.Name = "مروردرآمدToolStripMenuItem"
        Me.مروردرآمدToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.مروردرآمدToolStripMenuItem.Text = "مرور درآمد"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.Location = New System.Drawing.Point(208, 323)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(50, 15)
        Me.LabelX4.TabIndex = 61
        Me.LabelX4.Text = "نقد و فیش"
        '
        'ListBox4
        '
        Me.ListBox4.BackColor = System.Drawing.Color.PowderBlue
        '
        '
        '
        Me.ListBox4.Border.Class = "TextBoxBorder"
        Me.ListBox4.Location = New System.Drawing.Point(480, 243)
        Me.ListBox4.Multiline = True
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(147, 28)
        Me.ListBox4.TabIndex = 62
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn58, Me.Column11, Me.DataGridViewTextBoxColumn59, Me.DataGridViewTextBoxColumn61, Me.Column1, Me.Column2, Me.Column3, Me.Column5, Me.Column4, Me.Column6, Me.Column8, Me.Column33})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.GridColor = System.Drawing.SystemColors.AppWorkspace
        Me.DataGridView2.Location = New System.Drawing.Point(5, -1)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView2.RowHeadersVisible = False
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(1)
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.ShowCellToolTips = False
        Me.DataGridView2.Size = New System.Drawing.Size(768, 124)
        Me.DataGridView2.TabIndex = 14
        '
        'DataGridViewTextBoxColumn58
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn58.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn58.HeaderText = ""
        Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        Me.DataGridViewTextBoxColumn58.ReadOnly = True
        Me.DataGridViewTextBoxColumn58.Width = 30
        '
        'Column11
        '
        Me.Column11.HeaderText = "نوع"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Visible = False
        Me.Column11.Width = 70
        '
        'DataGridViewTextBoxColumn59
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn59.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn59.HeaderText = "مبلغ"
        Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        Me.DataGridViewTextBoxColumn59.ReadOnly = True
        Me.DataGridViewTextBoxColumn59.Width = 120
        '
        'DataGridViewTextBoxColumn61
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn61.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn61.HeaderText = "شماره"
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        Me.DataGridViewTextBoxColumn61.ReadOnly = True
        Me.DataGridViewTextBoxColumn61.Width = 120
        '
        'Column1
        '
        Me.Column1.HeaderText = "تاریخ"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 75
        '
        'Column2
        '
        Me.Column2.HeaderText = "شماره"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "نام بانک"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        Me.Column3.Width = 120
        '
        'Column5
        '
        Me.Column5.HeaderText = "حساب"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "حساب"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.HeaderText = "طرف انتظامی"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        Me.Column6.Width = 150
        '
        'Column8
        '
        Me.Column8.HeaderText = "شماره"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Visible = False
        '
        'Column33
        '
        Me.Column33.HeaderText = "واریز کننده"
        Me.Column33.Name = "Column33"
        Me.Column33.ReadOnly = True
        Me.Column33.Width = 200
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(892, 314)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(22, 15)
        Me.LabelX2.TabIndex = 59
        Me.LabelX2.Text = "بانک"
        Me.LabelX2.Visible = False
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.Color.PowderBlue
        '
        '
        '
        Me.ListBox2.Border.Class = "TextBoxBorder"
        Me.ListBox2.Location = New System.Drawing.Point(480, 208)
        Me.ListBox2.Multiline = True
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(147, 30)
        Me.ListBox2.TabIndex = 59
        '
        'ListBox3
        '
        Me.ListBox3.BackColor = System.Drawing.Color.PowderBlue
        '
        '
        '
        Me.ListBox3.Border.Class = "TextBoxBorder"
        Me.ListBox3.Location = New System.Drawing.Point(335, 244)
        Me.ListBox3.Multiline = True
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(339, 30)
        Me.ListBox3.TabIndex = 61
        Me.ListBox3.Visible = False
        '
        't17
        '
        Me.t17.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t17.Border.Class = "TextBoxBorder"
        Me.t17.Enabled = False
        Me.t17.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t17.Location = New System.Drawing.Point(81, 322)
        Me.t17.MaxLength = 100
        Me.t17.Name = "t17"
        Me.t17.Size = New System.Drawing.Size(124, 20)
        Me.t17.TabIndex = 68
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "فیش"
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.DocumentName = "                                                                                          درآمد"
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn1.HeaderText = "ردیف"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 30
        '
        'Column10
        '
        Me.Column10.HeaderText = "فیش"
        Me.Column10.Items.AddRange(New Object() {"عادی", "تضمینی"})
        Me.Column10.Name = "Column10"
        Me.Column10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column10.Visible = False
        Me.Column10.Width = 70
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = "0"
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn2.HeaderText = "فیش"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 12
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 120
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn3.HeaderText = "فیش"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 15
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 120
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "فیش"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 8
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 75
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "حساب جاری"
        Me.DataGridViewTextBoxColumn5.MaxInputLength = 20
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "و شعبه"
        Me.DataGridViewTextBoxColumn6.MaxInputLength = 3
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 120
        '
        'Column7
        '
        Me.Column7.HeaderText = "درآمد"
        Me.Column7.MaxInputLength = 12
        Me.Column7.Name = "Column7"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "بانک"
        Me.DataGridViewTextBoxColumn7.MaxInputLength = 12
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "وابسته"
        Me.DataGridViewTextBoxColumn8.MaxInputLength = 9
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        Me.DataGridViewTextBoxColumn8.Width = 50
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "حساب"
        Me.DataGridViewTextBoxColumn9.MaxInputLength = 12
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "وابسته"
        Me.DataGridViewTextBoxColumn10.MaxInputLength = 9
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        Me.DataGridViewTextBoxColumn10.Width = 50
        '
        'Column9
        '
        Me.Column9.HeaderText = "پلاک"
        Me.Column9.MaxInputLength = 12
        Me.Column9.Name = "Column9"
        Me.Column9.Visible = False
        '
        'Column12
        '
        Me.Column12.HeaderText = "code_g_daramad_r"
        Me.Column12.Name = "Column12"
        Me.Column12.Visible = False
        '
        'Column13
        '
        Me.Column13.HeaderText = "code_k_daramad_r"
        Me.Column13.Name = "Column13"
        Me.Column13.Visible = False
        '
        'Column14
        '
        Me.Column14.HeaderText = "code_m_daramad_r"
        Me.Column14.Name = "Column14"
        Me.Column14.Visible = False
        '
        'Column15
        '
        Me.Column15.HeaderText = "code_t_daramad_r"
        Me.Column15.Name = "Column15"
        Me.Column15.Visible = False
        '
        'Column16
        '
        Me.Column16.HeaderText = "code_t2_daramad_r"
        Me.Column16.Name = "Column16"
        Me.Column16.Visible = False
        '
        'Column17
        '
        Me.Column17.HeaderText = "code_g_h_a"
        Me.Column17.Name = "Column17"
        Me.Column17.Visible = False
        '
        'Column18
        '
        Me.Column18.HeaderText = "code_k_h_a"
        Me.Column18.Name = "Column18"
        Me.Column18.Visible = False
        '
        'Column19
        '
        Me.Column19.HeaderText = "code_m_h_a"
        Me.Column19.Name = "Column19"
        Me.Column19.Visible = False
        '
        'Column20
        '
        Me.Column20.HeaderText = "code_t_h_a"
        Me.Column20.Name = "Column20"
        Me.Column20.Visible = False
        '
        'Column21
        '
        Me.Column21.HeaderText = "code_t2_h_a"
        Me.Column21.Name = "Column21"
        Me.Column21.Visible = False
        '
        'Column22
        '
        Me.Column22.HeaderText = "code_gv_h_a"
        Me.Column22.Name = "Column22"
        Me.Column22.Visible = False
        '
        'Column23
        '
        Me.Column23.HeaderText = "code_zv_h_a"
        Me.Column23.Name = "Column23"
        Me.Column23.Visible = False
        '
        'Column24
        '
        Me.Column24.HeaderText = "code_g_t_a"
        Me.Column24.Name = "Column24"
        Me.Column24.Visible = False
        '
        'Column25
        '
        Me.Column25.HeaderText = "code_k_t_a"
        Me.Column25.Name = "Column25"
        Me.Column25.Visible = False
        '
        'Column26
        '
        Me.Column26.HeaderText = "code_m_t_a"
        Me.Column26.Name = "Column26"
        Me.Column26.Visible = False
        '
        'Column27
        '
        Me.Column27.HeaderText = "code_t_t_a"
        Me.Column27.Name = "Column27"
        Me.Column27.Visible = False
        '
        'Column28
        '
        Me.Column28.HeaderText = "code_t2_t_a"
        Me.Column28.Name = "Column28"
        Me.Column28.Visible = False
        '
        'Column29
        '
        Me.Column29.HeaderText = "code_gv_t_a"
        Me.Column29.Name = "Column29"
        Me.Column29.Visible = False
        '
        'Column30
        '
        Me.Column30.HeaderText = "code_zv_t_a"
        Me.Column30.Name = "Column30"
        Me.Column30.Visible = False
        '
        'Column31
        '
        Me.Column31.HeaderText = "code_bank_shobe"
        Me.Column31.Name = "Column31"
        Me.Column31.Visible = False
        '
        'Column32
        '
        Me.Column32.HeaderText = "id"
        Me.Column32.Name = "Column32"
        Me.Column32.Visible = False
        '
        'Column34
        '
        Me.Column34.HeaderText = "فیش"
        Me.Column34.MaxInputLength = 100
        Me.Column34.Name = "Column34"
        Me.Column34.Width = 200
        '
        'Column35
        '
        Me.Column35.HeaderText = "null"
        Me.Column35.Name = "Column35"
        Me.Column35.Visible = False
        '
        'Column36
        '
        Me.Column36.HeaderText = "Column36"
        Me.Column36.Name = "Column36"
        Me.Column36.Visible = False
        '
        'Column37
        '
        Me.Column37.HeaderText = "Column37"
        Me.Column37.Name = "Column37"
        Me.Column37.Visible = False
        '
        'Column38
        '
        Me.Column38.HeaderText = "Column38"
        Me.Column38.Name = "Column38"
        Me.Column38.Visible = False
        '
        'Column39
        '
        Me.Column39.HeaderText = "Column39"
        Me.Column39.Name = "Column39"
        Me.Column39.Visible = False
        '
        'Form_Kh_Daramad1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(793, 661)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(801, 695)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(801, 695)
        Me.Name = "Form_Kh_Daramad1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "درآمد"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.Tab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab2.ResumeLayout(False)
        Me.TabControlPanel3.ResumeLayout(False)
        Me.TabControlPanel3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.TabControlPanel2.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        Me.TabControlPanel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
