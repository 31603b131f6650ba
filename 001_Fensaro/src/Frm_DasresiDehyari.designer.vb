Partial Class Frm_DasresiDehyari
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEX9_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_DasresiDehyari))
        Dim GridEX10_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEX7_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEX8_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEX5_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEX6_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEX3_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEX4_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEX2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.TabControl2 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.GroupPanel9 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GridEX9 = New Janus.Windows.GridEX.GridEX()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButtonX21 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX22 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX23 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX24 = New DevComponents.DotNetBar.ButtonX()
        Me.GroupPanel10 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GridEX10 = New Janus.Windows.GridEX.GridEX()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabItem5 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.GroupPanel7 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GridEX7 = New Janus.Windows.GridEX.GridEX()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ButtonX17 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX18 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX19 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX20 = New DevComponents.DotNetBar.ButtonX()
        Me.GroupPanel8 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GridEX8 = New Janus.Windows.GridEX.GridEX()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel6 = New DevComponents.DotNetBar.TabControlPanel()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.GroupPanel5 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GridEX5 = New Janus.Windows.GridEX.GridEX()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButtonX13 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX14 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX15 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX16 = New DevComponents.DotNetBar.ButtonX()
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GridEX6 = New Janus.Windows.GridEX.GridEX()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabItem6 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GridEX3 = New Janus.Windows.GridEX.GridEX()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonX7 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX10 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX11 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX12 = New DevComponents.DotNetBar.ButtonX()
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GridEX4 = New Janus.Windows.GridEX.GridEX()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GridEX1 = New Janus.Windows.GridEX.GridEX()
        Me.ButtonX5 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX6 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX8 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX9 = New DevComponents.DotNetBar.ButtonX()
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GridEX2 = New Janus.Windows.GridEX.GridEX()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.انواعاستخدامToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.کپیخصوصیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.جایگذاریخصوصیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabControlPanel3.SuspendLayout()
        Me.PanelEx4.SuspendLayout()
        Me.GroupPanel9.SuspendLayout()
        CType(Me.GridEX9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel10.SuspendLayout()
        CType(Me.GridEX10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel2.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        Me.GroupPanel7.SuspendLayout()
        CType(Me.GridEX7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel8.SuspendLayout()
        CType(Me.GridEX8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel6.SuspendLayout()
        Me.PanelEx5.SuspendLayout()
        Me.GroupPanel5.SuspendLayout()
        CType(Me.GridEX5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel6.SuspendLayout()
        CType(Me.GridEX6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel4.SuspendLayout()
        Me.PanelEx6.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.GridEX3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel3.SuspendLayout()
        CType(Me.GridEX4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel1.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel4.SuspendLayout()
        CType(Me.GridEX2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        'OfficeFormAdorner1
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        'PanelEx1
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.TabControl2)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(876, 651)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 120
        'BindingNavigator1
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(876, 25)
        Me.BindingNavigator1.TabIndex = 147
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
        'BindingNavigatorSeparator1
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        'HelpToolStripButton
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "He&lpراهنما"
        'toolStripSeparator
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        'TabControl2
        Me.TabControl2.BackColor = System.Drawing.Color.Transparent
        Me.TabControl2.CanReorderTabs = False
        Me.TabControl2.Controls.Add(Me.TabControlPanel1)
        Me.TabControl2.Controls.Add(Me.TabControlPanel4)
        Me.TabControl2.Controls.Add(Me.TabControlPanel6)
        Me.TabControl2.Controls.Add(Me.TabControlPanel2)
        Me.TabControl2.Controls.Add(Me.TabControlPanel3)
        Me.TabControl2.Location = New System.Drawing.Point(4, 33)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.TabControl2.SelectedTabIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(851, 589)
        Me.TabControl2.TabIndex = 0
        Me.TabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl2.Tabs.Add(Me.TabItem1)
        Me.TabControl2.Tabs.Add(Me.TabItem4)
        Me.TabControl2.Tabs.Add(Me.TabItem6)
        Me.TabControl2.Tabs.Add(Me.TabItem2)
        Me.TabControl2.Tabs.Add(Me.TabItem5)
        Me.TabControl2.Text = "اسناد"
        'TabControlPanel3
        Me.TabControlPanel3.Controls.Add(Me.PanelEx4)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(851, 563)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 9
        Me.TabControlPanel3.TabItem = Me.TabItem5
        'PanelEx4
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx4.Controls.Add(Me.GroupPanel9)
        Me.PanelEx4.Controls.Add(Me.ButtonX21)
        Me.PanelEx4.Controls.Add(Me.ButtonX22)
        Me.PanelEx4.Controls.Add(Me.ButtonX23)
        Me.PanelEx4.Controls.Add(Me.ButtonX24)
        Me.PanelEx4.Controls.Add(Me.GroupPanel10)
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx4.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(849, 561)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 7
        'GroupPanel9
        Me.GroupPanel9.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel9.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel9.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel9.Controls.Add(Me.GridEX9)
        Me.GroupPanel9.Controls.Add(Me.TextBox9)
        Me.GroupPanel9.Controls.Add(Me.Label9)
        Me.GroupPanel9.Location = New System.Drawing.Point(448, 5)
        Me.GroupPanel9.Name = "GroupPanel9"
        Me.GroupPanel9.Size = New System.Drawing.Size(396, 564)
        Me.GroupPanel9.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel9.Style.BackColorGradientAngle = 90
        Me.GroupPanel9.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel9.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel9.Style.BorderBottomWidth = 1
        Me.GroupPanel9.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel9.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel9.Style.BorderLeftWidth = 1
        Me.GroupPanel9.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel9.Style.BorderRightWidth = 1
        Me.GroupPanel9.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel9.Style.BorderTopWidth = 1
        Me.GroupPanel9.Style.CornerDiameter = 4
        Me.GroupPanel9.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel9.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel9.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel9.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel9.TabIndex = 257
        'GridEX9
        Me.GridEX9.AlternatingColors = True
        Me.GridEX9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridEX9.BackColor = System.Drawing.Color.WhiteSmoke
        GridEX9_DesignTimeLayout.LayoutString = resources.GetString("GridEX9_DesignTimeLayout.LayoutString")
        Me.GridEX9.DesignTimeLayout = GridEX9_DesignTimeLayout
        Me.GridEX9.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.GridEX9.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.GridEX9.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GridEX9.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX9.GroupByBoxVisible = False
        Me.GridEX9.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX9.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.GridEX9.Location = New System.Drawing.Point(3, 5)
        Me.GridEX9.Name = "GridEX9"
        Me.GridEX9.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX9.ScrollBarWidth = 17
        Me.GridEX9.Size = New System.Drawing.Size(384, 515)
        Me.GridEX9.TabIndex = 278
        Me.GridEX9.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'TextBox9
        Me.TextBox9.Enabled = False
        Me.TextBox9.Location = New System.Drawing.Point(3, 526)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(115, 20)
        Me.TextBox9.TabIndex = 277
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(125, 526)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 276
        Me.Label9.Text = "تعداد"
        'ButtonX21
        Me.ButtonX21.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX21.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX21.Image = CType(resources.GetObject("ButtonX21.Image"), System.Drawing.Image)
        Me.ButtonX21.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX21.Location = New System.Drawing.Point(410, 320)
        Me.ButtonX21.Name = "ButtonX21"
        Me.ButtonX21.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX21.TabIndex = 258
        'ButtonX22
        Me.ButtonX22.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX22.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX22.Image = CType(resources.GetObject("ButtonX22.Image"), System.Drawing.Image)
        Me.ButtonX22.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX22.Location = New System.Drawing.Point(410, 293)
        Me.ButtonX22.Name = "ButtonX22"
        Me.ButtonX22.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX22.TabIndex = 259
        'ButtonX23
        Me.ButtonX23.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX23.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX23.Image = CType(resources.GetObject("ButtonX23.Image"), System.Drawing.Image)
        Me.ButtonX23.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX23.Location = New System.Drawing.Point(410, 218)
        Me.ButtonX23.Name = "ButtonX23"
        Me.ButtonX23.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX23.TabIndex = 260
        'ButtonX24
        Me.ButtonX24.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX24.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX24.Image = CType(resources.GetObject("ButtonX24.Image"), System.Drawing.Image)
        Me.ButtonX24.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX24.Location = New System.Drawing.Point(410, 191)
        Me.ButtonX24.Name = "ButtonX24"
        Me.ButtonX24.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX24.TabIndex = 255
        'GroupPanel10
        Me.GroupPanel10.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel10.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel10.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel10.Controls.Add(Me.GridEX10)
        Me.GroupPanel10.Controls.Add(Me.TextBox10)
        Me.GroupPanel10.Controls.Add(Me.Label10)
        Me.GroupPanel10.Location = New System.Drawing.Point(4, 5)
        Me.GroupPanel10.Name = "GroupPanel10"
        Me.GroupPanel10.Size = New System.Drawing.Size(394, 564)
        Me.GroupPanel10.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel10.Style.BackColorGradientAngle = 90
        Me.GroupPanel10.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel10.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel10.Style.BorderBottomWidth = 1
        Me.GroupPanel10.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel10.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel10.Style.BorderLeftWidth = 1
        Me.GroupPanel10.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel10.Style.BorderRightWidth = 1
        Me.GroupPanel10.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel10.Style.BorderTopWidth = 1
        Me.GroupPanel10.Style.CornerDiameter = 4
        Me.GroupPanel10.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel10.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel10.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel10.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel10.TabIndex = 256
        'GridEX10
        Me.GridEX10.AlternatingColors = True
        Me.GridEX10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridEX10.BackColor = System.Drawing.Color.WhiteSmoke
        GridEX10_DesignTimeLayout.LayoutString = resources.GetString("GridEX10_DesignTimeLayout.LayoutString")
        Me.GridEX10.DesignTimeLayout = GridEX10_DesignTimeLayout
        Me.GridEX10.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.GridEX10.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.GridEX10.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GridEX10.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX10.GroupByBoxVisible = False
        Me.GridEX10.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX10.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.GridEX10.Location = New System.Drawing.Point(1, 6)
        Me.GridEX10.Name = "GridEX10"
        Me.GridEX10.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX10.ScrollBarWidth = 17
        Me.GridEX10.Size = New System.Drawing.Size(384, 514)
        Me.GridEX10.TabIndex = 279
        Me.GridEX10.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'TextBox10
        Me.TextBox10.Enabled = False
        Me.TextBox10.Location = New System.Drawing.Point(3, 526)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(115, 20)
        Me.TextBox10.TabIndex = 278
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(124, 526)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 13)
        Me.Label10.TabIndex = 277
        Me.Label10.Text = "تعداد"
        'TabItem5
        Me.TabItem5.AttachedControl = Me.TabControlPanel3
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.Text = "دهیاری"
        'TabControlPanel2
        Me.TabControlPanel2.Controls.Add(Me.PanelEx3)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(851, 563)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 8
        Me.TabControlPanel2.TabItem = Me.TabItem2
        'PanelEx3
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx3.Controls.Add(Me.GroupPanel7)
        Me.PanelEx3.Controls.Add(Me.ButtonX17)
        Me.PanelEx3.Controls.Add(Me.ButtonX18)
        Me.PanelEx3.Controls.Add(Me.ButtonX19)
        Me.PanelEx3.Controls.Add(Me.ButtonX20)
        Me.PanelEx3.Controls.Add(Me.GroupPanel8)
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx3.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(849, 561)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 7
        'GroupPanel7
        Me.GroupPanel7.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel7.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel7.Controls.Add(Me.GridEX7)
        Me.GroupPanel7.Controls.Add(Me.TextBox7)
        Me.GroupPanel7.Controls.Add(Me.Label7)
        Me.GroupPanel7.Location = New System.Drawing.Point(448, 5)
        Me.GroupPanel7.Name = "GroupPanel7"
        Me.GroupPanel7.Size = New System.Drawing.Size(396, 561)
        Me.GroupPanel7.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel7.Style.BackColorGradientAngle = 90
        Me.GroupPanel7.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel7.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderBottomWidth = 1
        Me.GroupPanel7.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel7.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderLeftWidth = 1
        Me.GroupPanel7.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderRightWidth = 1
        Me.GroupPanel7.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderTopWidth = 1
        Me.GroupPanel7.Style.CornerDiameter = 4
        Me.GroupPanel7.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel7.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel7.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel7.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel7.TabIndex = 257
        'GridEX7
        Me.GridEX7.AlternatingColors = True
        Me.GridEX7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridEX7.BackColor = System.Drawing.Color.WhiteSmoke
        GridEX7_DesignTimeLayout.LayoutString = resources.GetString("GridEX7_DesignTimeLayout.LayoutString")
        Me.GridEX7.DesignTimeLayout = GridEX7_DesignTimeLayout
        Me.GridEX7.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.GridEX7.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.GridEX7.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GridEX7.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX7.GroupByBoxVisible = False
        Me.GridEX7.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX7.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.GridEX7.Location = New System.Drawing.Point(3, 5)
        Me.GridEX7.Name = "GridEX7"
        Me.GridEX7.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX7.ScrollBarWidth = 17
        Me.GridEX7.Size = New System.Drawing.Size(384, 517)
        Me.GridEX7.TabIndex = 278
        Me.GridEX7.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'TextBox7
        Me.TextBox7.Enabled = False
        Me.TextBox7.Location = New System.Drawing.Point(3, 526)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(115, 20)
        Me.TextBox7.TabIndex = 277
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(125, 526)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 13)
        Me.Label7.TabIndex = 276
        Me.Label7.Text = "تعداد"
        'ButtonX17
        Me.ButtonX17.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX17.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX17.Image = CType(resources.GetObject("ButtonX17.Image"), System.Drawing.Image)
        Me.ButtonX17.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX17.Location = New System.Drawing.Point(410, 320)
        Me.ButtonX17.Name = "ButtonX17"
        Me.ButtonX17.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX17.TabIndex = 258
        'ButtonX18
        Me.ButtonX18.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX18.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX18.Image = CType(resources.GetObject("ButtonX18.Image"), System.Drawing.Image)
        Me.ButtonX18.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX18.Location = New System.Drawing.Point(410, 293)
        Me.ButtonX18.Name = "ButtonX18"
        Me.ButtonX18.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX18.TabIndex = 259
        'ButtonX19
        Me.ButtonX19.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX19.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX19.Image = CType(resources.GetObject("ButtonX19.Image"), System.Drawing.Image)
        Me.ButtonX19.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX19.Location = New System.Drawing.Point(410, 218)
        Me.ButtonX19.Name = "ButtonX19"
        Me.ButtonX19.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX19.TabIndex = 260
        'ButtonX20
        Me.ButtonX20.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX20.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX20.Image = CType(resources.GetObject("ButtonX20.Image"), System.Drawing.Image)
        Me.ButtonX20.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX20.Location = New System.Drawing.Point(410, 191)
        Me.ButtonX20.Name = "ButtonX20"
        Me.ButtonX20.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX20.TabIndex = 255
        'GroupPanel8
        Me.GroupPanel8.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel8.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel8.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel8.Controls.Add(Me.GridEX8)
        Me.GroupPanel8.Controls.Add(Me.TextBox8)
        Me.GroupPanel8.Controls.Add(Me.Label8)
        Me.GroupPanel8.Location = New System.Drawing.Point(4, 5)
        Me.GroupPanel8.Name = "GroupPanel8"
        Me.GroupPanel8.Size = New System.Drawing.Size(394, 562)
        Me.GroupPanel8.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel8.Style.BackColorGradientAngle = 90
        Me.GroupPanel8.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel8.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel8.Style.BorderBottomWidth = 1
        Me.GroupPanel8.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel8.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel8.Style.BorderLeftWidth = 1
        Me.GroupPanel8.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel8.Style.BorderRightWidth = 1
        Me.GroupPanel8.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel8.Style.BorderTopWidth = 1
        Me.GroupPanel8.Style.CornerDiameter = 4
        Me.GroupPanel8.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel8.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel8.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel8.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel8.TabIndex = 256
        'GridEX8
        Me.GridEX8.AlternatingColors = True
        Me.GridEX8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridEX8.BackColor = System.Drawing.Color.WhiteSmoke
        GridEX8_DesignTimeLayout.LayoutString = resources.GetString("GridEX8_DesignTimeLayout.LayoutString")
        Me.GridEX8.DesignTimeLayout = GridEX8_DesignTimeLayout
        Me.GridEX8.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.GridEX8.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.GridEX8.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GridEX8.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX8.GroupByBoxVisible = False
        Me.GridEX8.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX8.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.GridEX8.Location = New System.Drawing.Point(2, 5)
        Me.GridEX8.Name = "GridEX8"
        Me.GridEX8.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX8.ScrollBarWidth = 17
        Me.GridEX8.Size = New System.Drawing.Size(384, 515)
        Me.GridEX8.TabIndex = 279
        Me.GridEX8.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'TextBox8
        Me.TextBox8.Enabled = False
        Me.TextBox8.Location = New System.Drawing.Point(3, 526)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(115, 20)
        Me.TextBox8.TabIndex = 278
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(124, 526)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 277
        Me.Label8.Text = "تعداد"
        'TabItem2
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "دهستان"
        'TabControlPanel6
        Me.TabControlPanel6.Controls.Add(Me.PanelEx5)
        Me.TabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel6.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel6.Name = "TabControlPanel6"
        Me.TabControlPanel6.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel6.Size = New System.Drawing.Size(851, 563)
        Me.TabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel6.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel6.Style.GradientAngle = 90
        Me.TabControlPanel6.TabIndex = 7
        Me.TabControlPanel6.TabItem = Me.TabItem6
        'PanelEx5
        Me.PanelEx5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx5.Controls.Add(Me.GroupPanel5)
        Me.PanelEx5.Controls.Add(Me.ButtonX13)
        Me.PanelEx5.Controls.Add(Me.ButtonX14)
        Me.PanelEx5.Controls.Add(Me.ButtonX15)
        Me.PanelEx5.Controls.Add(Me.ButtonX16)
        Me.PanelEx5.Controls.Add(Me.GroupPanel6)
        Me.PanelEx5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx5.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(849, 561)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx5.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 7
        'GroupPanel5
        Me.GroupPanel5.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel5.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel5.Controls.Add(Me.GridEX5)
        Me.GroupPanel5.Controls.Add(Me.TextBox5)
        Me.GroupPanel5.Controls.Add(Me.Label5)
        Me.GroupPanel5.Location = New System.Drawing.Point(448, 5)
        Me.GroupPanel5.Name = "GroupPanel5"
        Me.GroupPanel5.Size = New System.Drawing.Size(396, 565)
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
        Me.GroupPanel5.TabIndex = 257
        'GridEX5
        Me.GridEX5.AlternatingColors = True
        Me.GridEX5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridEX5.BackColor = System.Drawing.Color.WhiteSmoke
        GridEX5_DesignTimeLayout.LayoutString = resources.GetString("GridEX5_DesignTimeLayout.LayoutString")
        Me.GridEX5.DesignTimeLayout = GridEX5_DesignTimeLayout
        Me.GridEX5.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.GridEX5.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.GridEX5.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GridEX5.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX5.GroupByBoxVisible = False
        Me.GridEX5.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX5.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.GridEX5.Location = New System.Drawing.Point(5, 5)
        Me.GridEX5.Name = "GridEX5"
        Me.GridEX5.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX5.ScrollBarWidth = 17
        Me.GridEX5.Size = New System.Drawing.Size(381, 518)
        Me.GridEX5.TabIndex = 278
        Me.GridEX5.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'TextBox5
        Me.TextBox5.Enabled = False
        Me.TextBox5.Location = New System.Drawing.Point(5, 526)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(115, 20)
        Me.TextBox5.TabIndex = 277
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(127, 526)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 276
        Me.Label5.Text = "تعداد"
        'ButtonX13
        Me.ButtonX13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX13.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX13.Image = CType(resources.GetObject("ButtonX13.Image"), System.Drawing.Image)
        Me.ButtonX13.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX13.Location = New System.Drawing.Point(410, 320)
        Me.ButtonX13.Name = "ButtonX13"
        Me.ButtonX13.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX13.TabIndex = 258
        'ButtonX14
        Me.ButtonX14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX14.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX14.Image = CType(resources.GetObject("ButtonX14.Image"), System.Drawing.Image)
        Me.ButtonX14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX14.Location = New System.Drawing.Point(410, 293)
        Me.ButtonX14.Name = "ButtonX14"
        Me.ButtonX14.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX14.TabIndex = 259
        'ButtonX15
        Me.ButtonX15.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX15.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX15.Image = CType(resources.GetObject("ButtonX15.Image"), System.Drawing.Image)
        Me.ButtonX15.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX15.Location = New System.Drawing.Point(410, 218)
        Me.ButtonX15.Name = "ButtonX15"
        Me.ButtonX15.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX15.TabIndex = 260
        'ButtonX16
        Me.ButtonX16.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX16.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX16.Image = CType(resources.GetObject("ButtonX16.Image"), System.Drawing.Image)
        Me.ButtonX16.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX16.Location = New System.Drawing.Point(410, 191)
        Me.ButtonX16.Name = "ButtonX16"
        Me.ButtonX16.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX16.TabIndex = 255
        'GroupPanel6
        Me.GroupPanel6.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel6.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel6.Controls.Add(Me.GridEX6)
        Me.GroupPanel6.Controls.Add(Me.TextBox6)
        Me.GroupPanel6.Controls.Add(Me.Label6)
        Me.GroupPanel6.Location = New System.Drawing.Point(4, 5)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(394, 564)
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
        Me.GroupPanel6.TabIndex = 256
        'GridEX6
        Me.GridEX6.AlternatingColors = True
        Me.GridEX6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridEX6.BackColor = System.Drawing.Color.WhiteSmoke
        GridEX6_DesignTimeLayout.LayoutString = resources.GetString("GridEX6_DesignTimeLayout.LayoutString")
        Me.GridEX6.DesignTimeLayout = GridEX6_DesignTimeLayout
        Me.GridEX6.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.GridEX6.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.GridEX6.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GridEX6.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX6.GroupByBoxVisible = False
        Me.GridEX6.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX6.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.GridEX6.Location = New System.Drawing.Point(3, 4)
        Me.GridEX6.Name = "GridEX6"
        Me.GridEX6.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX6.ScrollBarWidth = 17
        Me.GridEX6.Size = New System.Drawing.Size(381, 516)
        Me.GridEX6.TabIndex = 279
        Me.GridEX6.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'TextBox6
        Me.TextBox6.Enabled = False
        Me.TextBox6.Location = New System.Drawing.Point(3, 526)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(115, 20)
        Me.TextBox6.TabIndex = 278
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(124, 526)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 277
        Me.Label6.Text = "تعداد"
        'TabItem6
        Me.TabItem6.AttachedControl = Me.TabControlPanel6
        Me.TabItem6.Name = "TabItem6"
        Me.TabItem6.Text = "بخش"
        'TabControlPanel4
        Me.TabControlPanel4.Controls.Add(Me.PanelEx6)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(851, 563)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.TabItem4
        'PanelEx6
        Me.PanelEx6.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx6.Controls.Add(Me.GroupPanel2)
        Me.PanelEx6.Controls.Add(Me.ButtonX7)
        Me.PanelEx6.Controls.Add(Me.ButtonX10)
        Me.PanelEx6.Controls.Add(Me.ButtonX11)
        Me.PanelEx6.Controls.Add(Me.ButtonX12)
        Me.PanelEx6.Controls.Add(Me.GroupPanel3)
        Me.PanelEx6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx6.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx6.Name = "PanelEx6"
        Me.PanelEx6.Size = New System.Drawing.Size(849, 561)
        Me.PanelEx6.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx6.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx6.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx6.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx6.Style.GradientAngle = 90
        Me.PanelEx6.TabIndex = 7
        'GroupPanel2
        Me.GroupPanel2.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.GridEX3)
        Me.GroupPanel2.Controls.Add(Me.TextBox3)
        Me.GroupPanel2.Controls.Add(Me.Label3)
        Me.GroupPanel2.Location = New System.Drawing.Point(448, 5)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(396, 565)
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
        Me.GroupPanel2.TabIndex = 257
        'GridEX3
        Me.GridEX3.AlternatingColors = True
        Me.GridEX3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridEX3.BackColor = System.Drawing.Color.WhiteSmoke
        GridEX3_DesignTimeLayout.LayoutString = resources.GetString("GridEX3_DesignTimeLayout.LayoutString")
        Me.GridEX3.DesignTimeLayout = GridEX3_DesignTimeLayout
        Me.GridEX3.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.GridEX3.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.GridEX3.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GridEX3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX3.GroupByBoxVisible = False
        Me.GridEX3.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX3.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.GridEX3.Location = New System.Drawing.Point(5, 5)
        Me.GridEX3.Name = "GridEX3"
        Me.GridEX3.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX3.ScrollBarWidth = 17
        Me.GridEX3.Size = New System.Drawing.Size(381, 514)
        Me.GridEX3.TabIndex = 278
        Me.GridEX3.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'TextBox3
        Me.TextBox3.Enabled = False
        Me.TextBox3.Location = New System.Drawing.Point(5, 525)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(115, 20)
        Me.TextBox3.TabIndex = 277
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(127, 525)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 276
        Me.Label3.Text = "تعداد"
        'ButtonX7
        Me.ButtonX7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX7.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX7.Image = CType(resources.GetObject("ButtonX7.Image"), System.Drawing.Image)
        Me.ButtonX7.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX7.Location = New System.Drawing.Point(410, 320)
        Me.ButtonX7.Name = "ButtonX7"
        Me.ButtonX7.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX7.TabIndex = 258
        'ButtonX10
        Me.ButtonX10.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX10.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX10.Image = CType(resources.GetObject("ButtonX10.Image"), System.Drawing.Image)
        Me.ButtonX10.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX10.Location = New System.Drawing.Point(410, 293)
        Me.ButtonX10.Name = "ButtonX10"
        Me.ButtonX10.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX10.TabIndex = 259
        'ButtonX11
        Me.ButtonX11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX11.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX11.Image = CType(resources.GetObject("ButtonX11.Image"), System.Drawing.Image)
        Me.ButtonX11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX11.Location = New System.Drawing.Point(410, 218)
        Me.ButtonX11.Name = "ButtonX11"
        Me.ButtonX11.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX11.TabIndex = 260
        'ButtonX12
        Me.ButtonX12.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX12.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX12.Image = CType(resources.GetObject("ButtonX12.Image"), System.Drawing.Image)
        Me.ButtonX12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX12.Location = New System.Drawing.Point(410, 191)
        Me.ButtonX12.Name = "ButtonX12"
        Me.ButtonX12.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX12.TabIndex = 255
        'GroupPanel3
        Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.GridEX4)
        Me.GroupPanel3.Controls.Add(Me.TextBox4)
        Me.GroupPanel3.Controls.Add(Me.Label4)
        Me.GroupPanel3.Location = New System.Drawing.Point(4, 5)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(394, 565)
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
        Me.GroupPanel3.TabIndex = 256
        'GridEX4
        Me.GridEX4.AlternatingColors = True
        Me.GridEX4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridEX4.BackColor = System.Drawing.Color.WhiteSmoke
        GridEX4_DesignTimeLayout.LayoutString = resources.GetString("GridEX4_DesignTimeLayout.LayoutString")
        Me.GridEX4.DesignTimeLayout = GridEX4_DesignTimeLayout
        Me.GridEX4.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.GridEX4.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.GridEX4.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GridEX4.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX4.GroupByBoxVisible = False
        Me.GridEX4.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX4.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.GridEX4.Location = New System.Drawing.Point(3, 5)
        Me.GridEX4.Name = "GridEX4"
        Me.GridEX4.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX4.ScrollBarWidth = 17
        Me.GridEX4.Size = New System.Drawing.Size(381, 514)
        Me.GridEX4.TabIndex = 279
        Me.GridEX4.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'TextBox4
        Me.TextBox4.Enabled = False
        Me.TextBox4.Location = New System.Drawing.Point(3, 525)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(115, 20)
        Me.TextBox4.TabIndex = 278
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(124, 525)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 277
        Me.Label4.Text = "تعداد"
        'TabItem4
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "شهرستان"
        'TabControlPanel1
        Me.TabControlPanel1.Controls.Add(Me.PanelEx2)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(851, 563)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TabItem1
        'PanelEx2
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx2.Controls.Add(Me.GroupPanel1)
        Me.PanelEx2.Controls.Add(Me.ButtonX5)
        Me.PanelEx2.Controls.Add(Me.ButtonX6)
        Me.PanelEx2.Controls.Add(Me.ButtonX8)
        Me.PanelEx2.Controls.Add(Me.ButtonX9)
        Me.PanelEx2.Controls.Add(Me.GroupPanel4)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(849, 561)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 6
        'GroupPanel1
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.TextBox11)
        Me.GroupPanel1.Controls.Add(Me.TextBox1)
        Me.GroupPanel1.Controls.Add(Me.Label1)
        Me.GroupPanel1.Controls.Add(Me.GridEX1)
        Me.GroupPanel1.Location = New System.Drawing.Point(448, 5)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(396, 547)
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
        Me.GroupPanel1.TabIndex = 257
        'TextBox11
        Me.TextBox11.Enabled = False
        Me.TextBox11.Location = New System.Drawing.Point(405, 312)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(62, 20)
        Me.TextBox11.TabIndex = 278
        'TextBox1
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(5, 518)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(115, 20)
        Me.TextBox1.TabIndex = 277
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(127, 518)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 276
        Me.Label1.Text = "تعداد"
        'GridEX1
        Me.GridEX1.AlternatingColors = True
        Me.GridEX1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridEX1.BackColor = System.Drawing.Color.WhiteSmoke
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("GridEX1_DesignTimeLayout.LayoutString")
        Me.GridEX1.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.GridEX1.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.GridEX1.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.GridEX1.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GridEX1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX1.GroupByBoxVisible = False
        Me.GridEX1.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX1.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.GridEX1.Location = New System.Drawing.Point(5, 5)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX1.ScrollBarWidth = 17
        Me.GridEX1.Size = New System.Drawing.Size(380, 507)
        Me.GridEX1.TabIndex = 275
        Me.GridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'ButtonX5
        Me.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX5.Image = CType(resources.GetObject("ButtonX5.Image"), System.Drawing.Image)
        Me.ButtonX5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX5.Location = New System.Drawing.Point(410, 320)
        Me.ButtonX5.Name = "ButtonX5"
        Me.ButtonX5.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX5.TabIndex = 258
        'ButtonX6
        Me.ButtonX6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX6.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX6.Image = CType(resources.GetObject("ButtonX6.Image"), System.Drawing.Image)
        Me.ButtonX6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX6.Location = New System.Drawing.Point(410, 293)
        Me.ButtonX6.Name = "ButtonX6"
        Me.ButtonX6.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX6.TabIndex = 259
        'ButtonX8
        Me.ButtonX8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX8.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX8.Image = CType(resources.GetObject("ButtonX8.Image"), System.Drawing.Image)
        Me.ButtonX8.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX8.Location = New System.Drawing.Point(410, 218)
        Me.ButtonX8.Name = "ButtonX8"
        Me.ButtonX8.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX8.TabIndex = 260
        'ButtonX9
        Me.ButtonX9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX9.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX9.Image = CType(resources.GetObject("ButtonX9.Image"), System.Drawing.Image)
        Me.ButtonX9.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX9.Location = New System.Drawing.Point(410, 191)
        Me.ButtonX9.Name = "ButtonX9"
        Me.ButtonX9.Size = New System.Drawing.Size(27, 25)
        Me.ButtonX9.TabIndex = 255
        'GroupPanel4
        Me.GroupPanel4.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel4.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.GridEX2)
        Me.GroupPanel4.Controls.Add(Me.TextBox2)
        Me.GroupPanel4.Controls.Add(Me.Label2)
        Me.GroupPanel4.Location = New System.Drawing.Point(4, 5)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(394, 547)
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
        Me.GroupPanel4.TabIndex = 256
        'GridEX2
        Me.GridEX2.AlternatingColors = True
        Me.GridEX2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridEX2.BackColor = System.Drawing.Color.WhiteSmoke
        GridEX2_DesignTimeLayout.LayoutString = resources.GetString("GridEX2_DesignTimeLayout.LayoutString")
        Me.GridEX2.DesignTimeLayout = GridEX2_DesignTimeLayout
        Me.GridEX2.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.GridEX2.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.GridEX2.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GridEX2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX2.GroupByBoxVisible = False
        Me.GridEX2.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX2.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.GridEX2.Location = New System.Drawing.Point(4, 7)
        Me.GridEX2.Name = "GridEX2"
        Me.GridEX2.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX2.ScrollBarWidth = 17
        Me.GridEX2.Size = New System.Drawing.Size(380, 505)
        Me.GridEX2.TabIndex = 279
        Me.GridEX2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'TextBox2
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(4, 518)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(115, 20)
        Me.TextBox2.TabIndex = 278
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(125, 518)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 277
        Me.Label2.Text = "تعداد"
        'TabItem1
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "استان"
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.انواعاستخدامToolStripMenuItem, Me.کپیخصوصیاتToolStripMenuItem, Me.جایگذاریخصوصیاتToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(175, 70)
        'انواعاستخدامToolStripMenuItem
        Me.انواعاستخدامToolStripMenuItem.Name = "انواعاستخدامToolStripMenuItem"
        Me.انواعاستخدامToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.انواعاستخدامToolStripMenuItem.Text = "انواع استخدام"
        'کپیخصوصیاتToolStripMenuItem
        Me.کپیخصوصیاتToolStripMenuItem.Name = "کپیخصوصیاتToolStripMenuItem"
        Me.کپیخصوصیاتToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.کپیخصوصیاتToolStripMenuItem.Text = "کپی خصوصیات"
        Me.کپیخصوصیاتToolStripMenuItem.Visible = False
        'جایگذاریخصوصیاتToolStripMenuItem
        Me.جایگذاریخصوصیاتToolStripMenuItem.Name = "جایگذاریخصوصیاتToolStripMenuItem"
        Me.جایگذاریخصوصیاتToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.جایگذاریخصوصیاتToolStripMenuItem.Text = "جایگذاری خصوصیات"
        Me.جایگذاریخصوصیاتToolStripMenuItem.Visible = False
        'TabItem3
        Me.TabItem3.AttachedControl = Me.TabControlPanel2
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "دهستان"
        'Frm_DasresiDehyari
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(876, 651)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_DasresiDehyari"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                                 گزارشات ت" & _
            "جمیعی"
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabControlPanel3.ResumeLayout(False)
        Me.PanelEx4.ResumeLayout(False)
        Me.GroupPanel9.ResumeLayout(False)
        Me.GroupPanel9.PerformLayout()
        CType(Me.GridEX9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel10.ResumeLayout(False)
        Me.GroupPanel10.PerformLayout()
        CType(Me.GridEX10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel2.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        Me.GroupPanel7.ResumeLayout(False)
        Me.GroupPanel7.PerformLayout()
        CType(Me.GridEX7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel8.ResumeLayout(False)
        Me.GroupPanel8.PerformLayout()
        CType(Me.GridEX8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel6.ResumeLayout(False)
        Me.PanelEx5.ResumeLayout(False)
        Me.GroupPanel5.ResumeLayout(False)
        Me.GroupPanel5.PerformLayout()
        CType(Me.GridEX5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel6.ResumeLayout(False)
        Me.GroupPanel6.PerformLayout()
        CType(Me.GridEX6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel4.ResumeLayout(False)
        Me.PanelEx6.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        CType(Me.GridEX3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel3.PerformLayout()
        CType(Me.GridEX4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel1.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel4.PerformLayout()
        CType(Me.GridEX2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
