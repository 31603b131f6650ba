Partial Class D_Frm_Av_Vam_Fardi
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(D_Frm_Av_Vam_Fardi))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl2 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel()
        Me.tt6 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.tt5 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.tt1 = New fensaro.TextboxX_fensaroAll()
        Me.tt4 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.tt3 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.tt2 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.ComboBox2 = New combobox_fensaro.combobox_fensaro()
        Me.GridEX1 = New Janus.Windows.GridEX.GridEX()
        Me.GroupPanel5 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.tt15 = New fensaro.TextboxX_fensaroAll()
        Me.tt12 = New fensaro.TextboxX_fensaroAll()
        Me.tt11 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.ButtonX5 = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.tt10 = New fensaro.TextboxX_fensaroAll()
        Me.C2 = New combobox_fensaro.combobox_fensaro()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.t10 = New fensaro.TextboxX_fensaroAll()
        Me.t9 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.c1 = New combobox_fensaro.combobox_fensaro()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.t8 = New fensaro.TextboxX_fensaroAll()
        Me.t7 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.t6 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.t5 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.t2 = New fensaro.TextboxX_fensaroAll()
        Me.ch1 = New CheckBx.CheckBx()
        Me.t4 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.t1 = New fensaro.TextboxX_fensaroAll()
        Me.t3 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.TextboxX_fensaroAll3 = New fensaro.TextboxX_fensaroAll()
        Me.TextboxX_fensaroAll6 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX40 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX43 = New DevComponents.DotNetBar.LabelX()
        Me.TextBoxX19 = New fensaro.TextboxX_fensaroAll()
        Me.TextboxX_fensaroAll7 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX44 = New DevComponents.DotNetBar.LabelX()
        Me.TextboxX_fensaroAll8 = New fensaro.TextboxX_fensaroAll()
        Me.TextboxX_fensaroAll10 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX45 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX46 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.TextBoxX12 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.ComboBox4 = New combobox_fensaro.combobox_fensaro()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.TextboxX_fensaroAll2 = New fensaro.TextboxX_fensaroAll()
        Me.TextBoxX56 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX60 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX58 = New DevComponents.DotNetBar.LabelX()
        Me.TextBoxX22 = New fensaro.TextboxX_fensaroAll()
        Me.ComboBox15 = New combobox_fensaro.combobox_fensaro()
        Me.LabelX32 = New DevComponents.DotNetBar.LabelX()
        Me.TextBoxX54 = New fensaro.TextboxX_fensaroAll()
        Me.TextBoxX27 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX57 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX62 = New DevComponents.DotNetBar.LabelX()
        Me.TextBoxX53 = New fensaro.TextboxX_fensaroAll()
        Me.TextBoxX58 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX70 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX59 = New DevComponents.DotNetBar.LabelX()
        Me.TextBoxX55 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX67 = New DevComponents.DotNetBar.LabelX()
        Me.ComboBox13 = New combobox_fensaro.combobox_fensaro()
        Me.LabelX55 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX69 = New DevComponents.DotNetBar.LabelX()
        Me.TextBoxX52 = New fensaro.TextboxX_fensaroAll()
        Me.TextBoxX30 = New fensaro.TextboxX_fensaroAll()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextBoxX31 = New fensaro.TextboxX_fensaroAll()
        Me.LabelX36 = New DevComponents.DotNetBar.LabelX()
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.DeleteToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.EditToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.newToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.FilterToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.تعریفکسوراتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.احکامپرسنلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.اطلاعاتپرسنلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabControlPanel3.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel2.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.GroupPanel6.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl2
        '
        Me.TabControl2.BackColor = System.Drawing.Color.Transparent
        Me.TabControl2.CanReorderTabs = False
        Me.TabControl2.Controls.Add(Me.TabControlPanel2)
        Me.TabControl2.Controls.Add(Me.TabControlPanel3)
        Me.TabControl2.Controls.Add(Me.TabControlPanel1)
        Me.TabControl2.Location = New System.Drawing.Point(7, 28)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl2.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.TabControl2.SelectedTabIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(687, 600)
        Me.TabControl2.TabIndex = 163
        Me.TabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl2.Tabs.Add(Me.TabItem2)
        Me.TabControl2.Tabs.Add(Me.TabItem3)
        Me.TabControl2.Tabs.Add(Me.TabItem1)
        Me.TabControl2.Text = "TabControl2"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.tt6)
        Me.TabControlPanel3.Controls.Add(Me.LabelX19)
        Me.TabControlPanel3.Controls.Add(Me.tt5)
        Me.TabControlPanel3.Controls.Add(Me.LabelX17)
        Me.TabControlPanel3.Controls.Add(Me.tt1)
        Me.TabControlPanel3.Controls.Add(Me.tt4)
        Me.TabControlPanel3.Controls.Add(Me.LabelX11)
        Me.TabControlPanel3.Controls.Add(Me.tt3)
        Me.TabControlPanel3.Controls.Add(Me.LabelX8)
        Me.TabControlPanel3.Controls.Add(Me.tt2)
        Me.TabControlPanel3.Controls.Add(Me.LabelX10)
        Me.TabControlPanel3.Controls.Add(Me.DataGridView3)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(687, 574)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 4
        Me.TabControlPanel3.TabItem = Me.TabItem3
        '
        'tt6
        '
        Me.tt6.BackColor = System.Drawing.Color.White
        Me.tt6.Border.Class = "TextBoxBorder"
        Me.tt6.Location = New System.Drawing.Point(5, 521)
        Me.tt6.MaxLength = 15
        Me.tt6.Name = "tt6"
        Me.tt6.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.tt6.ReadOnly = True
        Me.tt6.ShortcutsEnabled = False
        Me.tt6.Size = New System.Drawing.Size(148, 20)
        Me.tt6.TabIndex = 277
        Me.tt6.TypeAll = fensaro.TypeAll.Pol
        '
        'LabelX19
        '
        Me.LabelX19.AutoSize = True
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.Location = New System.Drawing.Point(171, 523)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(33, 15)
        Me.LabelX19.TabIndex = 276
        Me.LabelX19.Text = "اختلاف"
        '
        'tt5
        '
        Me.tt5.BackColor = System.Drawing.Color.White
        Me.tt5.Border.Class = "TextBoxBorder"
        Me.tt5.Location = New System.Drawing.Point(218, 521)
        Me.tt5.MaxLength = 15
        Me.tt5.Name = "tt5"
        Me.tt5.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.tt5.ReadOnly = True
        Me.tt5.ShortcutsEnabled = False
        Me.tt5.Size = New System.Drawing.Size(148, 20)
        Me.tt5.TabIndex = 275
        Me.tt5.TypeAll = fensaro.TypeAll.Pol
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.Location = New System.Drawing.Point(373, 523)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(116, 15)
        Me.LabelX17.TabIndex = 274
        Me.LabelX17.Text = "مبلغ قابل پرداخت در فیش"
        '
        'tt1
        '
        Me.tt1.BackColor = System.Drawing.Color.White
        Me.tt1.Border.Class = "TextBoxBorder"
        Me.tt1.Location = New System.Drawing.Point(4, 0)
        Me.tt1.MaxLength = 6
        Me.tt1.Name = "tt1"
        Me.tt1.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.tt1.ReadOnly = True
        Me.tt1.ShortcutsEnabled = False
        Me.tt1.Size = New System.Drawing.Size(678, 20)
        Me.tt1.TabIndex = 273
        Me.tt1.TypeAll = fensaro.TypeAll.Adad
        '
        'tt4
        '
        Me.tt4.BackColor = System.Drawing.Color.White
        Me.tt4.Border.Class = "TextBoxBorder"
        Me.tt4.Location = New System.Drawing.Point(5, 547)
        Me.tt4.MaxLength = 15
        Me.tt4.Name = "tt4"
        Me.tt4.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.tt4.ReadOnly = True
        Me.tt4.ShortcutsEnabled = False
        Me.tt4.Size = New System.Drawing.Size(148, 20)
        Me.tt4.TabIndex = 272
        Me.tt4.TypeAll = fensaro.TypeAll.Pol
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.Location = New System.Drawing.Point(157, 549)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(47, 15)
        Me.LabelX11.TabIndex = 271
        Me.LabelX11.Text = "مبلغ مانده"
        '
        'tt3
        '
        Me.tt3.BackColor = System.Drawing.Color.White
        Me.tt3.Border.Class = "TextBoxBorder"
        Me.tt3.Location = New System.Drawing.Point(218, 545)
        Me.tt3.MaxLength = 15
        Me.tt3.Name = "tt3"
        Me.tt3.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.tt3.ReadOnly = True
        Me.tt3.ShortcutsEnabled = False
        Me.tt3.Size = New System.Drawing.Size(148, 20)
        Me.tt3.TabIndex = 270
        Me.tt3.TypeAll = fensaro.TypeAll.Pol
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.Location = New System.Drawing.Point(371, 547)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(62, 15)
        Me.LabelX8.TabIndex = 269
        Me.LabelX8.Text = "جمع پرداختی"
        '
        'tt2
        '
        Me.tt2.BackColor = System.Drawing.Color.White
        Me.tt2.Border.Class = "TextBoxBorder"
        Me.tt2.Location = New System.Drawing.Point(497, 521)
        Me.tt2.MaxLength = 15
        Me.tt2.Name = "tt2"
        Me.tt2.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.tt2.ReadOnly = True
        Me.tt2.ShortcutsEnabled = False
        Me.tt2.Size = New System.Drawing.Size(138, 20)
        Me.tt2.TabIndex = 268
        Me.tt2.TypeAll = fensaro.TypeAll.Pol
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.Location = New System.Drawing.Point(641, 522)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(38, 15)
        Me.LabelX10.TabIndex = 267
        Me.LabelX10.Text = "مبلغ وام"
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn11, Me.Column1, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn16, Me.Column2})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView3.EnableHeadersVisualStyles = False
        Me.DataGridView3.Location = New System.Drawing.Point(5, 26)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView3.RowHeadersVisible = False
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.Padding = New System.Windows.Forms.Padding(1)
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView3.Size = New System.Drawing.Size(677, 488)
        Me.DataGridView3.TabIndex = 265
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn8.HeaderText = "سال"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 70
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn9.HeaderText = "ماه پرداخت"
        Me.DataGridViewTextBoxColumn9.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.Format = "N0"
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn11.HeaderText = "مبلغ قسط"
        Me.DataGridViewTextBoxColumn11.MaxInputLength = 3
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 150
        '
        'Column1
        '
        DataGridViewCellStyle20.Format = "N0"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle20
        Me.Column1.HeaderText = "مبلغ قابل پرداخت در فیش"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 150
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn12.HeaderText = "وضعیت"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 120
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.Format = "N0"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn16.HeaderText = "مبلغ مانده"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Visible = False
        Me.DataGridViewTextBoxColumn16.Width = 125
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'TabItem3
        '
        Me.TabItem3.AttachedControl = Me.TabControlPanel3
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "کسر قسط وام"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.LabelX7)
        Me.TabControlPanel2.Controls.Add(Me.ComboBox2)
        Me.TabControlPanel2.Controls.Add(Me.GridEX1)
        Me.TabControlPanel2.Controls.Add(Me.GroupPanel5)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(687, 574)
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
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(131, 347)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(55, 15)
        Me.LabelX7.TabIndex = 215
        Me.LabelX7.Text = "نحوه نمایش"
        Me.LabelX7.Visible = False
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.Color.White
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"وامهای با مانده", "وامهای بدون مانده", "کلیه وامها"})
        Me.ComboBox2.Location = New System.Drawing.Point(8, 345)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox2.TabIndex = 214
        Me.ComboBox2.Visible = False
        '
        'GridEX1
        '
        Me.GridEX1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEX1.AlternatingColors = True
        Me.GridEX1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridEX1.BackColor = System.Drawing.Color.WhiteSmoke
        GridEXLayout1.LayoutString = resources.GetString("GridEX1_DesignTimeLayout.LayoutString")
        Me.GridEX1.DesignTimeLayout = GridEXLayout1
        Me.GridEX1.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.GridEX1.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.GridEX1.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.GridEX1.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GridEX1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX1.GroupByBoxVisible = False
        Me.GridEX1.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.GridEX1.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX1.Location = New System.Drawing.Point(8, 1)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GridEX1.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX1.ScrollBarWidth = 17
        Me.GridEX1.Size = New System.Drawing.Size(676, 365)
        Me.GridEX1.TabIndex = 253
        Me.GridEX1.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
        Me.GridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'GroupPanel5
        '
        Me.GroupPanel5.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel5.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel5.Controls.Add(Me.tt15)
        Me.GroupPanel5.Controls.Add(Me.tt12)
        Me.GroupPanel5.Controls.Add(Me.tt11)
        Me.GroupPanel5.Controls.Add(Me.LabelX26)
        Me.GroupPanel5.Controls.Add(Me.LabelX23)
        Me.GroupPanel5.Controls.Add(Me.LabelX24)
        Me.GroupPanel5.Controls.Add(Me.ButtonX5)
        Me.GroupPanel5.Controls.Add(Me.LabelX22)
        Me.GroupPanel5.Controls.Add(Me.tt10)
        Me.GroupPanel5.Controls.Add(Me.C2)
        Me.GroupPanel5.Controls.Add(Me.LabelX6)
        Me.GroupPanel5.Controls.Add(Me.t10)
        Me.GroupPanel5.Controls.Add(Me.t9)
        Me.GroupPanel5.Controls.Add(Me.LabelX1)
        Me.GroupPanel5.Controls.Add(Me.LabelX5)
        Me.GroupPanel5.Controls.Add(Me.GroupBox2)
        Me.GroupPanel5.Controls.Add(Me.t7)
        Me.GroupPanel5.Controls.Add(Me.LabelX16)
        Me.GroupPanel5.Controls.Add(Me.t6)
        Me.GroupPanel5.Controls.Add(Me.LabelX15)
        Me.GroupPanel5.Controls.Add(Me.t5)
        Me.GroupPanel5.Controls.Add(Me.LabelX4)
        Me.GroupPanel5.Controls.Add(Me.LabelX2)
        Me.GroupPanel5.Controls.Add(Me.t2)
        Me.GroupPanel5.Controls.Add(Me.ch1)
        Me.GroupPanel5.Controls.Add(Me.t4)
        Me.GroupPanel5.Controls.Add(Me.LabelX12)
        Me.GroupPanel5.Controls.Add(Me.t1)
        Me.GroupPanel5.Controls.Add(Me.t3)
        Me.GroupPanel5.Controls.Add(Me.LabelX13)
        Me.GroupPanel5.Controls.Add(Me.LabelX14)
        Me.GroupPanel5.Location = New System.Drawing.Point(5, 369)
        Me.GroupPanel5.Name = "GroupPanel5"
        Me.GroupPanel5.Size = New System.Drawing.Size(679, 192)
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
        Me.GroupPanel5.TabIndex = 250
        '
        'tt15
        '
        Me.tt15.BackColor = System.Drawing.Color.White
        Me.tt15.Border.Class = "TextBoxBorder"
        Me.tt15.Location = New System.Drawing.Point(9, 87)
        Me.tt15.MaxLength = 15
        Me.tt15.Name = "tt15"
        Me.tt15.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.tt15.ShortcutsEnabled = False
        Me.tt15.Size = New System.Drawing.Size(245, 20)
        Me.tt15.TabIndex = 270
        Me.tt15.TypeAll = fensaro.TypeAll.Matn
        '
        'tt12
        '
        Me.tt12.BackColor = System.Drawing.Color.White
        Me.tt12.Border.Class = "TextBoxBorder"
        Me.tt12.Location = New System.Drawing.Point(357, 87)
        Me.tt12.MaxLength = 10
        Me.tt12.Name = "tt12"
        Me.tt12.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.tt12.ShortcutsEnabled = False
        Me.tt12.Size = New System.Drawing.Size(80, 20)
        Me.tt12.TabIndex = 269
        Me.tt12.TypeAll = fensaro.TypeAll.Tarikh
        '
        'tt11
        '
        Me.tt11.BackColor = System.Drawing.Color.White
        Me.tt11.Border.Class = "TextBoxBorder"
        Me.tt11.Location = New System.Drawing.Point(486, 87)
        Me.tt11.MaxLength = 10
        Me.tt11.Name = "tt11"
        Me.tt11.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.tt11.ShortcutsEnabled = False
        Me.tt11.Size = New System.Drawing.Size(80, 20)
        Me.tt11.TabIndex = 268
        Me.tt11.TypeAll = fensaro.TypeAll.Adad
        '
        'LabelX26
        '
        Me.LabelX26.AutoSize = True
        Me.LabelX26.BackColor = System.Drawing.Color.Transparent
        Me.LabelX26.Location = New System.Drawing.Point(300, 87)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(32, 15)
        Me.LabelX26.TabIndex = 267
        Me.LabelX26.Text = "در وجه"
        '
        'LabelX23
        '
        Me.LabelX23.AutoSize = True
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.Location = New System.Drawing.Point(439, 87)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(44, 15)
        Me.LabelX23.TabIndex = 266
        Me.LabelX23.Text = "تاریخ چک"
        '
        'LabelX24
        '
        Me.LabelX24.AutoSize = True
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.Location = New System.Drawing.Point(612, 87)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(52, 15)
        Me.LabelX24.TabIndex = 265
        Me.LabelX24.Text = "شماره چک"
        '
        'ButtonX5
        '
        Me.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX5.Image = CType(resources.GetObject("ButtonX5.Image"), System.Drawing.Image)
        Me.ButtonX5.Location = New System.Drawing.Point(12, 10)
        Me.ButtonX5.Name = "ButtonX5"
        Me.ButtonX5.Size = New System.Drawing.Size(20, 20)
        Me.ButtonX5.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonX5.TabIndex = 264
        Me.ButtonX5.Tooltip = "نمایش سند حسابداری"
        '
        'LabelX22
        '
        Me.LabelX22.AutoSize = True
        Me.LabelX22.Location = New System.Drawing.Point(91, 12)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(23, 15)
        Me.LabelX22.TabIndex = 262
        Me.LabelX22.Text = "سند"
        '
        'tt10
        '
        Me.tt10.BackColor = System.Drawing.Color.White
        Me.tt10.Border.Class = "TextBoxBorder"
        Me.tt10.Location = New System.Drawing.Point(36, 11)
        Me.tt10.MaxLength = 6
        Me.tt10.Name = "tt10"
        Me.tt10.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.tt10.ReadOnly = True
        Me.tt10.ShortcutsEnabled = False
        Me.tt10.Size = New System.Drawing.Size(51, 20)
        Me.tt10.TabIndex = 263
        Me.tt10.TypeAll = fensaro.TypeAll.Adad
        '
        'C2
        '
        Me.C2.BackColor = System.Drawing.Color.White
        Me.C2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C2.FormattingEnabled = True
        Me.C2.Items.AddRange(New Object() {"پرداخت از بانک", "کسر از حساب"})
        Me.C2.Location = New System.Drawing.Point(357, 8)
        Me.C2.Name = "C2"
        Me.C2.Size = New System.Drawing.Size(100, 21)
        Me.C2.TabIndex = 261
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.Location = New System.Drawing.Point(463, 10)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(17, 15)
        Me.LabelX6.TabIndex = 260
        Me.LabelX6.Text = "نوع"
        '
        't10
        '
        Me.t10.BackColor = System.Drawing.Color.White
        Me.t10.Border.Class = "TextBoxBorder"
        Me.t10.Location = New System.Drawing.Point(9, 61)
        Me.t10.Name = "t10"
        Me.t10.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.t10.ReadOnly = True
        Me.t10.Size = New System.Drawing.Size(245, 20)
        Me.t10.TabIndex = 259
        Me.t10.TypeAll = fensaro.TypeAll.Matn
        Me.t10.WatermarkText = "انتخاب باF1"
        '
        't9
        '
        Me.t9.BackColor = System.Drawing.Color.White
        Me.t9.Border.Class = "TextBoxBorder"
        Me.t9.Location = New System.Drawing.Point(357, 61)
        Me.t9.Name = "t9"
        Me.t9.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.t9.ReadOnly = True
        Me.t9.ShortcutsEnabled = False
        Me.t9.Size = New System.Drawing.Size(209, 20)
        Me.t9.TabIndex = 258
        Me.t9.TypeAll = fensaro.TypeAll.Matn
        Me.t9.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t9.WatermarkText = "انتخاب باF1"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.Location = New System.Drawing.Point(274, 62)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(58, 15)
        Me.LabelX1.TabIndex = 257
        Me.LabelX1.Text = "محل پرداخت"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.Location = New System.Drawing.Point(572, 62)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(92, 15)
        Me.LabelX5.TabIndex = 256
        Me.LabelX5.Text = "حساب دریافت کننده"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.c1)
        Me.GroupBox2.Controls.Add(Me.LabelX18)
        Me.GroupBox2.Controls.Add(Me.LabelX9)
        Me.GroupBox2.Controls.Add(Me.t8)
        Me.GroupBox2.Location = New System.Drawing.Point(91, 139)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(580, 46)
        Me.GroupBox2.TabIndex = 249
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "اولین قسط"
        '
        'c1
        '
        Me.c1.BackColor = System.Drawing.Color.White
        Me.c1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c1.FormattingEnabled = True
        Me.c1.Items.AddRange(New Object() {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"})
        Me.c1.Location = New System.Drawing.Point(39, 15)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(83, 21)
        Me.c1.TabIndex = 226
        '
        'LabelX18
        '
        Me.LabelX18.AutoSize = True
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.Location = New System.Drawing.Point(128, 17)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(16, 15)
        Me.LabelX18.TabIndex = 216
        Me.LabelX18.Text = "ماه"
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.Location = New System.Drawing.Point(371, 17)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(23, 15)
        Me.LabelX9.TabIndex = 213
        Me.LabelX9.Text = "سال"
        '
        't8
        '
        Me.t8.BackColor = System.Drawing.Color.White
        Me.t8.Border.Class = "TextBoxBorder"
        Me.t8.Location = New System.Drawing.Point(306, 16)
        Me.t8.MaxLength = 4
        Me.t8.Name = "t8"
        Me.t8.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.t8.ShortcutsEnabled = False
        Me.t8.Size = New System.Drawing.Size(59, 20)
        Me.t8.TabIndex = 214
        Me.t8.TypeAll = fensaro.TypeAll.Adad
        '
        't7
        '
        Me.t7.BackColor = System.Drawing.Color.White
        Me.t7.Border.Class = "TextBoxBorder"
        Me.t7.Cursor = System.Windows.Forms.Cursors.Default
        Me.t7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.t7.Location = New System.Drawing.Point(12, 114)
        Me.t7.MaxLength = 15
        Me.t7.Name = "t7"
        Me.t7.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.t7.ShortcutsEnabled = False
        Me.t7.Size = New System.Drawing.Size(51, 20)
        Me.t7.TabIndex = 255
        Me.t7.TypeAll = fensaro.TypeAll.Adad
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.Location = New System.Drawing.Point(69, 114)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(51, 15)
        Me.LabelX16.TabIndex = 254
        Me.LabelX16.Text = "تعداد قسط"
        '
        't6
        '
        Me.t6.BackColor = System.Drawing.Color.White
        Me.t6.Border.Class = "TextBoxBorder"
        Me.t6.Location = New System.Drawing.Point(202, 114)
        Me.t6.MaxLength = 15
        Me.t6.Name = "t6"
        Me.t6.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.t6.ShortcutsEnabled = False
        Me.t6.Size = New System.Drawing.Size(148, 20)
        Me.t6.TabIndex = 253
        Me.t6.TypeAll = fensaro.TypeAll.Pol
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.Location = New System.Drawing.Point(354, 116)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(48, 15)
        Me.LabelX15.TabIndex = 252
        Me.LabelX15.Text = "مبلغ قسط"
        '
        't5
        '
        Me.t5.BackColor = System.Drawing.Color.White
        Me.t5.Border.Class = "TextBoxBorder"
        Me.t5.Location = New System.Drawing.Point(451, 113)
        Me.t5.MaxLength = 15
        Me.t5.Name = "t5"
        Me.t5.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.t5.ShortcutsEnabled = False
        Me.t5.Size = New System.Drawing.Size(138, 20)
        Me.t5.TabIndex = 249
        Me.t5.TypeAll = fensaro.TypeAll.Pol
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.Location = New System.Drawing.Point(642, 113)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(22, 15)
        Me.LabelX4.TabIndex = 248
        Me.LabelX4.Text = "مبلغ"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.Location = New System.Drawing.Point(309, 12)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(23, 15)
        Me.LabelX2.TabIndex = 245
        Me.LabelX2.Text = "تاریخ"
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Location = New System.Drawing.Point(174, 11)
        Me.t2.MaxLength = 10
        Me.t2.Name = "t2"
        Me.t2.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.t2.ShortcutsEnabled = False
        Me.t2.Size = New System.Drawing.Size(80, 20)
        Me.t2.TabIndex = 246
        Me.t2.TypeAll = fensaro.TypeAll.Tarikh
        '
        'ch1
        '
        Me.ch1.AutoSendFocus = CheckBx.autoSendFocus.WithAllControls
        Me.ch1.AutoSize = True
        Me.ch1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ch1.Location = New System.Drawing.Point(12, 148)
        Me.ch1.Name = "ch1"
        Me.ch1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ch1.Size = New System.Drawing.Size(59, 15)
        Me.ch1.TabIndex = 183
        Me.ch1.Text = "غیر فعال"
        '
        't4
        '
        Me.t4.BackColor = System.Drawing.Color.White
        Me.t4.Border.Class = "TextBoxBorder"
        Me.t4.Location = New System.Drawing.Point(9, 35)
        Me.t4.Name = "t4"
        Me.t4.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.t4.ReadOnly = True
        Me.t4.Size = New System.Drawing.Size(244, 20)
        Me.t4.TabIndex = 181
        Me.t4.TypeAll = fensaro.TypeAll.Matn
        Me.t4.WatermarkText = "انتخاب باF1"
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.Location = New System.Drawing.Point(616, 11)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(48, 15)
        Me.LabelX12.TabIndex = 160
        Me.LabelX12.Text = "شماره وام"
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Location = New System.Drawing.Point(485, 9)
        Me.t1.MaxLength = 6
        Me.t1.Name = "t1"
        Me.t1.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.t1.ShortcutsEnabled = False
        Me.t1.Size = New System.Drawing.Size(80, 20)
        Me.t1.TabIndex = 177
        Me.t1.TypeAll = fensaro.TypeAll.Adad
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.Location = New System.Drawing.Point(357, 35)
        Me.t3.Name = "t3"
        Me.t3.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.t3.ReadOnly = True
        Me.t3.ShortcutsEnabled = False
        Me.t3.Size = New System.Drawing.Size(208, 20)
        Me.t3.TabIndex = 176
        Me.t3.TypeAll = fensaro.TypeAll.Matn
        Me.t3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t3.WatermarkText = "انتخاب باF1"
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.Location = New System.Drawing.Point(286, 36)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(46, 15)
        Me.LabelX13.TabIndex = 159
        Me.LabelX13.Text = "وام گیرنده"
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.Location = New System.Drawing.Point(592, 35)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(73, 15)
        Me.LabelX14.TabIndex = 157
        Me.LabelX14.Text = "نام وام/مساعده"
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "تخصیص وام"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.GroupPanel6)
        Me.TabControlPanel1.Controls.Add(Me.LabelX21)
        Me.TabControlPanel1.Controls.Add(Me.TextBoxX12)
        Me.TabControlPanel1.Controls.Add(Me.LabelX20)
        Me.TabControlPanel1.Controls.Add(Me.ComboBox4)
        Me.TabControlPanel1.Controls.Add(Me.GroupPanel1)
        Me.TabControlPanel1.Controls.Add(Me.TextBoxX30)
        Me.TabControlPanel1.Controls.Add(Me.DataGridView1)
        Me.TabControlPanel1.Controls.Add(Me.TextBoxX31)
        Me.TabControlPanel1.Controls.Add(Me.LabelX36)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(687, 574)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 5
        Me.TabControlPanel1.TabItem = Me.TabItem1
        '
        'GroupPanel6
        '
        Me.GroupPanel6.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel6.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel6.Controls.Add(Me.TextboxX_fensaroAll3)
        Me.GroupPanel6.Controls.Add(Me.TextboxX_fensaroAll6)
        Me.GroupPanel6.Controls.Add(Me.LabelX40)
        Me.GroupPanel6.Controls.Add(Me.LabelX25)
        Me.GroupPanel6.Controls.Add(Me.LabelX43)
        Me.GroupPanel6.Controls.Add(Me.TextBoxX19)
        Me.GroupPanel6.Controls.Add(Me.TextboxX_fensaroAll7)
        Me.GroupPanel6.Controls.Add(Me.LabelX44)
        Me.GroupPanel6.Controls.Add(Me.TextboxX_fensaroAll8)
        Me.GroupPanel6.Controls.Add(Me.TextboxX_fensaroAll10)
        Me.GroupPanel6.Controls.Add(Me.LabelX45)
        Me.GroupPanel6.Controls.Add(Me.LabelX46)
        Me.GroupPanel6.Location = New System.Drawing.Point(5, 503)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(572, 115)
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
        Me.GroupPanel6.TabIndex = 274
        Me.GroupPanel6.Text = "مشخصات وام"
        '
        'TextboxX_fensaroAll3
        '
        Me.TextboxX_fensaroAll3.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll3.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll3.Enabled = False
        Me.TextboxX_fensaroAll3.Location = New System.Drawing.Point(19, 37)
        Me.TextboxX_fensaroAll3.MaxLength = 15
        Me.TextboxX_fensaroAll3.Name = "TextboxX_fensaroAll3"
        Me.TextboxX_fensaroAll3.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextboxX_fensaroAll3.Size = New System.Drawing.Size(125, 20)
        Me.TextboxX_fensaroAll3.TabIndex = 268
        Me.TextboxX_fensaroAll3.TypeAll = fensaro.TypeAll.Pol
        '
        'TextboxX_fensaroAll6
        '
        Me.TextboxX_fensaroAll6.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll6.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll6.Enabled = False
        Me.TextboxX_fensaroAll6.Location = New System.Drawing.Point(19, 11)
        Me.TextboxX_fensaroAll6.MaxLength = 4
        Me.TextboxX_fensaroAll6.Name = "TextboxX_fensaroAll6"
        Me.TextboxX_fensaroAll6.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextboxX_fensaroAll6.Size = New System.Drawing.Size(125, 20)
        Me.TextboxX_fensaroAll6.TabIndex = 267
        Me.TextboxX_fensaroAll6.TypeAll = fensaro.TypeAll.Matn
        '
        'LabelX40
        '
        Me.LabelX40.AutoSize = True
        Me.LabelX40.BackColor = System.Drawing.Color.Transparent
        Me.LabelX40.Location = New System.Drawing.Point(150, 13)
        Me.LabelX40.Name = "LabelX40"
        Me.LabelX40.Size = New System.Drawing.Size(51, 15)
        Me.LabelX40.TabIndex = 266
        Me.LabelX40.Text = "اولین قسط"
        '
        'LabelX25
        '
        Me.LabelX25.AutoSize = True
        Me.LabelX25.Location = New System.Drawing.Point(506, 65)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(42, 15)
        Me.LabelX25.TabIndex = 250
        Me.LabelX25.Text = "مانده وام"
        '
        'LabelX43
        '
        Me.LabelX43.AutoSize = True
        Me.LabelX43.Location = New System.Drawing.Point(153, 39)
        Me.LabelX43.Name = "LabelX43"
        Me.LabelX43.Size = New System.Drawing.Size(48, 15)
        Me.LabelX43.TabIndex = 252
        Me.LabelX43.Text = "مبلغ قسط"
        '
        'TextBoxX19
        '
        Me.TextBoxX19.BackColor = System.Drawing.Color.White
        Me.TextBoxX19.Border.Class = "TextBoxBorder"
        Me.TextBoxX19.Enabled = False
        Me.TextBoxX19.Location = New System.Drawing.Point(377, 63)
        Me.TextBoxX19.MaxLength = 15
        Me.TextBoxX19.Name = "TextBoxX19"
        Me.TextBoxX19.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextBoxX19.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxX19.TabIndex = 249
        Me.TextBoxX19.TypeAll = fensaro.TypeAll.Pol
        '
        'TextboxX_fensaroAll7
        '
        Me.TextboxX_fensaroAll7.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll7.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll7.Enabled = False
        Me.TextboxX_fensaroAll7.Location = New System.Drawing.Point(19, 63)
        Me.TextboxX_fensaroAll7.MaxLength = 15
        Me.TextboxX_fensaroAll7.Name = "TextboxX_fensaroAll7"
        Me.TextboxX_fensaroAll7.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextboxX_fensaroAll7.Size = New System.Drawing.Size(125, 20)
        Me.TextboxX_fensaroAll7.TabIndex = 177
        Me.TextboxX_fensaroAll7.TypeAll = fensaro.TypeAll.Pol
        '
        'LabelX44
        '
        Me.LabelX44.AutoSize = True
        Me.LabelX44.Location = New System.Drawing.Point(163, 65)
        Me.LabelX44.Name = "LabelX44"
        Me.LabelX44.Size = New System.Drawing.Size(38, 15)
        Me.LabelX44.TabIndex = 160
        Me.LabelX44.Text = "مبلغ وام"
        '
        'TextboxX_fensaroAll8
        '
        Me.TextboxX_fensaroAll8.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll8.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll8.Enabled = False
        Me.TextboxX_fensaroAll8.Location = New System.Drawing.Point(294, 11)
        Me.TextboxX_fensaroAll8.Name = "TextboxX_fensaroAll8"
        Me.TextboxX_fensaroAll8.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextboxX_fensaroAll8.Size = New System.Drawing.Size(189, 20)
        Me.TextboxX_fensaroAll8.TabIndex = 181
        Me.TextboxX_fensaroAll8.TypeAll = fensaro.TypeAll.Matn
        '
        'TextboxX_fensaroAll10
        '
        Me.TextboxX_fensaroAll10.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll10.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll10.Enabled = False
        Me.TextboxX_fensaroAll10.Location = New System.Drawing.Point(328, 37)
        Me.TextboxX_fensaroAll10.Name = "TextboxX_fensaroAll10"
        Me.TextboxX_fensaroAll10.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextboxX_fensaroAll10.Size = New System.Drawing.Size(155, 20)
        Me.TextboxX_fensaroAll10.TabIndex = 180
        Me.TextboxX_fensaroAll10.TypeAll = fensaro.TypeAll.Matn
        '
        'LabelX45
        '
        Me.LabelX45.AutoSize = True
        Me.LabelX45.Location = New System.Drawing.Point(502, 13)
        Me.LabelX45.Name = "LabelX45"
        Me.LabelX45.Size = New System.Drawing.Size(46, 15)
        Me.LabelX45.TabIndex = 159
        Me.LabelX45.Text = "وام گیرنده"
        '
        'LabelX46
        '
        Me.LabelX46.AutoSize = True
        Me.LabelX46.Location = New System.Drawing.Point(516, 39)
        Me.LabelX46.Name = "LabelX46"
        Me.LabelX46.Size = New System.Drawing.Size(32, 15)
        Me.LabelX46.TabIndex = 157
        Me.LabelX46.Text = "نام وام"
        '
        'LabelX21
        '
        Me.LabelX21.AutoSize = True
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.Location = New System.Drawing.Point(235, 353)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(23, 15)
        Me.LabelX21.TabIndex = 271
        Me.LabelX21.Text = "تاریخ"
        '
        'TextBoxX12
        '
        Me.TextBoxX12.BackColor = System.Drawing.Color.White
        Me.TextBoxX12.Border.Class = "TextBoxBorder"
        Me.TextBoxX12.Location = New System.Drawing.Point(169, 351)
        Me.TextBoxX12.MaxLength = 10
        Me.TextBoxX12.Name = "TextBoxX12"
        Me.TextBoxX12.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextBoxX12.ShortcutsEnabled = False
        Me.TextBoxX12.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxX12.TabIndex = 272
        Me.TextBoxX12.TypeAll = fensaro.TypeAll.Tarikh
        '
        'LabelX20
        '
        Me.LabelX20.AutoSize = True
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.Location = New System.Drawing.Point(108, 353)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(55, 15)
        Me.LabelX20.TabIndex = 270
        Me.LabelX20.Text = "نحوه نمایش"
        '
        'ComboBox4
        '
        Me.ComboBox4.BackColor = System.Drawing.Color.White
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"سال جاری", "کلیه سالها"})
        Me.ComboBox4.Location = New System.Drawing.Point(12, 351)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(90, 21)
        Me.ComboBox4.TabIndex = 269
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.LabelX3)
        Me.GroupPanel1.Controls.Add(Me.TextboxX_fensaroAll2)
        Me.GroupPanel1.Controls.Add(Me.TextBoxX56)
        Me.GroupPanel1.Controls.Add(Me.LabelX60)
        Me.GroupPanel1.Controls.Add(Me.LabelX28)
        Me.GroupPanel1.Controls.Add(Me.LabelX58)
        Me.GroupPanel1.Controls.Add(Me.TextBoxX22)
        Me.GroupPanel1.Controls.Add(Me.ComboBox15)
        Me.GroupPanel1.Controls.Add(Me.LabelX32)
        Me.GroupPanel1.Controls.Add(Me.TextBoxX54)
        Me.GroupPanel1.Controls.Add(Me.TextBoxX27)
        Me.GroupPanel1.Controls.Add(Me.LabelX57)
        Me.GroupPanel1.Controls.Add(Me.LabelX62)
        Me.GroupPanel1.Controls.Add(Me.TextBoxX53)
        Me.GroupPanel1.Controls.Add(Me.TextBoxX58)
        Me.GroupPanel1.Controls.Add(Me.LabelX70)
        Me.GroupPanel1.Controls.Add(Me.LabelX59)
        Me.GroupPanel1.Controls.Add(Me.TextBoxX55)
        Me.GroupPanel1.Controls.Add(Me.LabelX67)
        Me.GroupPanel1.Controls.Add(Me.ComboBox13)
        Me.GroupPanel1.Controls.Add(Me.LabelX55)
        Me.GroupPanel1.Controls.Add(Me.LabelX69)
        Me.GroupPanel1.Controls.Add(Me.TextBoxX52)
        Me.GroupPanel1.Location = New System.Drawing.Point(5, 376)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(572, 125)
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
        Me.GroupPanel1.TabIndex = 267
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.Location = New System.Drawing.Point(331, 10)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(48, 15)
        Me.LabelX3.TabIndex = 267
        Me.LabelX3.Text = "شماره وام"
        '
        'TextboxX_fensaroAll2
        '
        Me.TextboxX_fensaroAll2.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll2.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll2.Location = New System.Drawing.Point(256, 8)
        Me.TextboxX_fensaroAll2.MaxLength = 6
        Me.TextboxX_fensaroAll2.Name = "TextboxX_fensaroAll2"
        Me.TextboxX_fensaroAll2.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextboxX_fensaroAll2.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll2.Size = New System.Drawing.Size(64, 20)
        Me.TextboxX_fensaroAll2.TabIndex = 268
        Me.TextboxX_fensaroAll2.TypeAll = fensaro.TypeAll.Adad
        Me.TextboxX_fensaroAll2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextboxX_fensaroAll2.WatermarkText = "انتخاب با F1"
        '
        'TextBoxX56
        '
        Me.TextBoxX56.BackColor = System.Drawing.Color.White
        Me.TextBoxX56.Border.Class = "TextBoxBorder"
        Me.TextBoxX56.Location = New System.Drawing.Point(9, 89)
        Me.TextBoxX56.MaxLength = 150
        Me.TextBoxX56.Name = "TextBoxX56"
        Me.TextBoxX56.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextBoxX56.Size = New System.Drawing.Size(311, 20)
        Me.TextBoxX56.TabIndex = 266
        Me.TextBoxX56.TypeAll = fensaro.TypeAll.Matn
        '
        'LabelX60
        '
        Me.LabelX60.AutoSize = True
        Me.LabelX60.Location = New System.Drawing.Point(355, 90)
        Me.LabelX60.Name = "LabelX60"
        Me.LabelX60.Size = New System.Drawing.Size(24, 15)
        Me.LabelX60.TabIndex = 265
        Me.LabelX60.Text = "شرح"
        '
        'LabelX28
        '
        Me.LabelX28.AutoSize = True
        Me.LabelX28.Location = New System.Drawing.Point(108, 10)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(23, 15)
        Me.LabelX28.TabIndex = 245
        Me.LabelX28.Text = "تاریخ"
        '
        'LabelX58
        '
        Me.LabelX58.AutoSize = True
        Me.LabelX58.BackColor = System.Drawing.Color.Transparent
        Me.LabelX58.Location = New System.Drawing.Point(513, 36)
        Me.LabelX58.Name = "LabelX58"
        Me.LabelX58.Size = New System.Drawing.Size(44, 15)
        Me.LabelX58.TabIndex = 213
        Me.LabelX58.Text = "سال موثر"
        '
        'TextBoxX22
        '
        Me.TextBoxX22.BackColor = System.Drawing.Color.White
        Me.TextBoxX22.Border.Class = "TextBoxBorder"
        Me.TextBoxX22.Location = New System.Drawing.Point(41, 8)
        Me.TextBoxX22.MaxLength = 10
        Me.TextBoxX22.Name = "TextBoxX22"
        Me.TextBoxX22.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextBoxX22.ShortcutsEnabled = False
        Me.TextBoxX22.Size = New System.Drawing.Size(61, 20)
        Me.TextBoxX22.TabIndex = 246
        Me.TextBoxX22.TypeAll = fensaro.TypeAll.Tarikh
        '
        'ComboBox15
        '
        Me.ComboBox15.BackColor = System.Drawing.Color.White
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Items.AddRange(New Object() {"فروردین ", "اردیبهشت", "خرداد ", "تیر", "مرداد", "شهریور", "مهر", "آبان ", "آذر", "دی ", "بهمن", "اسفند"})
        Me.ComboBox15.Location = New System.Drawing.Point(239, 34)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(81, 21)
        Me.ComboBox15.TabIndex = 226
        '
        'LabelX32
        '
        Me.LabelX32.AutoSize = True
        Me.LabelX32.Location = New System.Drawing.Point(527, 10)
        Me.LabelX32.Name = "LabelX32"
        Me.LabelX32.Size = New System.Drawing.Size(31, 15)
        Me.LabelX32.TabIndex = 160
        Me.LabelX32.Text = "شماره"
        '
        'TextBoxX54
        '
        Me.TextBoxX54.BackColor = System.Drawing.Color.White
        Me.TextBoxX54.Border.Class = "TextBoxBorder"
        Me.TextBoxX54.Location = New System.Drawing.Point(434, 34)
        Me.TextBoxX54.MaxLength = 4
        Me.TextBoxX54.Name = "TextBoxX54"
        Me.TextBoxX54.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextBoxX54.ShortcutsEnabled = False
        Me.TextBoxX54.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxX54.TabIndex = 214
        Me.TextBoxX54.TypeAll = fensaro.TypeAll.Adad
        '
        'TextBoxX27
        '
        Me.TextBoxX27.BackColor = System.Drawing.Color.White
        Me.TextBoxX27.Border.Class = "TextBoxBorder"
        Me.TextBoxX27.Location = New System.Drawing.Point(434, 8)
        Me.TextBoxX27.MaxLength = 9
        Me.TextBoxX27.Name = "TextBoxX27"
        Me.TextBoxX27.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextBoxX27.ShortcutsEnabled = False
        Me.TextBoxX27.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxX27.TabIndex = 177
        Me.TextBoxX27.TypeAll = fensaro.TypeAll.Adad
        '
        'LabelX57
        '
        Me.LabelX57.AutoSize = True
        Me.LabelX57.BackColor = System.Drawing.Color.Transparent
        Me.LabelX57.Location = New System.Drawing.Point(342, 36)
        Me.LabelX57.Name = "LabelX57"
        Me.LabelX57.Size = New System.Drawing.Size(37, 15)
        Me.LabelX57.TabIndex = 216
        Me.LabelX57.Text = "ماه موثر"
        '
        'LabelX62
        '
        Me.LabelX62.AutoSize = True
        Me.LabelX62.Location = New System.Drawing.Point(108, 36)
        Me.LabelX62.Name = "LabelX62"
        Me.LabelX62.Size = New System.Drawing.Size(50, 15)
        Me.LabelX62.TabIndex = 250
        Me.LabelX62.Text = "مبلغ تعدیل"
        '
        'TextBoxX53
        '
        Me.TextBoxX53.BackColor = System.Drawing.Color.White
        Me.TextBoxX53.Border.Class = "TextBoxBorder"
        Me.TextBoxX53.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxX53.Location = New System.Drawing.Point(227, 62)
        Me.TextBoxX53.MaxLength = 15
        Me.TextBoxX53.Name = "TextBoxX53"
        Me.TextBoxX53.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextBoxX53.ShortcutsEnabled = False
        Me.TextBoxX53.Size = New System.Drawing.Size(93, 20)
        Me.TextBoxX53.TabIndex = 264
        Me.TextBoxX53.TypeAll = fensaro.TypeAll.Pol
        '
        'TextBoxX58
        '
        Me.TextBoxX58.BackColor = System.Drawing.Color.White
        Me.TextBoxX58.Border.Class = "TextBoxBorder"
        Me.TextBoxX58.Location = New System.Drawing.Point(9, 34)
        Me.TextBoxX58.MaxLength = 15
        Me.TextBoxX58.Name = "TextBoxX58"
        Me.TextBoxX58.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextBoxX58.ShortcutsEnabled = False
        Me.TextBoxX58.Size = New System.Drawing.Size(93, 20)
        Me.TextBoxX58.TabIndex = 251
        Me.TextBoxX58.TypeAll = fensaro.TypeAll.Pol
        '
        'LabelX70
        '
        Me.LabelX70.AutoSize = True
        Me.LabelX70.Location = New System.Drawing.Point(322, 63)
        Me.LabelX70.Name = "LabelX70"
        Me.LabelX70.Size = New System.Drawing.Size(57, 15)
        Me.LabelX70.TabIndex = 263
        Me.LabelX70.Text = "جمع تعدیلی"
        '
        'LabelX59
        '
        Me.LabelX59.AutoSize = True
        Me.LabelX59.Location = New System.Drawing.Point(113, 63)
        Me.LabelX59.Name = "LabelX59"
        Me.LabelX59.Size = New System.Drawing.Size(45, 15)
        Me.LabelX59.TabIndex = 256
        Me.LabelX59.Text = "مبلغ مازاد"
        '
        'TextBoxX55
        '
        Me.TextBoxX55.BackColor = System.Drawing.Color.White
        Me.TextBoxX55.Border.Class = "TextBoxBorder"
        Me.TextBoxX55.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxX55.Location = New System.Drawing.Point(9, 62)
        Me.TextBoxX55.MaxLength = 15
        Me.TextBoxX55.Name = "TextBoxX55"
        Me.TextBoxX55.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextBoxX55.ShortcutsEnabled = False
        Me.TextBoxX55.Size = New System.Drawing.Size(93, 20)
        Me.TextBoxX55.TabIndex = 257
        Me.TextBoxX55.TypeAll = fensaro.TypeAll.Pol
        '
        'LabelX67
        '
        Me.LabelX67.AutoSize = True
        Me.LabelX67.Location = New System.Drawing.Point(415, 64)
        Me.LabelX67.Name = "LabelX67"
        Me.LabelX67.Size = New System.Drawing.Size(16, 15)
        Me.LabelX67.TabIndex = 260
        Me.LabelX67.Text = "ماه"
        '
        'ComboBox13
        '
        Me.ComboBox13.BackColor = System.Drawing.Color.White
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Items.AddRange(New Object() {"در اولین قسط", "درآخرین قسط", "با اولین قسط", "با آخرین قسط"})
        Me.ComboBox13.Location = New System.Drawing.Point(399, 89)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(93, 21)
        Me.ComboBox13.TabIndex = 258
        '
        'LabelX55
        '
        Me.LabelX55.AutoSize = True
        Me.LabelX55.Location = New System.Drawing.Point(499, 91)
        Me.LabelX55.Name = "LabelX55"
        Me.LabelX55.Size = New System.Drawing.Size(58, 15)
        Me.LabelX55.TabIndex = 259
        Me.LabelX55.Text = "پرداخت مازاد"
        '
        'LabelX69
        '
        Me.LabelX69.AutoSize = True
        Me.LabelX69.Location = New System.Drawing.Point(507, 63)
        Me.LabelX69.Name = "LabelX69"
        Me.LabelX69.Size = New System.Drawing.Size(50, 15)
        Me.LabelX69.TabIndex = 261
        Me.LabelX69.Text = "مدت تعدیل"
        '
        'TextBoxX52
        '
        Me.TextBoxX52.BackColor = System.Drawing.Color.White
        Me.TextBoxX52.Border.Class = "TextBoxBorder"
        Me.TextBoxX52.Location = New System.Drawing.Point(434, 62)
        Me.TextBoxX52.MaxLength = 3
        Me.TextBoxX52.Name = "TextBoxX52"
        Me.TextBoxX52.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextBoxX52.ShortcutsEnabled = False
        Me.TextBoxX52.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxX52.TabIndex = 262
        Me.TextBoxX52.TypeAll = fensaro.TypeAll.Adad
        '
        'TextBoxX30
        '
        Me.TextBoxX30.BackColor = System.Drawing.Color.White
        Me.TextBoxX30.Border.Class = "TextBoxBorder"
        Me.TextBoxX30.Location = New System.Drawing.Point(264, 351)
        Me.TextBoxX30.MaxLength = 100
        Me.TextBoxX30.Name = "TextBoxX30"
        Me.TextBoxX30.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextBoxX30.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxX30.TabIndex = 266
        Me.TextBoxX30.TypeAll = fensaro.TypeAll.Matn
        Me.TextBoxX30.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX30.WatermarkText = "نام وام"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Column6, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.Column8, Me.DataGridViewTextBoxColumn6, Me.Column10, Me.Column9, Me.DataGridViewTextBoxColumn10, Me.Column7})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(5, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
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
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(572, 345)
        Me.DataGridView1.TabIndex = 265
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn1.HeaderText = "شماره"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'Column6
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column6.HeaderText = "تاریخ"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 80
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn2.HeaderText = "کد پرسنل"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 78
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn3.HeaderText = "نام و نام خانوادگی"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 3
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 130
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn4.HeaderText = "نام وام"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 120
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.Format = "N0"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn5.HeaderText = "مبلغ وام"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 110
        '
        'Column8
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.Format = "N0"
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle21
        Me.Column8.HeaderText = "مبلغ تعدیل"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.Format = "N0"
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn6.HeaderText = "مبلغ مانده"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'Column10
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.Format = "N0"
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle23
        Me.Column10.HeaderText = "جمع تعدیل"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Column9
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle24
        Me.Column9.HeaderText = "مدت"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 50
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.Format = "N0"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn10.HeaderText = "قسط مازاد"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'Column7
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle26
        Me.Column7.HeaderText = "ش.وام"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 64
        '
        'TextBoxX31
        '
        Me.TextBoxX31.BackColor = System.Drawing.Color.White
        Me.TextBoxX31.Border.Class = "TextBoxBorder"
        Me.TextBoxX31.Location = New System.Drawing.Point(402, 351)
        Me.TextBoxX31.MaxLength = 100
        Me.TextBoxX31.Name = "TextBoxX31"
        Me.TextBoxX31.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari
        Me.TextBoxX31.Size = New System.Drawing.Size(126, 20)
        Me.TextBoxX31.TabIndex = 264
        Me.TextBoxX31.TypeAll = fensaro.TypeAll.Matn
        Me.TextBoxX31.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX31.WatermarkText = "نام و نام خانوادگی"
        '
        'LabelX36
        '
        Me.LabelX36.AutoSize = True
        Me.LabelX36.BackColor = System.Drawing.Color.Transparent
        Me.LabelX36.Location = New System.Drawing.Point(534, 353)
        Me.LabelX36.Name = "LabelX36"
        Me.LabelX36.Size = New System.Drawing.Size(37, 15)
        Me.LabelX36.TabIndex = 263
        Me.LabelX36.Text = "جستجو"
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "تعدیل وام"
        Me.TabItem1.Visible = False
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx3.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx3.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(697, 636)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 164
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripButton1, Me.SaveToolStripButton, Me.DeleteToolStripButton, Me.EditToolStripButton, Me.newToolStripButton, Me.FilterToolStripButton, Me.ToolStripButton7, Me.ToolStripSeparator2, Me.ToolStripButton2, Me.ToolStripSeparator4, Me.ToolStripButton12, Me.ToolStripSeparator3})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(697, 25)
        Me.BindingNavigator1.TabIndex = 150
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
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "&ثبت - F4"
        '
        'DeleteToolStripButton
        '
        Me.DeleteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DeleteToolStripButton.Image = CType(resources.GetObject("DeleteToolStripButton.Image"), System.Drawing.Image)
        Me.DeleteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteToolStripButton.Name = "DeleteToolStripButton"
        Me.DeleteToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.DeleteToolStripButton.Text = "حذف - F5"
        '
        'EditToolStripButton
        '
        Me.EditToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditToolStripButton.Image = CType(resources.GetObject("EditToolStripButton.Image"), System.Drawing.Image)
        Me.EditToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditToolStripButton.Name = "EditToolStripButton"
        Me.EditToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.EditToolStripButton.Text = "&اصلاح - F8"
        Me.EditToolStripButton.Visible = False
        '
        'newToolStripButton
        '
        Me.newToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.newToolStripButton.Image = CType(resources.GetObject("newToolStripButton.Image"), System.Drawing.Image)
        Me.newToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.newToolStripButton.Name = "newToolStripButton"
        Me.newToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.newToolStripButton.Text = "&جدید - F2"
        '
        'FilterToolStripButton
        '
        Me.FilterToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FilterToolStripButton.Image = CType(resources.GetObject("FilterToolStripButton.Image"), System.Drawing.Image)
        Me.FilterToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FilterToolStripButton.Name = "FilterToolStripButton"
        Me.FilterToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.FilterToolStripButton.Text = "فیلتر - F3"
        Me.FilterToolStripButton.Visible = False
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "&چاپ - F6"
        Me.ToolStripButton7.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "سند پرداخت"
        Me.ToolStripButton2.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator4.Visible = False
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.DocumentName = "                                                                                     و" & _
            "ام فردی"
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تعریفکسوراتToolStripMenuItem, Me.احکامپرسنلToolStripMenuItem, Me.اطلاعاتپرسنلToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(152, 70)
        '
        'تعریفکسوراتToolStripMenuItem
        '
        Me.تعریفکسوراتToolStripMenuItem.Name = "تعریفکسوراتToolStripMenuItem"
        Me.تعریفکسوراتToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.تعریفکسوراتToolStripMenuItem.Text = "معرفی وام"
        '
        'احکامپرسنلToolStripMenuItem
        '
        Me.احکامپرسنلToolStripMenuItem.Name = "احکامپرسنلToolStripMenuItem"
        Me.احکامپرسنلToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.احکامپرسنلToolStripMenuItem.Text = "حکم کارگزینی"
        '
        'اطلاعاتپرسنلToolStripMenuItem
        '
        Me.اطلاعاتپرسنلToolStripMenuItem.Name = "اطلاعاتپرسنلToolStripMenuItem"
        Me.اطلاعاتپرسنلToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.اطلاعاتپرسنلToolStripMenuItem.Text = "اطلاعات پرسنل "
        '
        'D_Frm_Av_Vam_Fardi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(697, 636)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.PanelEx3)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "D_Frm_Av_Vam_Fardi"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                                  " & _
            "                 و" & _
            "ام فردی"
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabControlPanel3.ResumeLayout(False)
        Me.TabControlPanel3.PerformLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel2.ResumeLayout(False)
        Me.TabControlPanel2.PerformLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel5.ResumeLayout(False)
        Me.GroupPanel5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControlPanel1.ResumeLayout(False)
        Me.TabControlPanel1.PerformLayout()
        Me.GroupPanel6.ResumeLayout(False)
        Me.GroupPanel6.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx3.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
