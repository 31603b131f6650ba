Partial Class Form_Tarife_Gharardad
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Tarife_Gharardad))
        Dim DataGridView1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.TextboxX18 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX11 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX12 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX17 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX16 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX15 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX14 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX13 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX8 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX7 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX6 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX2 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX1 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX9 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX10 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX5 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX4 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBoxX3 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.cod = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.TNamePamankar = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TIdPamankar = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.DataGridView1 = New Janus.Windows.GridEX.GridEX()
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.TextBoxX20 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TextBoxX19 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX30 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX32 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX36 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX37 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX38 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX39 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX40 = New DevComponents.DotNetBar.LabelX()
        Me.TextboxX103 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX110 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX112 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX116 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX115 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX114 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX113 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX109 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX104 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX102 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX101 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX111 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX108 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX107 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX106 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextboxX105 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.GridEX1 = New Janus.Windows.GridEX.GridEX()
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.TabItem7 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.PanelEx1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel4.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'PanelEx1
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.Button1)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.TabControl1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1011, 666)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        'Button1
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-82, 169)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        'BindingNavigator1
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.SaveToolStripButton, Me.ToolStripButton3, Me.ToolStripButton1, Me.NewToolStripButton, Me.BindingNavigatorSeparator1, Me.toolStripSeparator1, Me.PrintToolStripButton, Me.HelpToolStripButton})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(1011, 25)
        Me.BindingNavigator1.TabIndex = 2
        Me.BindingNavigator1.Text = "BindingNavigator1"
        'BindingNavigatorSeparator
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        'ToolStripButton2
        Me.ToolStripButton2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "بازگشت -Esc"
        'SaveToolStripButton
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "&ثبت - F4"
        'ToolStripButton3
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "برگشت ثبت - F8"
        'ToolStripButton1
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "&حذف - F5"
        'NewToolStripButton
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "&جدید - F2"
        'BindingNavigatorSeparator1
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        'toolStripSeparator1
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'PrintToolStripButton
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "&چاپ - F6"
        'HelpToolStripButton
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "راهنما"
        'TabControl1
        Me.TabControl1.BackColor = System.Drawing.Color.Transparent
        Me.TabControl1.CanReorderTabs = False
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Controls.Add(Me.TabControlPanel4)
        Me.TabControl1.Location = New System.Drawing.Point(0, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1008, 665)
        Me.TabControl1.TabIndex = 293
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TabItem2)
        Me.TabControl1.Tabs.Add(Me.TabItem4)
        Me.TabControl1.Text = "TabControl1"
        'TabControlPanel2
        Me.TabControlPanel2.Controls.Add(Me.GroupPanel2)
        Me.TabControlPanel2.Controls.Add(Me.DataGridView1)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(1008, 639)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.TabItem2
        'GroupPanel2
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.LabelX20)
        Me.GroupPanel2.Controls.Add(Me.TextboxX18)
        Me.GroupPanel2.Controls.Add(Me.TextboxX11)
        Me.GroupPanel2.Controls.Add(Me.TextboxX12)
        Me.GroupPanel2.Controls.Add(Me.TextboxX17)
        Me.GroupPanel2.Controls.Add(Me.TextboxX16)
        Me.GroupPanel2.Controls.Add(Me.TextboxX15)
        Me.GroupPanel2.Controls.Add(Me.TextboxX14)
        Me.GroupPanel2.Controls.Add(Me.TextboxX13)
        Me.GroupPanel2.Controls.Add(Me.TextboxX8)
        Me.GroupPanel2.Controls.Add(Me.TextboxX7)
        Me.GroupPanel2.Controls.Add(Me.TextboxX6)
        Me.GroupPanel2.Controls.Add(Me.TextboxX2)
        Me.GroupPanel2.Controls.Add(Me.TextboxX1)
        Me.GroupPanel2.Controls.Add(Me.TextboxX9)
        Me.GroupPanel2.Controls.Add(Me.TextboxX10)
        Me.GroupPanel2.Controls.Add(Me.TextboxX5)
        Me.GroupPanel2.Controls.Add(Me.TextboxX4)
        Me.GroupPanel2.Controls.Add(Me.TextBoxX3)
        Me.GroupPanel2.Controls.Add(Me.cod)
        Me.GroupPanel2.Controls.Add(Me.LabelX19)
        Me.GroupPanel2.Controls.Add(Me.TNamePamankar)
        Me.GroupPanel2.Controls.Add(Me.TIdPamankar)
        Me.GroupPanel2.Controls.Add(Me.LabelX18)
        Me.GroupPanel2.Controls.Add(Me.LabelX17)
        Me.GroupPanel2.Controls.Add(Me.LabelX16)
        Me.GroupPanel2.Controls.Add(Me.LabelX15)
        Me.GroupPanel2.Controls.Add(Me.LabelX14)
        Me.GroupPanel2.Controls.Add(Me.LabelX13)
        Me.GroupPanel2.Controls.Add(Me.LabelX12)
        Me.GroupPanel2.Controls.Add(Me.LabelX11)
        Me.GroupPanel2.Controls.Add(Me.LabelX9)
        Me.GroupPanel2.Controls.Add(Me.LabelX6)
        Me.GroupPanel2.Controls.Add(Me.LabelX4)
        Me.GroupPanel2.Controls.Add(Me.LabelX8)
        Me.GroupPanel2.Controls.Add(Me.LabelX7)
        Me.GroupPanel2.Controls.Add(Me.LabelX5)
        Me.GroupPanel2.Controls.Add(Me.LabelX3)
        Me.GroupPanel2.Controls.Add(Me.LabelX10)
        Me.GroupPanel2.Controls.Add(Me.LabelX1)
        Me.GroupPanel2.Controls.Add(Me.LabelX2)
        Me.GroupPanel2.Location = New System.Drawing.Point(7, 432)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(995, 179)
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
        Me.GroupPanel2.TabIndex = 294
        'LabelX20
        Me.LabelX20.AutoSize = True
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.Location = New System.Drawing.Point(403, 148)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(98, 16)
        Me.LabelX20.TabIndex = 336
        Me.LabelX20.Text = "حساب جاری پیمانکار"
        'TextboxX18
        Me.TextboxX18.BackColor = System.Drawing.Color.White
        Me.TextboxX18.Border.Class = "TextBoxBorder"
        Me.TextboxX18.Location = New System.Drawing.Point(291, 146)
        Me.TextboxX18.MaxLength = 50
        Me.TextboxX18.Name = "TextboxX18"
        Me.TextboxX18.ShortcutsEnabled = False
        Me.TextboxX18.Size = New System.Drawing.Size(106, 21)
        Me.TextboxX18.TabIndex = 335
        Me.TextboxX18.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX11
        Me.TextboxX11.BackColor = System.Drawing.Color.White
        Me.TextboxX11.Border.Class = "TextBoxBorder"
        Me.TextboxX11.Location = New System.Drawing.Point(781, 113)
        Me.TextboxX11.MaxLength = 10
        Me.TextboxX11.Name = "TextboxX11"
        Me.TextboxX11.ShortcutsEnabled = False
        Me.TextboxX11.Size = New System.Drawing.Size(106, 21)
        Me.TextboxX11.TabIndex = 334
        Me.TextboxX11.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX12
        Me.TextboxX12.BackColor = System.Drawing.Color.White
        Me.TextboxX12.Border.Class = "TextBoxBorder"
        Me.TextboxX12.Location = New System.Drawing.Point(530, 113)
        Me.TextboxX12.MaxLength = 10
        Me.TextboxX12.Name = "TextboxX12"
        Me.TextboxX12.ShortcutsEnabled = False
        Me.TextboxX12.Size = New System.Drawing.Size(123, 21)
        Me.TextboxX12.TabIndex = 333
        Me.TextboxX12.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX17
        Me.TextboxX17.BackColor = System.Drawing.Color.White
        Me.TextboxX17.Border.Class = "TextBoxBorder"
        Me.TextboxX17.Location = New System.Drawing.Point(13, 146)
        Me.TextboxX17.MaxLength = 300
        Me.TextboxX17.Name = "TextboxX17"
        Me.TextboxX17.ShortcutsEnabled = False
        Me.TextboxX17.Size = New System.Drawing.Size(177, 21)
        Me.TextboxX17.TabIndex = 332
        Me.TextboxX17.type = calriro.fensaroTexbox.type.Normal
        'TextboxX16
        Me.TextboxX16.BackColor = System.Drawing.Color.White
        Me.TextboxX16.Border.Class = "TextBoxBorder"
        Me.TextboxX16.Location = New System.Drawing.Point(530, 146)
        Me.TextboxX16.MaxLength = 10
        Me.TextboxX16.Name = "TextboxX16"
        Me.TextboxX16.ShortcutsEnabled = False
        Me.TextboxX16.Size = New System.Drawing.Size(68, 21)
        Me.TextboxX16.TabIndex = 331
        Me.TextboxX16.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX15
        Me.TextboxX15.BackColor = System.Drawing.Color.White
        Me.TextboxX15.Border.Class = "TextBoxBorder"
        Me.TextboxX15.Location = New System.Drawing.Point(781, 146)
        Me.TextboxX15.MaxLength = 10
        Me.TextboxX15.Name = "TextboxX15"
        Me.TextboxX15.ShortcutsEnabled = False
        Me.TextboxX15.Size = New System.Drawing.Size(85, 21)
        Me.TextboxX15.TabIndex = 330
        Me.TextboxX15.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX14
        Me.TextboxX14.BackColor = System.Drawing.Color.White
        Me.TextboxX14.Border.Class = "TextBoxBorder"
        Me.TextboxX14.Location = New System.Drawing.Point(13, 113)
        Me.TextboxX14.MaxLength = 18
        Me.TextboxX14.Name = "TextboxX14"
        Me.TextboxX14.ShortcutsEnabled = False
        Me.TextboxX14.Size = New System.Drawing.Size(100, 21)
        Me.TextboxX14.TabIndex = 329
        Me.TextboxX14.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX13
        Me.TextboxX13.BackColor = System.Drawing.Color.White
        Me.TextboxX13.Border.Class = "TextBoxBorder"
        Me.TextboxX13.Location = New System.Drawing.Point(291, 113)
        Me.TextboxX13.MaxLength = 18
        Me.TextboxX13.Name = "TextboxX13"
        Me.TextboxX13.ShortcutsEnabled = False
        Me.TextboxX13.Size = New System.Drawing.Size(106, 21)
        Me.TextboxX13.TabIndex = 328
        Me.TextboxX13.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX8
        Me.TextboxX8.BackColor = System.Drawing.Color.White
        Me.TextboxX8.Border.Class = "TextBoxBorder"
        Me.TextboxX8.Location = New System.Drawing.Point(530, 78)
        Me.TextboxX8.MaxLength = 18
        Me.TextboxX8.Name = "TextboxX8"
        Me.TextboxX8.ShortcutsEnabled = False
        Me.TextboxX8.Size = New System.Drawing.Size(123, 21)
        Me.TextboxX8.TabIndex = 327
        Me.TextboxX8.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX7
        Me.TextboxX7.BackColor = System.Drawing.Color.White
        Me.TextboxX7.Border.Class = "TextBoxBorder"
        Me.TextboxX7.Location = New System.Drawing.Point(781, 78)
        Me.TextboxX7.MaxLength = 18
        Me.TextboxX7.Name = "TextboxX7"
        Me.TextboxX7.ShortcutsEnabled = False
        Me.TextboxX7.Size = New System.Drawing.Size(106, 21)
        Me.TextboxX7.TabIndex = 326
        Me.TextboxX7.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX6
        Me.TextboxX6.BackColor = System.Drawing.Color.White
        Me.TextboxX6.Border.Class = "TextBoxBorder"
        Me.TextboxX6.Location = New System.Drawing.Point(13, 44)
        Me.TextboxX6.MaxLength = 18
        Me.TextboxX6.Name = "TextboxX6"
        Me.TextboxX6.ShortcutsEnabled = False
        Me.TextboxX6.Size = New System.Drawing.Size(100, 21)
        Me.TextboxX6.TabIndex = 325
        Me.TextboxX6.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX2
        Me.TextboxX2.BackColor = System.Drawing.Color.White
        Me.TextboxX2.Border.Class = "TextBoxBorder"
        Me.TextboxX2.Location = New System.Drawing.Point(394, 12)
        Me.TextboxX2.MaxLength = 300
        Me.TextboxX2.Name = "TextboxX2"
        Me.TextboxX2.ShortcutsEnabled = False
        Me.TextboxX2.Size = New System.Drawing.Size(268, 21)
        Me.TextboxX2.TabIndex = 324
        Me.TextboxX2.type = calriro.fensaroTexbox.type.Normal
        'TextboxX1
        Me.TextboxX1.BackColor = System.Drawing.Color.White
        Me.TextboxX1.Border.Class = "TextBoxBorder"
        Me.TextboxX1.Location = New System.Drawing.Point(781, 12)
        Me.TextboxX1.MaxLength = 50
        Me.TextboxX1.Name = "TextboxX1"
        Me.TextboxX1.ShortcutsEnabled = False
        Me.TextboxX1.Size = New System.Drawing.Size(134, 21)
        Me.TextboxX1.TabIndex = 323
        Me.TextboxX1.type = calriro.fensaroTexbox.type.Normal
        'TextboxX9
        Me.TextboxX9.BackColor = System.Drawing.Color.White
        Me.TextboxX9.Border.Class = "TextBoxBorder"
        Me.TextboxX9.Location = New System.Drawing.Point(291, 78)
        Me.TextboxX9.MaxLength = 10
        Me.TextboxX9.Name = "TextboxX9"
        Me.TextboxX9.ShortcutsEnabled = False
        Me.TextboxX9.Size = New System.Drawing.Size(106, 21)
        Me.TextboxX9.TabIndex = 322
        Me.TextboxX9.type = calriro.fensaroTexbox.type.Normal
        'TextboxX10
        Me.TextboxX10.BackColor = System.Drawing.Color.White
        Me.TextboxX10.Border.Class = "TextBoxBorder"
        Me.TextboxX10.Location = New System.Drawing.Point(13, 78)
        Me.TextboxX10.MaxLength = 10
        Me.TextboxX10.Name = "TextboxX10"
        Me.TextboxX10.ShortcutsEnabled = False
        Me.TextboxX10.Size = New System.Drawing.Size(100, 21)
        Me.TextboxX10.TabIndex = 321
        Me.TextboxX10.type = calriro.fensaroTexbox.type.Normal
        'TextboxX5
        Me.TextboxX5.BackColor = System.Drawing.Color.White
        Me.TextboxX5.Border.Class = "TextBoxBorder"
        Me.TextboxX5.Location = New System.Drawing.Point(291, 44)
        Me.TextboxX5.MaxLength = 10
        Me.TextboxX5.Name = "TextboxX5"
        Me.TextboxX5.ShortcutsEnabled = False
        Me.TextboxX5.Size = New System.Drawing.Size(106, 21)
        Me.TextboxX5.TabIndex = 320
        Me.TextboxX5.type = calriro.fensaroTexbox.type.Normal
        'TextboxX4
        Me.TextboxX4.BackColor = System.Drawing.Color.White
        Me.TextboxX4.Border.Class = "TextBoxBorder"
        Me.TextboxX4.Location = New System.Drawing.Point(530, 44)
        Me.TextboxX4.MaxLength = 10
        Me.TextboxX4.Name = "TextboxX4"
        Me.TextboxX4.ShortcutsEnabled = False
        Me.TextboxX4.Size = New System.Drawing.Size(123, 21)
        Me.TextboxX4.TabIndex = 319
        Me.TextboxX4.type = calriro.fensaroTexbox.type.Normal
        'TextBoxX3
        Me.TextBoxX3.BackColor = System.Drawing.Color.White
        Me.TextBoxX3.Border.Class = "TextBoxBorder"
        Me.TextBoxX3.Location = New System.Drawing.Point(781, 44)
        Me.TextBoxX3.MaxLength = 10
        Me.TextBoxX3.Name = "TextBoxX3"
        Me.TextBoxX3.ShortcutsEnabled = False
        Me.TextBoxX3.Size = New System.Drawing.Size(106, 21)
        Me.TextBoxX3.TabIndex = 318
        Me.TextBoxX3.type = calriro.fensaroTexbox.type.Normal
        'cod
        Me.cod.BackColor = System.Drawing.Color.White
        Me.cod.Border.Class = "TextBoxBorder"
        Me.cod.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cod.Location = New System.Drawing.Point(815, -10)
        Me.cod.MaxLength = 300
        Me.cod.Name = "cod"
        Me.cod.Size = New System.Drawing.Size(100, 21)
        Me.cod.TabIndex = 303
        Me.cod.Visible = False
        Me.cod.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        'LabelX19
        Me.LabelX19.AutoSize = True
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.Location = New System.Drawing.Point(921, -5)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(14, 16)
        Me.LabelX19.TabIndex = 304
        Me.LabelX19.Text = "کد"
        Me.LabelX19.Visible = False
        'TNamePamankar
        Me.TNamePamankar.BackColor = System.Drawing.Color.White
        Me.TNamePamankar.Border.Class = "TextBoxBorder"
        Me.TNamePamankar.Enabled = False
        Me.TNamePamankar.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNamePamankar.Location = New System.Drawing.Point(13, 12)
        Me.TNamePamankar.MaxLength = 100
        Me.TNamePamankar.Name = "TNamePamankar"
        Me.TNamePamankar.Size = New System.Drawing.Size(216, 21)
        Me.TNamePamankar.TabIndex = 142
        'TIdPamankar
        Me.TIdPamankar.BackColor = System.Drawing.Color.White
        Me.TIdPamankar.Border.Class = "TextBoxBorder"
        Me.TIdPamankar.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TIdPamankar.Location = New System.Drawing.Point(227, 12)
        Me.TIdPamankar.MaxLength = 50
        Me.TIdPamankar.Name = "TIdPamankar"
        Me.TIdPamankar.ReadOnly = True
        Me.TIdPamankar.Size = New System.Drawing.Size(89, 21)
        Me.TIdPamankar.TabIndex = 141
        Me.TIdPamankar.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TIdPamankar.WatermarkText = "انتخاب با F1"
        'LabelX18
        Me.LabelX18.AutoSize = True
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.Location = New System.Drawing.Point(196, 148)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(78, 16)
        Me.LabelX18.TabIndex = 126
        Me.LabelX18.Text = "کارشناس قرارداد"
        'LabelX17
        Me.LabelX17.AutoSize = True
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.Location = New System.Drawing.Point(604, 148)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(151, 16)
        Me.LabelX17.TabIndex = 125
        Me.LabelX17.Text = "تعداد تضمین حسن انجام تعهدات"
        'LabelX16
        Me.LabelX16.AutoSize = True
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.Location = New System.Drawing.Point(866, 148)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(120, 16)
        Me.LabelX16.TabIndex = 124
        Me.LabelX16.Text = "تعداد تضمین پیش پرداخت"
        'LabelX15
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.Location = New System.Drawing.Point(122, 116)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(152, 16)
        Me.LabelX15.TabIndex = 119
        Me.LabelX15.Text = "مانده تضمین حسن انجام تعهدات"
        'LabelX14
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.Location = New System.Drawing.Point(400, 116)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(120, 16)
        Me.LabelX14.TabIndex = 118
        Me.LabelX14.Text = "مانده تضمین پیش پرداخت"
        'LabelX13
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.Location = New System.Drawing.Point(657, 116)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(98, 16)
        Me.LabelX13.TabIndex = 117
        Me.LabelX13.Text = "مدت روز تاخیر نا مجاز"
        'LabelX12
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.Location = New System.Drawing.Point(898, 116)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(88, 16)
        Me.LabelX12.TabIndex = 116
        Me.LabelX12.Text = "مدت روز تاخیر مجاز"
        'LabelX11
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.Location = New System.Drawing.Point(122, 81)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(75, 16)
        Me.LabelX11.TabIndex = 113
        Me.LabelX11.Text = "تاریخ تحویل دائم"
        'LabelX9
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.Location = New System.Drawing.Point(400, 81)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(82, 16)
        Me.LabelX9.TabIndex = 112
        Me.LabelX9.Text = "تاریخ تحویل موقت"
        'LabelX6
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.Location = New System.Drawing.Point(671, 81)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(84, 16)
        Me.LabelX6.TabIndex = 108
        Me.LabelX6.Text = "مبلغ نهایی قرارداد"
        'LabelX4
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.Location = New System.Drawing.Point(887, 81)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(99, 16)
        Me.LabelX4.TabIndex = 107
        Me.LabelX4.Text = "مبلغ افزایش / کاهش"
        'LabelX8
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.Location = New System.Drawing.Point(119, 46)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(78, 16)
        Me.LabelX8.TabIndex = 106
        Me.LabelX8.Text = "مبلغ اولیه قرارداد"
        'LabelX7
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(909, 46)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(77, 16)
        Me.LabelX7.TabIndex = 103
        Me.LabelX7.Text = "تاریخ عقد قرارداد"
        'LabelX5
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.Location = New System.Drawing.Point(403, 46)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(79, 16)
        Me.LabelX5.TabIndex = 102
        Me.LabelX5.Text = "تاریخ پایان قرارداد"
        'LabelX3
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.Location = New System.Drawing.Point(669, 46)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(86, 16)
        Me.LabelX3.TabIndex = 10
        Me.LabelX3.Text = "تاریخ شروع قرارداد"
        'LabelX10
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.Location = New System.Drawing.Point(690, 12)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(65, 16)
        Me.LabelX10.TabIndex = 8
        Me.LabelX10.Text = "موضوع قرارداد"
        'LabelX1
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(322, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(52, 16)
        Me.LabelX1.TabIndex = 4
        Me.LabelX1.Text = "نام پیمانکار"
        'LabelX2
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(922, 12)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(64, 16)
        Me.LabelX2.TabIndex = 6
        Me.LabelX2.Text = "شماره قرارداد"
        'DataGridView1
        Me.DataGridView1.AlternatingColors = True
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridView1_DesignTimeLayout.LayoutString = resources.GetString("DataGridView1_DesignTimeLayout.LayoutString")
        Me.DataGridView1.DesignTimeLayout = DataGridView1_DesignTimeLayout
        Me.DataGridView1.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.DataGridView1.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.DataGridView1.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.DataGridView1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.DataGridView1.GroupByBoxVisible = False
        Me.DataGridView1.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.DataGridView1.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.DataGridView1.Location = New System.Drawing.Point(4, -2)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.DataGridView1.ScrollBarWidth = 17
        Me.DataGridView1.Size = New System.Drawing.Size(1001, 426)
        Me.DataGridView1.TabIndex = 293
        Me.DataGridView1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'TabItem2
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "قرارداد"
        'TabControlPanel4
        Me.TabControlPanel4.Controls.Add(Me.GroupPanel1)
        Me.TabControlPanel4.Controls.Add(Me.GridEX1)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(1008, 639)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.TabItem4
        'GroupPanel1
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.LabelX21)
        Me.GroupPanel1.Controls.Add(Me.TextBoxX20)
        Me.GroupPanel1.Controls.Add(Me.TextBoxX19)
        Me.GroupPanel1.Controls.Add(Me.LabelX22)
        Me.GroupPanel1.Controls.Add(Me.LabelX23)
        Me.GroupPanel1.Controls.Add(Me.LabelX26)
        Me.GroupPanel1.Controls.Add(Me.LabelX27)
        Me.GroupPanel1.Controls.Add(Me.LabelX28)
        Me.GroupPanel1.Controls.Add(Me.LabelX29)
        Me.GroupPanel1.Controls.Add(Me.LabelX30)
        Me.GroupPanel1.Controls.Add(Me.LabelX31)
        Me.GroupPanel1.Controls.Add(Me.LabelX32)
        Me.GroupPanel1.Controls.Add(Me.LabelX33)
        Me.GroupPanel1.Controls.Add(Me.LabelX34)
        Me.GroupPanel1.Controls.Add(Me.LabelX35)
        Me.GroupPanel1.Controls.Add(Me.LabelX36)
        Me.GroupPanel1.Controls.Add(Me.LabelX37)
        Me.GroupPanel1.Controls.Add(Me.LabelX38)
        Me.GroupPanel1.Controls.Add(Me.LabelX39)
        Me.GroupPanel1.Controls.Add(Me.LabelX40)
        Me.GroupPanel1.Controls.Add(Me.TextboxX103)
        Me.GroupPanel1.Controls.Add(Me.TextboxX110)
        Me.GroupPanel1.Controls.Add(Me.TextboxX112)
        Me.GroupPanel1.Controls.Add(Me.TextboxX116)
        Me.GroupPanel1.Controls.Add(Me.TextboxX115)
        Me.GroupPanel1.Controls.Add(Me.TextboxX114)
        Me.GroupPanel1.Controls.Add(Me.TextboxX113)
        Me.GroupPanel1.Controls.Add(Me.TextboxX109)
        Me.GroupPanel1.Controls.Add(Me.TextboxX104)
        Me.GroupPanel1.Controls.Add(Me.TextboxX102)
        Me.GroupPanel1.Controls.Add(Me.TextboxX101)
        Me.GroupPanel1.Controls.Add(Me.TextboxX111)
        Me.GroupPanel1.Controls.Add(Me.TextboxX108)
        Me.GroupPanel1.Controls.Add(Me.TextboxX107)
        Me.GroupPanel1.Controls.Add(Me.TextboxX106)
        Me.GroupPanel1.Controls.Add(Me.TextboxX105)
        Me.GroupPanel1.Location = New System.Drawing.Point(7, 431)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(995, 182)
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
        Me.GroupPanel1.TabIndex = 295
        'LabelX21
        Me.LabelX21.AutoSize = True
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.Location = New System.Drawing.Point(709, -5)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(25, 16)
        Me.LabelX21.TabIndex = 340
        Me.LabelX21.Text = "ردیف"
        Me.LabelX21.Visible = False
        'TextBoxX20
        Me.TextBoxX20.BackColor = System.Drawing.Color.White
        Me.TextBoxX20.Border.Class = "TextBoxBorder"
        Me.TextBoxX20.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxX20.Location = New System.Drawing.Point(603, -10)
        Me.TextBoxX20.MaxLength = 300
        Me.TextBoxX20.Name = "TextBoxX20"
        Me.TextBoxX20.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxX20.TabIndex = 339
        Me.TextBoxX20.Visible = False
        Me.TextBoxX20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        'TextBoxX19
        Me.TextBoxX19.BackColor = System.Drawing.Color.White
        Me.TextBoxX19.Border.Class = "TextBoxBorder"
        Me.TextBoxX19.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxX19.Location = New System.Drawing.Point(815, -10)
        Me.TextBoxX19.MaxLength = 300
        Me.TextBoxX19.Name = "TextBoxX19"
        Me.TextBoxX19.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxX19.TabIndex = 303
        Me.TextBoxX19.Visible = False
        Me.TextBoxX19.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        'LabelX22
        Me.LabelX22.AutoSize = True
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        Me.LabelX22.Location = New System.Drawing.Point(921, -5)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(14, 16)
        Me.LabelX22.TabIndex = 304
        Me.LabelX22.Text = "کد"
        Me.LabelX22.Visible = False
        'LabelX23
        Me.LabelX23.AutoSize = True
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.Location = New System.Drawing.Point(921, 146)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(49, 16)
        Me.LabelX23.TabIndex = 126
        Me.LabelX23.Text = "شرح سند"
        'LabelX26
        Me.LabelX26.AutoSize = True
        Me.LabelX26.BackColor = System.Drawing.Color.Transparent
        Me.LabelX26.Location = New System.Drawing.Point(185, 114)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(74, 16)
        Me.LabelX26.TabIndex = 119
        Me.LabelX26.Text = "خالص پرداختنی"
        'LabelX27
        Me.LabelX27.AutoSize = True
        Me.LabelX27.BackColor = System.Drawing.Color.Transparent
        Me.LabelX27.Location = New System.Drawing.Point(119, 81)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(91, 16)
        Me.LabelX27.TabIndex = 118
        Me.LabelX27.Text = "حسابهای پرداختنی"
        'LabelX28
        Me.LabelX28.AutoSize = True
        Me.LabelX28.BackColor = System.Drawing.Color.Transparent
        Me.LabelX28.Location = New System.Drawing.Point(495, 114)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(152, 16)
        Me.LabelX28.TabIndex = 117
        Me.LabelX28.Text = "حساب پرداختنی کسورات قانونی"
        'LabelX29
        Me.LabelX29.AutoSize = True
        Me.LabelX29.BackColor = System.Drawing.Color.Transparent
        Me.LabelX29.Location = New System.Drawing.Point(686, 81)
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.Size = New System.Drawing.Size(99, 16)
        Me.LabelX29.TabIndex = 116
        Me.LabelX29.Text = "مالیات بر ارزش افزوده"
        'LabelX30
        Me.LabelX30.AutoSize = True
        Me.LabelX30.BackColor = System.Drawing.Color.Transparent
        Me.LabelX30.Location = New System.Drawing.Point(390, 48)
        Me.LabelX30.Name = "LabelX30"
        Me.LabelX30.Size = New System.Drawing.Size(72, 16)
        Me.LabelX30.TabIndex = 113
        Me.LabelX30.Text = "حسن انجام کار"
        'LabelX31
        Me.LabelX31.AutoSize = True
        Me.LabelX31.BackColor = System.Drawing.Color.Transparent
        Me.LabelX31.Location = New System.Drawing.Point(387, 81)
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.Size = New System.Drawing.Size(63, 16)
        Me.LabelX31.TabIndex = 112
        Me.LabelX31.Text = "بیمه پرداختی"
        'LabelX32
        Me.LabelX32.AutoSize = True
        Me.LabelX32.BackColor = System.Drawing.Color.Transparent
        Me.LabelX32.Location = New System.Drawing.Point(119, 48)
        Me.LabelX32.Name = "LabelX32"
        Me.LabelX32.Size = New System.Drawing.Size(60, 16)
        Me.LabelX32.TabIndex = 108
        Me.LabelX32.Text = "بیمه و مفاصا"
        'LabelX33
        Me.LabelX33.AutoSize = True
        Me.LabelX33.BackColor = System.Drawing.Color.Transparent
        Me.LabelX33.Location = New System.Drawing.Point(948, 81)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(30, 16)
        Me.LabelX33.TabIndex = 107
        Me.LabelX33.Text = "مالیات"
        'LabelX34
        Me.LabelX34.AutoSize = True
        Me.LabelX34.BackColor = System.Drawing.Color.Transparent
        Me.LabelX34.Location = New System.Drawing.Point(844, 114)
        Me.LabelX34.Name = "LabelX34"
        Me.LabelX34.Size = New System.Drawing.Size(134, 16)
        Me.LabelX34.TabIndex = 106
        Me.LabelX34.Text = "علی الحسابها و سایر بدهیها"
        'LabelX35
        Me.LabelX35.AutoSize = True
        Me.LabelX35.BackColor = System.Drawing.Color.Transparent
        Me.LabelX35.Location = New System.Drawing.Point(950, 48)
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.Size = New System.Drawing.Size(28, 16)
        Me.LabelX35.TabIndex = 103
        Me.LabelX35.Text = "تعدیل"
        'LabelX36
        Me.LabelX36.AutoSize = True
        Me.LabelX36.BackColor = System.Drawing.Color.Transparent
        Me.LabelX36.Location = New System.Drawing.Point(119, 14)
        Me.LabelX36.Name = "LabelX36"
        Me.LabelX36.Size = New System.Drawing.Size(60, 16)
        Me.LabelX36.TabIndex = 102
        Me.LabelX36.Text = "پیش پرداخت"
        'LabelX37
        Me.LabelX37.AutoSize = True
        Me.LabelX37.BackColor = System.Drawing.Color.Transparent
        Me.LabelX37.Location = New System.Drawing.Point(686, 48)
        Me.LabelX37.Name = "LabelX37"
        Me.LabelX37.Size = New System.Drawing.Size(82, 16)
        Me.LabelX37.TabIndex = 10
        Me.LabelX37.Text = "ضرر و زیان و سایر"
        'LabelX38
        Me.LabelX38.AutoSize = True
        Me.LabelX38.BackColor = System.Drawing.Color.Transparent
        Me.LabelX38.Location = New System.Drawing.Point(686, 14)
        Me.LabelX38.Name = "LabelX38"
        Me.LabelX38.Size = New System.Drawing.Size(48, 16)
        Me.LabelX38.TabIndex = 8
        Me.LabelX38.Text = "تاریخ سند"
        'LabelX39
        Me.LabelX39.AutoSize = True
        Me.LabelX39.BackColor = System.Drawing.Color.Transparent
        Me.LabelX39.Location = New System.Drawing.Point(387, 14)
        Me.LabelX39.Name = "LabelX39"
        Me.LabelX39.Size = New System.Drawing.Size(88, 16)
        Me.LabelX39.TabIndex = 4
        Me.LabelX39.Text = "مبلغ صورت وضعیت"
        'LabelX40
        Me.LabelX40.AutoSize = True
        Me.LabelX40.BackColor = System.Drawing.Color.Transparent
        Me.LabelX40.Location = New System.Drawing.Point(922, 14)
        Me.LabelX40.Name = "LabelX40"
        Me.LabelX40.Size = New System.Drawing.Size(56, 16)
        Me.LabelX40.TabIndex = 6
        Me.LabelX40.Text = "شماره سند"
        'TextboxX103
        Me.TextboxX103.BackColor = System.Drawing.Color.White
        Me.TextboxX103.Border.Class = "TextBoxBorder"
        Me.TextboxX103.Location = New System.Drawing.Point(278, 12)
        Me.TextboxX103.MaxLength = 18
        Me.TextboxX103.Name = "TextboxX103"
        Me.TextboxX103.ShortcutsEnabled = False
        Me.TextboxX103.Size = New System.Drawing.Size(106, 21)
        Me.TextboxX103.TabIndex = 335
        Me.TextboxX103.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX110
        Me.TextboxX110.BackColor = System.Drawing.Color.White
        Me.TextboxX110.Border.Class = "TextBoxBorder"
        Me.TextboxX110.Location = New System.Drawing.Point(557, 78)
        Me.TextboxX110.MaxLength = 18
        Me.TextboxX110.Name = "TextboxX110"
        Me.TextboxX110.ShortcutsEnabled = False
        Me.TextboxX110.Size = New System.Drawing.Size(123, 21)
        Me.TextboxX110.TabIndex = 334
        Me.TextboxX110.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX112
        Me.TextboxX112.BackColor = System.Drawing.Color.White
        Me.TextboxX112.Border.Class = "TextBoxBorder"
        Me.TextboxX112.Location = New System.Drawing.Point(13, 78)
        Me.TextboxX112.MaxLength = 18
        Me.TextboxX112.Name = "TextboxX112"
        Me.TextboxX112.ShortcutsEnabled = False
        Me.TextboxX112.Size = New System.Drawing.Size(100, 21)
        Me.TextboxX112.TabIndex = 333
        Me.TextboxX112.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX116
        Me.TextboxX116.BackColor = System.Drawing.Color.White
        Me.TextboxX116.Border.Class = "TextBoxBorder"
        Me.TextboxX116.Location = New System.Drawing.Point(13, 145)
        Me.TextboxX116.MaxLength = 500
        Me.TextboxX116.Name = "TextboxX116"
        Me.TextboxX116.ShortcutsEnabled = False
        Me.TextboxX116.Size = New System.Drawing.Size(902, 21)
        Me.TextboxX116.TabIndex = 332
        Me.TextboxX116.type = calriro.fensaroTexbox.type.Normal
        'TextboxX115
        Me.TextboxX115.BackColor = System.Drawing.Color.White
        Me.TextboxX115.Border.Class = "TextBoxBorder"
        Me.TextboxX115.Location = New System.Drawing.Point(13, 111)
        Me.TextboxX115.MaxLength = 18
        Me.TextboxX115.Name = "TextboxX115"
        Me.TextboxX115.ShortcutsEnabled = False
        Me.TextboxX115.Size = New System.Drawing.Size(166, 21)
        Me.TextboxX115.TabIndex = 329
        Me.TextboxX115.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX114
        Me.TextboxX114.BackColor = System.Drawing.Color.White
        Me.TextboxX114.Border.Class = "TextBoxBorder"
        Me.TextboxX114.Location = New System.Drawing.Point(323, 111)
        Me.TextboxX114.MaxLength = 18
        Me.TextboxX114.Name = "TextboxX114"
        Me.TextboxX114.ShortcutsEnabled = False
        Me.TextboxX114.Size = New System.Drawing.Size(166, 21)
        Me.TextboxX114.TabIndex = 328
        Me.TextboxX114.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX113
        Me.TextboxX113.BackColor = System.Drawing.Color.White
        Me.TextboxX113.Border.Class = "TextBoxBorder"
        Me.TextboxX113.Location = New System.Drawing.Point(672, 111)
        Me.TextboxX113.MaxLength = 18
        Me.TextboxX113.Name = "TextboxX113"
        Me.TextboxX113.ShortcutsEnabled = False
        Me.TextboxX113.Size = New System.Drawing.Size(166, 21)
        Me.TextboxX113.TabIndex = 327
        Me.TextboxX113.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX109
        Me.TextboxX109.BackColor = System.Drawing.Color.White
        Me.TextboxX109.Border.Class = "TextBoxBorder"
        Me.TextboxX109.Location = New System.Drawing.Point(815, 78)
        Me.TextboxX109.MaxLength = 18
        Me.TextboxX109.Name = "TextboxX109"
        Me.TextboxX109.ShortcutsEnabled = False
        Me.TextboxX109.Size = New System.Drawing.Size(100, 21)
        Me.TextboxX109.TabIndex = 326
        Me.TextboxX109.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX104
        Me.TextboxX104.BackColor = System.Drawing.Color.White
        Me.TextboxX104.Border.Class = "TextBoxBorder"
        Me.TextboxX104.Location = New System.Drawing.Point(13, 12)
        Me.TextboxX104.MaxLength = 18
        Me.TextboxX104.Name = "TextboxX104"
        Me.TextboxX104.ShortcutsEnabled = False
        Me.TextboxX104.Size = New System.Drawing.Size(100, 21)
        Me.TextboxX104.TabIndex = 325
        Me.TextboxX104.type = calriro.fensaroTexbox.type.Numeric
        'TextboxX102
        Me.TextboxX102.BackColor = System.Drawing.Color.White
        Me.TextboxX102.Border.Class = "TextBoxBorder"
        Me.TextboxX102.Location = New System.Drawing.Point(557, 12)
        Me.TextboxX102.MaxLength = 10
        Me.TextboxX102.Name = "TextboxX102"
        Me.TextboxX102.ShortcutsEnabled = False
        Me.TextboxX102.Size = New System.Drawing.Size(123, 21)
        Me.TextboxX102.TabIndex = 324
        Me.TextboxX102.type = calriro.fensaroTexbox.type.Normal
        'TextboxX101
        Me.TextboxX101.BackColor = System.Drawing.Color.White
        Me.TextboxX101.Border.Class = "TextBoxBorder"
        Me.TextboxX101.Location = New System.Drawing.Point(815, 12)
        Me.TextboxX101.MaxLength = 10
        Me.TextboxX101.Name = "TextboxX101"
        Me.TextboxX101.ShortcutsEnabled = False
        Me.TextboxX101.Size = New System.Drawing.Size(100, 21)
        Me.TextboxX101.TabIndex = 323
        Me.TextboxX101.type = calriro.fensaroTexbox.type.Normal
        'TextboxX111
        Me.TextboxX111.BackColor = System.Drawing.Color.White
        Me.TextboxX111.Border.Class = "TextBoxBorder"
        Me.TextboxX111.Location = New System.Drawing.Point(278, 78)
        Me.TextboxX111.MaxLength = 18
        Me.TextboxX111.Name = "TextboxX111"
        Me.TextboxX111.ShortcutsEnabled = False
        Me.TextboxX111.Size = New System.Drawing.Size(106, 21)
        Me.TextboxX111.TabIndex = 322
        Me.TextboxX111.type = calriro.fensaroTexbox.type.Normal
        'TextboxX108
        Me.TextboxX108.BackColor = System.Drawing.Color.White
        Me.TextboxX108.Border.Class = "TextBoxBorder"
        Me.TextboxX108.Location = New System.Drawing.Point(13, 46)
        Me.TextboxX108.MaxLength = 18
        Me.TextboxX108.Name = "TextboxX108"
        Me.TextboxX108.ShortcutsEnabled = False
        Me.TextboxX108.Size = New System.Drawing.Size(100, 21)
        Me.TextboxX108.TabIndex = 321
        Me.TextboxX108.type = calriro.fensaroTexbox.type.Normal
        'TextboxX107
        Me.TextboxX107.BackColor = System.Drawing.Color.White
        Me.TextboxX107.Border.Class = "TextBoxBorder"
        Me.TextboxX107.Location = New System.Drawing.Point(278, 46)
        Me.TextboxX107.MaxLength = 18
        Me.TextboxX107.Name = "TextboxX107"
        Me.TextboxX107.ShortcutsEnabled = False
        Me.TextboxX107.Size = New System.Drawing.Size(106, 21)
        Me.TextboxX107.TabIndex = 320
        Me.TextboxX107.type = calriro.fensaroTexbox.type.Normal
        'TextboxX106
        Me.TextboxX106.BackColor = System.Drawing.Color.White
        Me.TextboxX106.Border.Class = "TextBoxBorder"
        Me.TextboxX106.Location = New System.Drawing.Point(557, 46)
        Me.TextboxX106.MaxLength = 18
        Me.TextboxX106.Name = "TextboxX106"
        Me.TextboxX106.ShortcutsEnabled = False
        Me.TextboxX106.Size = New System.Drawing.Size(123, 21)
        Me.TextboxX106.TabIndex = 319
        Me.TextboxX106.type = calriro.fensaroTexbox.type.Normal
        'TextboxX105
        Me.TextboxX105.BackColor = System.Drawing.Color.White
        Me.TextboxX105.Border.Class = "TextBoxBorder"
        Me.TextboxX105.Location = New System.Drawing.Point(815, 46)
        Me.TextboxX105.MaxLength = 18
        Me.TextboxX105.Name = "TextboxX105"
        Me.TextboxX105.ShortcutsEnabled = False
        Me.TextboxX105.Size = New System.Drawing.Size(100, 21)
        Me.TextboxX105.TabIndex = 318
        Me.TextboxX105.type = calriro.fensaroTexbox.type.Normal
        'GridEX1
        Me.GridEX1.AlternatingColors = True
        Me.GridEX1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridEX1.BackColor = System.Drawing.Color.WhiteSmoke
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("GridEX1_DesignTimeLayout.LayoutString")
        Me.GridEX1.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.GridEX1.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.GridEX1.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.GridEX1.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GridEX1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX1.GroupByBoxVisible = False
        Me.GridEX1.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.GridEX1.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX1.Location = New System.Drawing.Point(4, -2)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX1.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridEX1.ScrollBarWidth = 17
        Me.GridEX1.Size = New System.Drawing.Size(1001, 426)
        Me.GridEX1.TabIndex = 294
        Me.GridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'TabItem4
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "صورت وضعیت ها"
        'OfficeFormAdorner1
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Silver
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        'TabItem7
        Me.TabItem7.Name = "TabItem7"
        Me.TabItem7.Text = "ارزش افزوده"
        'Form_Tarife_Gharardad
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(1011, 666)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1019, 730)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1019, 688)
        Me.Name = "Form_Tarife_Gharardad"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                                                                                              تعریف قرارداد     "
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel4.ResumeLayout(False)
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
