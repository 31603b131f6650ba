Partial Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_GozareshTajmi))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX4 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX
        Me.BtnHesabDeh = New DevComponents.DotNetBar.ButtonX
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.TabControl2 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel8 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanelEx8 = New DevComponents.DotNetBar.PanelEx
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ButtonX6 = New DevComponents.DotNetBar.ButtonX
        Me.Button1 = New System.Windows.Forms.Button
        Me.TabItem7 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.t2 = New fensaro.TextboxX_chekadAll
        Me.t1 = New fensaro.TextboxX_chekadAll
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.c1 = New System.Windows.Forms.ComboBox
        Me.c2 = New System.Windows.Forms.ComboBox
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX5 = New DevComponents.DotNetBar.ButtonX
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel6 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ButtonX7 = New DevComponents.DotNetBar.ButtonX
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupPanel7 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX
        Me.tT18 = New fensaro.TextboxX_chekadAll
        Me.tT17 = New fensaro.TextboxX_chekadAll
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX
        Me.GroupPanel8 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.tT15 = New fensaro.TextboxX_chekadAll
        Me.tT14 = New fensaro.TextboxX_chekadAll
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.RadioButtonT1 = New System.Windows.Forms.RadioButton
        Me.RadioButtonT2 = New System.Windows.Forms.RadioButton
        Me.tT16 = New fensaro.TextboxX_chekadAll
        Me.tT13 = New fensaro.TextboxX_chekadAll
        Me.GroupPanel9 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX
        Me.cT3 = New System.Windows.Forms.ComboBox
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX
        Me.cT2 = New System.Windows.Forms.ComboBox
        Me.cT1 = New System.Windows.Forms.ComboBox
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX
        Me.TabItem6 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabControlPanel7 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanelEx7 = New DevComponents.DotNetBar.PanelEx
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.c4 = New System.Windows.Forms.ComboBox
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX
        Me.c3 = New System.Windows.Forms.ComboBox
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_chekadAll3 = New fensaro.TextboxX_chekadAll
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_chekadAll4 = New fensaro.TextboxX_chekadAll
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_chekadAll2 = New fensaro.TextboxX_chekadAll
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_chekadAll1 = New fensaro.TextboxX_chekadAll
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.tb4 = New fensaro.TextboxX_chekadAll
        Me.tb3 = New fensaro.TextboxX_chekadAll
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.tb1 = New fensaro.TextboxX_chekadAll
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.tb2 = New fensaro.TextboxX_chekadAll
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TabItem5 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.GroupPanel11 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.t11 = New fensaro.TextboxX_chekadAll
        Me.c11 = New System.Windows.Forms.ComboBox
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.c31 = New System.Windows.Forms.ComboBox
        Me.c21 = New System.Windows.Forms.ComboBox
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX12 = New DevComponents.DotNetBar.ButtonX
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.انواعاستخدامToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.کپیخصوصیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.جایگذاریخصوصیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabControlPanel8.SuspendLayout()
        Me.PanelEx8.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel4.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel3.SuspendLayout()
        Me.TabControlPanel6.SuspendLayout()
        Me.PanelEx5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel6.SuspendLayout()
        Me.GroupPanel7.SuspendLayout()
        Me.GroupPanel8.SuspendLayout()
        Me.GroupPanel9.SuspendLayout()
        Me.TabControlPanel5.SuspendLayout()
        Me.TabControlPanel7.SuspendLayout()
        Me.PanelEx7.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel3.SuspendLayout()
        Me.PanelEx4.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel2.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel4.SuspendLayout()
        Me.PanelEx6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel11.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.PanelEx1.Controls.Add(Me.ComboBox8)
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.Controls.Add(Me.ButtonX4)
        Me.PanelEx1.Controls.Add(Me.ButtonX3)
        Me.PanelEx1.Controls.Add(Me.ButtonX2)
        Me.PanelEx1.Controls.Add(Me.ButtonX1)
        Me.PanelEx1.Controls.Add(Me.BtnHesabDeh)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.TabControl2)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(607, 645)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 120
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"بودجه", "تفریغ بودجه", "تراز جامع", "اسناد", "مانده های یک حساب", "آمار درآمد و هزینه", "عملکرد مالی"})
        Me.ComboBox8.Location = New System.Drawing.Point(8, 33)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(249, 21)
        Me.ComboBox8.TabIndex = 155
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(258, 38)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(49, 15)
        Me.LabelX2.TabIndex = 154
        Me.LabelX2.Text = "نوع گزارش"
        Me.LabelX2.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'ButtonX4
        '
        Me.ButtonX4.AccessibleRole = System.Windows.Forms.AccessibleRole.PageTab
        Me.ButtonX4.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ButtonX4.Location = New System.Drawing.Point(313, 28)
        Me.ButtonX4.Name = "ButtonX4"
        Me.ButtonX4.Size = New System.Drawing.Size(56, 29)
        Me.ButtonX4.TabIndex = 152
        Me.ButtonX4.Text = "دهیاری"
        '
        'ButtonX3
        '
        Me.ButtonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PageTab
        Me.ButtonX3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ButtonX3.Location = New System.Drawing.Point(372, 28)
        Me.ButtonX3.Name = "ButtonX3"
        Me.ButtonX3.Size = New System.Drawing.Size(56, 29)
        Me.ButtonX3.TabIndex = 151
        Me.ButtonX3.Text = "دهستان"
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PageTab
        Me.ButtonX2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ButtonX2.Location = New System.Drawing.Point(431, 28)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(56, 29)
        Me.ButtonX2.TabIndex = 150
        Me.ButtonX2.Text = "بخش"
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PageTab
        Me.ButtonX1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ButtonX1.Location = New System.Drawing.Point(490, 28)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(56, 29)
        Me.ButtonX1.TabIndex = 149
        Me.ButtonX1.Text = "شهرستان"
        '
        'BtnHesabDeh
        '
        Me.BtnHesabDeh.AccessibleRole = System.Windows.Forms.AccessibleRole.PageTab
        Me.BtnHesabDeh.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.BtnHesabDeh.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.BtnHesabDeh.Location = New System.Drawing.Point(548, 28)
        Me.BtnHesabDeh.Name = "BtnHesabDeh"
        Me.BtnHesabDeh.Size = New System.Drawing.Size(56, 29)
        Me.BtnHesabDeh.TabIndex = 148
        Me.BtnHesabDeh.Text = "استان"
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.ToolStripButton9, Me.ToolStripButton1, Me.ToolStripButton3, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(607, 25)
        Me.BindingNavigator1.TabIndex = 147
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
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "& پیش نمایش چاپ- F7"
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
        'TabControl2
        '
        Me.TabControl2.BackColor = System.Drawing.Color.Transparent
        Me.TabControl2.CanReorderTabs = False
        Me.TabControl2.Controls.Add(Me.TabControlPanel1)
        Me.TabControl2.Controls.Add(Me.TabControlPanel8)
        Me.TabControl2.Controls.Add(Me.TabControlPanel6)
        Me.TabControl2.Controls.Add(Me.TabControlPanel5)
        Me.TabControl2.Controls.Add(Me.TabControlPanel3)
        Me.TabControl2.Controls.Add(Me.TabControlPanel2)
        Me.TabControl2.Controls.Add(Me.TabControlPanel4)
        Me.TabControl2.Location = New System.Drawing.Point(4, 63)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.TabControl2.SelectedTabIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(600, 580)
        Me.TabControl2.TabIndex = 0
        Me.TabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl2.Tabs.Add(Me.TabItem1)
        Me.TabControl2.Tabs.Add(Me.TabItem4)
        Me.TabControl2.Tabs.Add(Me.TabItem6)
        Me.TabControl2.Tabs.Add(Me.TabItem2)
        Me.TabControl2.Tabs.Add(Me.TabItem3)
        Me.TabControl2.Tabs.Add(Me.TabItem5)
        Me.TabControl2.Tabs.Add(Me.TabItem7)
        Me.TabControl2.Text = "a"
        '
        'TabControlPanel8
        '
        Me.TabControlPanel8.Controls.Add(Me.PanelEx8)
        Me.TabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel8.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel8.Name = "TabControlPanel8"
        Me.TabControlPanel8.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel8.Size = New System.Drawing.Size(600, 554)
        Me.TabControlPanel8.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel8.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel8.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel8.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel8.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel8.Style.GradientAngle = 90
        Me.TabControlPanel8.TabIndex = 11
        Me.TabControlPanel8.TabItem = Me.TabItem7
        '
        'PanelEx8
        '
        Me.PanelEx8.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx8.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx8.Controls.Add(Me.PictureBox7)
        Me.PanelEx8.Controls.Add(Me.GroupPanel4)
        Me.PanelEx8.Controls.Add(Me.Button1)
        Me.PanelEx8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx8.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx8.Name = "PanelEx8"
        Me.PanelEx8.Size = New System.Drawing.Size(598, 552)
        Me.PanelEx8.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx8.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx8.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx8.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx8.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx8.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx8.Style.GradientAngle = 90
        Me.PanelEx8.TabIndex = 15
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(2, 105)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(592, 445)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox7.TabIndex = 30
        Me.PictureBox7.TabStop = False
        '
        'GroupPanel4
        '
        Me.GroupPanel4.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.ButtonX6)
        Me.GroupPanel4.Location = New System.Drawing.Point(3, 3)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(593, 96)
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
        Me.GroupPanel4.TabIndex = 29
        Me.GroupPanel4.Text = "انتخاب حساب"
        '
        'ButtonX6
        '
        Me.ButtonX6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX6.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX6.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.ButtonX6.Image = CType(resources.GetObject("ButtonX6.Image"), System.Drawing.Image)
        Me.ButtonX6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonX6.Location = New System.Drawing.Point(254, 3)
        Me.ButtonX6.Name = "ButtonX6"
        Me.ButtonX6.Size = New System.Drawing.Size(78, 70)
        Me.ButtonX6.TabIndex = 27
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-90, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TabItem7
        '
        Me.TabItem7.AttachedControl = Me.TabControlPanel8
        Me.TabItem7.Name = "TabItem7"
        Me.TabItem7.Text = "عملکرد مالی"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.PanelEx2)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(600, 554)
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
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx2.Controls.Add(Me.PictureBox1)
        Me.PanelEx2.Controls.Add(Me.GroupPanel3)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(598, 552)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 6
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 155)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(589, 388)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 29
        Me.PictureBox1.TabStop = False
        '
        'GroupPanel3
        '
        Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.t2)
        Me.GroupPanel3.Controls.Add(Me.t1)
        Me.GroupPanel3.Controls.Add(Me.LabelX1)
        Me.GroupPanel3.Controls.Add(Me.c1)
        Me.GroupPanel3.Controls.Add(Me.c2)
        Me.GroupPanel3.Controls.Add(Me.LabelX3)
        Me.GroupPanel3.Controls.Add(Me.LabelX4)
        Me.GroupPanel3.Controls.Add(Me.ButtonX5)
        Me.GroupPanel3.Location = New System.Drawing.Point(6, 3)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(587, 146)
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
        Me.GroupPanel3.TabIndex = 19
        Me.GroupPanel3.Text = "شرایط گزارش "
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Enabled = False
        Me.t2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t2.Location = New System.Drawing.Point(49, 79)
        Me.t2.MaxLength = 6
        Me.t2.Name = "t2"
        Me.t2.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.t2.Size = New System.Drawing.Size(345, 20)
        Me.t2.TabIndex = 34
        Me.t2.TypeAll = fensaro.TypeAll.Numeric
        Me.t2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t1.Location = New System.Drawing.Point(391, 79)
        Me.t1.MaxLength = 6
        Me.t1.Name = "t1"
        Me.t1.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.t1.ReadOnly = True
        Me.t1.Size = New System.Drawing.Size(85, 20)
        Me.t1.TabIndex = 13
        Me.t1.TypeAll = fensaro.TypeAll.Numeric
        Me.t1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t1.WatermarkText = "انتخاب با F1"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.Location = New System.Drawing.Point(509, 80)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(23, 15)
        Me.LabelX1.TabIndex = 33
        Me.LabelX1.Text = "پروژه"
        '
        'c1
        '
        Me.c1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c1.FormattingEnabled = True
        Me.c1.Items.AddRange(New Object() {"بودجه پیشنهادی", "بودجه مصوب", "اصلاح و متمم پیشنهادی بودجه", "اصلاح و متمم مصوب بودجه", "فرم خالی"})
        Me.c1.Location = New System.Drawing.Point(305, 25)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(171, 21)
        Me.c1.TabIndex = 30
        '
        'c2
        '
        Me.c2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c2.FormattingEnabled = True
        Me.c2.Items.AddRange(New Object() {"1- درآمد ها و منابع تامین اعتبار دهیاری", "2- جدول تعیین سهم اعتبارات جاری و عمرانی از درآمدها و منابع تامین اعتبار", "3- وظیفه خدمات اداری ", "4- وظیفه خدمات روستایی  ", "5- برآورد مجموع اعتبارات جاری", "6- برآورد اعتبار اجرای پروژه ها ، طرح ها و برنامه های وظیفه عمران روستایی", "7- فرم مشخصات پروژه ها", "8- خلاصه کل درآمدها و اعتبارات دهیاری"})
        Me.c2.Location = New System.Drawing.Point(49, 52)
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(427, 21)
        Me.c2.TabIndex = 29
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.Location = New System.Drawing.Point(514, 54)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(18, 15)
        Me.LabelX3.TabIndex = 28
        Me.LabelX3.Text = "فرم"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.Location = New System.Drawing.Point(486, 27)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(46, 15)
        Me.LabelX4.TabIndex = 20
        Me.LabelX4.Text = "نوع بودجه"
        '
        'ButtonX5
        '
        Me.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.ButtonX5.Image = CType(resources.GetObject("ButtonX5.Image"), System.Drawing.Image)
        Me.ButtonX5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX5.Location = New System.Drawing.Point(2, 395)
        Me.ButtonX5.Name = "ButtonX5"
        Me.ButtonX5.Size = New System.Drawing.Size(76, 23)
        Me.ButtonX5.TabIndex = 19
        Me.ButtonX5.Text = "انتخاب همه"
        Me.ButtonX5.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "بودجه"
        '
        'TabControlPanel6
        '
        Me.TabControlPanel6.Controls.Add(Me.PanelEx5)
        Me.TabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel6.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel6.Name = "TabControlPanel6"
        Me.TabControlPanel6.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel6.Size = New System.Drawing.Size(600, 554)
        Me.TabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel6.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel6.Style.GradientAngle = 90
        Me.TabControlPanel6.TabIndex = 7
        Me.TabControlPanel6.TabItem = Me.TabItem6
        '
        'PanelEx5
        '
        Me.PanelEx5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx5.Controls.Add(Me.PictureBox4)
        Me.PanelEx5.Controls.Add(Me.GroupPanel6)
        Me.PanelEx5.Controls.Add(Me.Button3)
        Me.PanelEx5.Controls.Add(Me.GroupPanel7)
        Me.PanelEx5.Controls.Add(Me.GroupPanel8)
        Me.PanelEx5.Controls.Add(Me.GroupPanel9)
        Me.PanelEx5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx5.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(598, 552)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx5.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 14
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(2, 351)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(592, 199)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 30
        Me.PictureBox4.TabStop = False
        '
        'GroupPanel6
        '
        Me.GroupPanel6.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel6.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel6.Controls.Add(Me.ButtonX7)
        Me.GroupPanel6.Location = New System.Drawing.Point(3, 3)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(593, 96)
        '
        '
        '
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
        Me.GroupPanel6.TabIndex = 29
        Me.GroupPanel6.Text = "انتخاب حساب"
        '
        'ButtonX7
        '
        Me.ButtonX7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX7.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX7.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.ButtonX7.Image = CType(resources.GetObject("ButtonX7.Image"), System.Drawing.Image)
        Me.ButtonX7.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonX7.Location = New System.Drawing.Point(254, 3)
        Me.ButtonX7.Name = "ButtonX7"
        Me.ButtonX7.Size = New System.Drawing.Size(78, 70)
        Me.ButtonX7.TabIndex = 27
        '
        'Button3
        '
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Location = New System.Drawing.Point(-90, 2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupPanel7
        '
        Me.GroupPanel7.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel7.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel7.Controls.Add(Me.LabelX23)
        Me.GroupPanel7.Controls.Add(Me.tT18)
        Me.GroupPanel7.Controls.Add(Me.tT17)
        Me.GroupPanel7.Controls.Add(Me.LabelX24)
        Me.GroupPanel7.Location = New System.Drawing.Point(3, 202)
        Me.GroupPanel7.Name = "GroupPanel7"
        Me.GroupPanel7.Size = New System.Drawing.Size(592, 51)
        '
        '
        '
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
        Me.GroupPanel7.TabIndex = 28
        '
        'LabelX23
        '
        Me.LabelX23.AutoSize = True
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.Location = New System.Drawing.Point(181, 16)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(9, 15)
        Me.LabelX23.TabIndex = 16
        Me.LabelX23.Text = "تا"
        Me.LabelX23.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'tT18
        '
        Me.tT18.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tT18.Border.Class = "TextBoxBorder"
        Me.tT18.Location = New System.Drawing.Point(33, 14)
        Me.tT18.MaxLength = 30
        Me.tT18.Name = "tT18"
        Me.tT18.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.tT18.Size = New System.Drawing.Size(128, 20)
        Me.tT18.TabIndex = 15
        Me.tT18.TypeAll = fensaro.TypeAll.Numeric
        Me.tT18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'tT17
        '
        Me.tT17.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tT17.Border.Class = "TextBoxBorder"
        Me.tT17.Location = New System.Drawing.Point(375, 14)
        Me.tT17.MaxLength = 30
        Me.tT17.Name = "tT17"
        Me.tT17.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.tT17.Size = New System.Drawing.Size(128, 20)
        Me.tT17.TabIndex = 14
        Me.tT17.TypeAll = fensaro.TypeAll.Numeric
        Me.tT17.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'LabelX24
        '
        Me.LabelX24.AutoSize = True
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.Location = New System.Drawing.Point(509, 16)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(38, 15)
        Me.LabelX24.TabIndex = 0
        Me.LabelX24.Text = "مبلغ از "
        Me.LabelX24.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'GroupPanel8
        '
        Me.GroupPanel8.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel8.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel8.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel8.Controls.Add(Me.tT15)
        Me.GroupPanel8.Controls.Add(Me.tT14)
        Me.GroupPanel8.Controls.Add(Me.LabelX5)
        Me.GroupPanel8.Controls.Add(Me.LabelX6)
        Me.GroupPanel8.Controls.Add(Me.RadioButtonT1)
        Me.GroupPanel8.Controls.Add(Me.RadioButtonT2)
        Me.GroupPanel8.Controls.Add(Me.tT16)
        Me.GroupPanel8.Controls.Add(Me.tT13)
        Me.GroupPanel8.Location = New System.Drawing.Point(3, 105)
        Me.GroupPanel8.Name = "GroupPanel8"
        Me.GroupPanel8.Size = New System.Drawing.Size(593, 91)
        '
        '
        '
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
        Me.GroupPanel8.TabIndex = 27
        Me.GroupPanel8.Text = "براساس"
        '
        'tT15
        '
        Me.tT15.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tT15.Border.Class = "TextBoxBorder"
        Me.tT15.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tT15.Location = New System.Drawing.Point(289, 38)
        Me.tT15.MaxLength = 10
        Me.tT15.Name = "tT15"
        Me.tT15.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.tT15.Size = New System.Drawing.Size(85, 20)
        Me.tT15.TabIndex = 21
        Me.tT15.TypeAll = fensaro.TypeAll.Numeric
        Me.tT15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'tT14
        '
        Me.tT14.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tT14.Border.Class = "TextBoxBorder"
        Me.tT14.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tT14.Location = New System.Drawing.Point(138, 12)
        Me.tT14.MaxLength = 6
        Me.tT14.Name = "tT14"
        Me.tT14.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.tT14.Size = New System.Drawing.Size(85, 20)
        Me.tT14.TabIndex = 20
        Me.tT14.TypeAll = fensaro.TypeAll.Numeric
        Me.tT14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.Location = New System.Drawing.Point(238, 40)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(9, 15)
        Me.LabelX5.TabIndex = 19
        Me.LabelX5.Text = "تا"
        Me.LabelX5.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.Location = New System.Drawing.Point(238, 14)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(9, 15)
        Me.LabelX6.TabIndex = 18
        Me.LabelX6.Text = "تا"
        Me.LabelX6.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'RadioButtonT1
        '
        Me.RadioButtonT1.AutoSize = True
        Me.RadioButtonT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButtonT1.Location = New System.Drawing.Point(392, 12)
        Me.RadioButtonT1.Name = "RadioButtonT1"
        Me.RadioButtonT1.Size = New System.Drawing.Size(56, 17)
        Me.RadioButtonT1.TabIndex = 17
        Me.RadioButtonT1.Text = "سند از"
        Me.RadioButtonT1.UseVisualStyleBackColor = True
        '
        'RadioButtonT2
        '
        Me.RadioButtonT2.AutoSize = True
        Me.RadioButtonT2.Checked = True
        Me.RadioButtonT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButtonT2.Location = New System.Drawing.Point(389, 40)
        Me.RadioButtonT2.Name = "RadioButtonT2"
        Me.RadioButtonT2.Size = New System.Drawing.Size(59, 17)
        Me.RadioButtonT2.TabIndex = 16
        Me.RadioButtonT2.TabStop = True
        Me.RadioButtonT2.Text = "تاریخ از "
        Me.RadioButtonT2.UseVisualStyleBackColor = True
        '
        'tT16
        '
        Me.tT16.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tT16.Border.Class = "TextBoxBorder"
        Me.tT16.Location = New System.Drawing.Point(138, 38)
        Me.tT16.MaxLength = 10
        Me.tT16.Name = "tT16"
        Me.tT16.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.tT16.Size = New System.Drawing.Size(85, 20)
        Me.tT16.TabIndex = 15
        Me.tT16.TypeAll = fensaro.TypeAll.Numeric
        Me.tT16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'tT13
        '
        Me.tT13.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tT13.Border.Class = "TextBoxBorder"
        Me.tT13.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tT13.Location = New System.Drawing.Point(289, 12)
        Me.tT13.MaxLength = 6
        Me.tT13.Name = "tT13"
        Me.tT13.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.tT13.Size = New System.Drawing.Size(85, 20)
        Me.tT13.TabIndex = 14
        Me.tT13.TypeAll = fensaro.TypeAll.Numeric
        Me.tT13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'GroupPanel9
        '
        Me.GroupPanel9.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel9.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel9.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel9.Controls.Add(Me.LabelX27)
        Me.GroupPanel9.Controls.Add(Me.cT3)
        Me.GroupPanel9.Controls.Add(Me.LabelX28)
        Me.GroupPanel9.Controls.Add(Me.cT2)
        Me.GroupPanel9.Controls.Add(Me.cT1)
        Me.GroupPanel9.Controls.Add(Me.LabelX29)
        Me.GroupPanel9.Location = New System.Drawing.Point(3, 259)
        Me.GroupPanel9.Name = "GroupPanel9"
        Me.GroupPanel9.Size = New System.Drawing.Size(592, 86)
        '
        '
        '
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
        Me.GroupPanel9.TabIndex = 26
        Me.GroupPanel9.Text = "نحوه نمایش"
        '
        'LabelX27
        '
        Me.LabelX27.AutoSize = True
        Me.LabelX27.BackColor = System.Drawing.Color.Transparent
        Me.LabelX27.Location = New System.Drawing.Point(134, 25)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(55, 15)
        Me.LabelX27.TabIndex = 49
        Me.LabelX27.Text = "نحوه نمایش"
        Me.LabelX27.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'cT3
        '
        Me.cT3.BackColor = System.Drawing.Color.White
        Me.cT3.FormattingEnabled = True
        Me.cT3.Items.AddRange(New Object() {"مانده غير صفر", "مانده صفر", "همه حسابها"})
        Me.cT3.Location = New System.Drawing.Point(24, 22)
        Me.cT3.Name = "cT3"
        Me.cT3.Size = New System.Drawing.Size(104, 21)
        Me.cT3.TabIndex = 48
        '
        'LabelX28
        '
        Me.LabelX28.AutoSize = True
        Me.LabelX28.BackColor = System.Drawing.Color.Transparent
        Me.LabelX28.Location = New System.Drawing.Point(325, 25)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(40, 15)
        Me.LabelX28.TabIndex = 0
        Me.LabelX28.Text = "نوع سند"
        Me.LabelX28.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'cT2
        '
        Me.cT2.FormattingEnabled = True
        Me.cT2.Items.AddRange(New Object() {"اسناد موقت", "اسناد پيش نويس ", "اسناد دايم", "کلیه اسناد"})
        Me.cT2.Location = New System.Drawing.Point(215, 22)
        Me.cT2.Name = "cT2"
        Me.cT2.Size = New System.Drawing.Size(104, 21)
        Me.cT2.TabIndex = 47
        Me.cT2.Text = "اسناد موقت"
        '
        'cT1
        '
        Me.cT1.FormattingEnabled = True
        Me.cT1.Items.AddRange(New Object() {"چهار ستونی ", "دو ستونی"})
        Me.cT1.Location = New System.Drawing.Point(399, 22)
        Me.cT1.Name = "cT1"
        Me.cT1.Size = New System.Drawing.Size(104, 21)
        Me.cT1.TabIndex = 46
        Me.cT1.Text = "چهار ستونی "
        '
        'LabelX29
        '
        Me.LabelX29.AutoSize = True
        Me.LabelX29.BackColor = System.Drawing.Color.Transparent
        Me.LabelX29.Location = New System.Drawing.Point(509, 25)
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.Size = New System.Drawing.Size(53, 15)
        Me.LabelX29.TabIndex = 44
        Me.LabelX29.Text = "تعداد ستون"
        Me.LabelX29.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'TabItem6
        '
        Me.TabItem6.AttachedControl = Me.TabControlPanel6
        Me.TabItem6.Name = "TabItem6"
        Me.TabItem6.Text = "تراز جامع"
        '
        'TabControlPanel5
        '
        Me.TabControlPanel5.Controls.Add(Me.TabControlPanel7)
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel5.Size = New System.Drawing.Size(600, 554)
        Me.TabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel5.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel5.Style.GradientAngle = 90
        Me.TabControlPanel5.TabIndex = 10
        Me.TabControlPanel5.TabItem = Me.TabItem5
        '
        'TabControlPanel7
        '
        Me.TabControlPanel7.Controls.Add(Me.PanelEx7)
        Me.TabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel7.Location = New System.Drawing.Point(1, 1)
        Me.TabControlPanel7.Name = "TabControlPanel7"
        Me.TabControlPanel7.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel7.Size = New System.Drawing.Size(598, 552)
        Me.TabControlPanel7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel7.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel7.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel7.Style.GradientAngle = 90
        Me.TabControlPanel7.TabIndex = 10
        Me.TabControlPanel7.TabItem = Me.TabItem3
        '
        'PanelEx7
        '
        Me.PanelEx7.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx7.Controls.Add(Me.GroupPanel2)
        Me.PanelEx7.Controls.Add(Me.PictureBox6)
        Me.PanelEx7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx7.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx7.Name = "PanelEx7"
        Me.PanelEx7.Size = New System.Drawing.Size(596, 550)
        Me.PanelEx7.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx7.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx7.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx7.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx7.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx7.Style.GradientAngle = 90
        Me.PanelEx7.TabIndex = 8
        '
        'GroupPanel2
        '
        Me.GroupPanel2.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.c4)
        Me.GroupPanel2.Controls.Add(Me.LabelX19)
        Me.GroupPanel2.Controls.Add(Me.c3)
        Me.GroupPanel2.Controls.Add(Me.LabelX17)
        Me.GroupPanel2.Controls.Add(Me.TextboxX_chekadAll3)
        Me.GroupPanel2.Controls.Add(Me.LabelX18)
        Me.GroupPanel2.Controls.Add(Me.TextboxX_chekadAll4)
        Me.GroupPanel2.Location = New System.Drawing.Point(2, 8)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(593, 82)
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
        Me.GroupPanel2.TabIndex = 30
        '
        'c4
        '
        Me.c4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c4.FormattingEnabled = True
        Me.c4.Items.AddRange(New Object() {"ریال", "هزار ریال", "میلیون ریال"})
        Me.c4.Location = New System.Drawing.Point(54, 15)
        Me.c4.Name = "c4"
        Me.c4.Size = New System.Drawing.Size(120, 21)
        Me.c4.TabIndex = 56
        '
        'LabelX19
        '
        Me.LabelX19.AutoSize = True
        Me.LabelX19.Location = New System.Drawing.Point(191, 17)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(76, 15)
        Me.LabelX19.TabIndex = 55
        Me.LabelX19.Text = "ضرب ارقام بودجه"
        '
        'c3
        '
        Me.c3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c3.FormattingEnabled = True
        Me.c3.Items.AddRange(New Object() {"کل", "معین", "تفصیلی1", "تفصیلی2"})
        Me.c3.Location = New System.Drawing.Point(372, 12)
        Me.c3.Name = "c3"
        Me.c3.Size = New System.Drawing.Size(128, 21)
        Me.c3.TabIndex = 54
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        Me.LabelX17.Location = New System.Drawing.Point(517, 14)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(28, 15)
        Me.LabelX17.TabIndex = 53
        Me.LabelX17.Text = "سطح"
        '
        'TextboxX_chekadAll3
        '
        Me.TextboxX_chekadAll3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_chekadAll3.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll3.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_chekadAll3.Location = New System.Drawing.Point(54, 40)
        Me.TextboxX_chekadAll3.MaxLength = 10
        Me.TextboxX_chekadAll3.Name = "TextboxX_chekadAll3"
        Me.TextboxX_chekadAll3.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.TextboxX_chekadAll3.Size = New System.Drawing.Size(320, 20)
        Me.TextboxX_chekadAll3.TabIndex = 29
        Me.TextboxX_chekadAll3.TypeAll = fensaro.TypeAll.String
        Me.TextboxX_chekadAll3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'LabelX18
        '
        Me.LabelX18.AutoSize = True
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.Location = New System.Drawing.Point(512, 42)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(33, 15)
        Me.LabelX18.TabIndex = 28
        Me.LabelX18.Text = "حساب"
        Me.LabelX18.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'TextboxX_chekadAll4
        '
        Me.TextboxX_chekadAll4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_chekadAll4.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll4.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_chekadAll4.Location = New System.Drawing.Point(372, 40)
        Me.TextboxX_chekadAll4.MaxLength = 10
        Me.TextboxX_chekadAll4.Name = "TextboxX_chekadAll4"
        Me.TextboxX_chekadAll4.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.TextboxX_chekadAll4.ReadOnly = True
        Me.TextboxX_chekadAll4.Size = New System.Drawing.Size(128, 20)
        Me.TextboxX_chekadAll4.TabIndex = 27
        Me.TextboxX_chekadAll4.TypeAll = fensaro.TypeAll.Numeric
        Me.TextboxX_chekadAll4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextboxX_chekadAll4.WatermarkText = "انتخاب با F1"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(5, 3)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(589, 540)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox6.TabIndex = 29
        Me.PictureBox6.TabStop = False
        '
        'TabItem3
        '
        Me.TabItem3.AttachedControl = Me.TabControlPanel3
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "مانده های یک حساب"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.PanelEx4)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(600, 554)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 9
        Me.TabControlPanel3.TabItem = Me.TabItem3
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx4.Controls.Add(Me.GroupPanel1)
        Me.PanelEx4.Controls.Add(Me.PictureBox3)
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx4.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(598, 552)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 8
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.ComboBox1)
        Me.GroupPanel1.Controls.Add(Me.LabelX16)
        Me.GroupPanel1.Controls.Add(Me.TextboxX_chekadAll2)
        Me.GroupPanel1.Controls.Add(Me.LabelX15)
        Me.GroupPanel1.Controls.Add(Me.TextboxX_chekadAll1)
        Me.GroupPanel1.Controls.Add(Me.LabelX14)
        Me.GroupPanel1.Controls.Add(Me.LabelX12)
        Me.GroupPanel1.Controls.Add(Me.tb4)
        Me.GroupPanel1.Controls.Add(Me.tb3)
        Me.GroupPanel1.Controls.Add(Me.LabelX13)
        Me.GroupPanel1.Controls.Add(Me.tb1)
        Me.GroupPanel1.Controls.Add(Me.LabelX11)
        Me.GroupPanel1.Controls.Add(Me.tb2)
        Me.GroupPanel1.Location = New System.Drawing.Point(2, 8)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(593, 143)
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
        Me.GroupPanel1.TabIndex = 30
        Me.GroupPanel1.Text = "براساس"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"کل", "معین", "تفصیلی1", "تفصیلی2"})
        Me.ComboBox1.Location = New System.Drawing.Point(370, 11)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(128, 21)
        Me.ComboBox1.TabIndex = 52
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.Location = New System.Drawing.Point(515, 13)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(28, 15)
        Me.LabelX16.TabIndex = 51
        Me.LabelX16.Text = "سطح"
        '
        'TextboxX_chekadAll2
        '
        Me.TextboxX_chekadAll2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_chekadAll2.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_chekadAll2.Location = New System.Drawing.Point(44, 38)
        Me.TextboxX_chekadAll2.MaxLength = 10
        Me.TextboxX_chekadAll2.Name = "TextboxX_chekadAll2"
        Me.TextboxX_chekadAll2.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.TextboxX_chekadAll2.Size = New System.Drawing.Size(328, 20)
        Me.TextboxX_chekadAll2.TabIndex = 29
        Me.TextboxX_chekadAll2.TypeAll = fensaro.TypeAll.String
        Me.TextboxX_chekadAll2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.Location = New System.Drawing.Point(510, 40)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(33, 15)
        Me.LabelX15.TabIndex = 28
        Me.LabelX15.Text = "حساب"
        Me.LabelX15.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'TextboxX_chekadAll1
        '
        Me.TextboxX_chekadAll1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_chekadAll1.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_chekadAll1.Location = New System.Drawing.Point(370, 38)
        Me.TextboxX_chekadAll1.MaxLength = 10
        Me.TextboxX_chekadAll1.Name = "TextboxX_chekadAll1"
        Me.TextboxX_chekadAll1.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.TextboxX_chekadAll1.ReadOnly = True
        Me.TextboxX_chekadAll1.Size = New System.Drawing.Size(128, 20)
        Me.TextboxX_chekadAll1.TabIndex = 27
        Me.TextboxX_chekadAll1.TypeAll = fensaro.TypeAll.Numeric
        Me.TextboxX_chekadAll1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextboxX_chekadAll1.WatermarkText = "انتخاب با F1"
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.Location = New System.Drawing.Point(504, 64)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(39, 15)
        Me.LabelX14.TabIndex = 26
        Me.LabelX14.Text = "تاریخ از "
        Me.LabelX14.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.Location = New System.Drawing.Point(178, 91)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(9, 15)
        Me.LabelX12.TabIndex = 25
        Me.LabelX12.Text = "تا"
        Me.LabelX12.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'tb4
        '
        Me.tb4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tb4.Border.Class = "TextBoxBorder"
        Me.tb4.Location = New System.Drawing.Point(44, 91)
        Me.tb4.MaxLength = 15
        Me.tb4.Name = "tb4"
        Me.tb4.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.tb4.Size = New System.Drawing.Size(128, 20)
        Me.tb4.TabIndex = 24
        Me.tb4.TypeAll = fensaro.TypeAll.Price
        Me.tb4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'tb3
        '
        Me.tb3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tb3.Border.Class = "TextBoxBorder"
        Me.tb3.Location = New System.Drawing.Point(370, 91)
        Me.tb3.MaxLength = 15
        Me.tb3.Name = "tb3"
        Me.tb3.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.tb3.Size = New System.Drawing.Size(128, 20)
        Me.tb3.TabIndex = 23
        Me.tb3.TypeAll = fensaro.TypeAll.Price
        Me.tb3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.Location = New System.Drawing.Point(505, 91)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(38, 15)
        Me.LabelX13.TabIndex = 22
        Me.LabelX13.Text = "مبلغ از "
        Me.LabelX13.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'tb1
        '
        Me.tb1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tb1.Border.Class = "TextBoxBorder"
        Me.tb1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tb1.Location = New System.Drawing.Point(370, 64)
        Me.tb1.MaxLength = 10
        Me.tb1.Name = "tb1"
        Me.tb1.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.tb1.Size = New System.Drawing.Size(128, 20)
        Me.tb1.TabIndex = 21
        Me.tb1.TypeAll = fensaro.TypeAll.Date
        Me.tb1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.Location = New System.Drawing.Point(178, 64)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(9, 15)
        Me.LabelX11.TabIndex = 19
        Me.LabelX11.Text = "تا"
        Me.LabelX11.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'tb2
        '
        Me.tb2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tb2.Border.Class = "TextBoxBorder"
        Me.tb2.Location = New System.Drawing.Point(44, 64)
        Me.tb2.MaxLength = 10
        Me.tb2.Name = "tb2"
        Me.tb2.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.tb2.Size = New System.Drawing.Size(128, 20)
        Me.tb2.TabIndex = 15
        Me.tb2.TypeAll = fensaro.TypeAll.Date
        Me.tb2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(5, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(589, 540)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 29
        Me.PictureBox3.TabStop = False
        '
        'TabItem5
        '
        Me.TabItem5.AttachedControl = Me.TabControlPanel5
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.Text = "آمار درآمد و هزینه"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.PanelEx3)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(600, 554)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 8
        Me.TabControlPanel2.TabItem = Me.TabItem2
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx3.Controls.Add(Me.PictureBox2)
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx3.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(598, 552)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 7
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(5, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(589, 540)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 29
        Me.PictureBox2.TabStop = False
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "اسناد"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.PanelEx6)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(600, 554)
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
        'PanelEx6
        '
        Me.PanelEx6.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx6.Controls.Add(Me.PictureBox5)
        Me.PanelEx6.Controls.Add(Me.GroupPanel11)
        Me.PanelEx6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx6.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx6.Name = "PanelEx6"
        Me.PanelEx6.Size = New System.Drawing.Size(598, 552)
        Me.PanelEx6.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx6.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx6.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx6.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx6.Style.GradientAngle = 90
        Me.PanelEx6.TabIndex = 6
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(3, 188)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(593, 361)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox5.TabIndex = 29
        Me.PictureBox5.TabStop = False
        '
        'GroupPanel11
        '
        Me.GroupPanel11.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel11.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel11.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel11.Controls.Add(Me.t11)
        Me.GroupPanel11.Controls.Add(Me.c11)
        Me.GroupPanel11.Controls.Add(Me.LabelX7)
        Me.GroupPanel11.Controls.Add(Me.c31)
        Me.GroupPanel11.Controls.Add(Me.c21)
        Me.GroupPanel11.Controls.Add(Me.LabelX8)
        Me.GroupPanel11.Controls.Add(Me.LabelX9)
        Me.GroupPanel11.Controls.Add(Me.LabelX10)
        Me.GroupPanel11.Controls.Add(Me.ButtonX12)
        Me.GroupPanel11.Location = New System.Drawing.Point(3, 6)
        Me.GroupPanel11.Name = "GroupPanel11"
        Me.GroupPanel11.Size = New System.Drawing.Size(592, 174)
        '
        '
        '
        Me.GroupPanel11.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel11.Style.BackColorGradientAngle = 90
        Me.GroupPanel11.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel11.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel11.Style.BorderBottomWidth = 1
        Me.GroupPanel11.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel11.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel11.Style.BorderLeftWidth = 1
        Me.GroupPanel11.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel11.Style.BorderRightWidth = 1
        Me.GroupPanel11.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel11.Style.BorderTopWidth = 1
        Me.GroupPanel11.Style.CornerDiameter = 4
        Me.GroupPanel11.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel11.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel11.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel11.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel11.TabIndex = 19
        Me.GroupPanel11.Text = "شرایط گزارش "
        '
        't11
        '
        Me.t11.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t11.Border.Class = "TextBoxBorder"
        Me.t11.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t11.Location = New System.Drawing.Point(332, 107)
        Me.t11.MaxLength = 10
        Me.t11.Name = "t11"
        Me.t11.NoeEjbariAll = fensaro.NoeEjbariAll.Code
        Me.t11.Size = New System.Drawing.Size(85, 20)
        Me.t11.TabIndex = 51
        Me.t11.TypeAll = fensaro.TypeAll.Numeric
        Me.t11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'c11
        '
        Me.c11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c11.FormattingEnabled = True
        Me.c11.Items.AddRange(New Object() {"بودجه پیشنهادی", "بودجه مصوب", "اصلاح و متمم پیشنهادی بودجه", "اصلاح و متمم مصوب بودجه", "فرم خالی"})
        Me.c11.Location = New System.Drawing.Point(246, 25)
        Me.c11.Name = "c11"
        Me.c11.Size = New System.Drawing.Size(171, 21)
        Me.c11.TabIndex = 50
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.Location = New System.Drawing.Point(442, 27)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(46, 15)
        Me.LabelX7.TabIndex = 49
        Me.LabelX7.Text = "نوع بودجه"
        '
        'c31
        '
        Me.c31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c31.FormattingEnabled = True
        Me.c31.Items.AddRange(New Object() {"وظیفه خدمات اداری", "وظیفه خدمات روستایی", "وظیفه عمران روستایی", "جمع هزینه های جاری"})
        Me.c31.Location = New System.Drawing.Point(246, 79)
        Me.c31.Name = "c31"
        Me.c31.Size = New System.Drawing.Size(171, 21)
        Me.c31.TabIndex = 48
        '
        'c21
        '
        Me.c21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c21.FormattingEnabled = True
        Me.c21.Items.AddRange(New Object() {"9- صورت مقایسه وصولی قطعی با پیش بینی درآمدها", "10- صورت مقایسه هزینه های پرداختی ، برآورد اعتبارات", "11- خلاصه تعادل درآمد و هزینه"})
        Me.c21.Location = New System.Drawing.Point(98, 52)
        Me.c21.Name = "c21"
        Me.c21.Size = New System.Drawing.Size(319, 21)
        Me.c21.TabIndex = 47
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.Location = New System.Drawing.Point(470, 54)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(18, 15)
        Me.LabelX8.TabIndex = 46
        Me.LabelX8.Text = "فرم"
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.Location = New System.Drawing.Point(441, 81)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(47, 15)
        Me.LabelX9.TabIndex = 45
        Me.LabelX9.Text = "نوع وظیفه"
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.Location = New System.Drawing.Point(421, 107)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(67, 15)
        Me.LabelX10.TabIndex = 44
        Me.LabelX10.Text = "عملکرد تا تاریخ"
        '
        'ButtonX12
        '
        Me.ButtonX12.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX12.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.ButtonX12.Image = CType(resources.GetObject("ButtonX12.Image"), System.Drawing.Image)
        Me.ButtonX12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX12.Location = New System.Drawing.Point(2, 395)
        Me.ButtonX12.Name = "ButtonX12"
        Me.ButtonX12.Size = New System.Drawing.Size(76, 23)
        Me.ButtonX12.TabIndex = 19
        Me.ButtonX12.Text = "انتخاب همه"
        Me.ButtonX12.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        '
        'TabItem4
        '
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "تفریغ بودجه"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.انواعاستخدامToolStripMenuItem, Me.کپیخصوصیاتToolStripMenuItem, Me.جایگذاریخصوصیاتToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(175, 70)
        '
        'انواعاستخدامToolStripMenuItem
        '
        Me.انواعاستخدامToolStripMenuItem.Name = "انواعاستخدامToolStripMenuItem"
        Me.انواعاستخدامToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.انواعاستخدامToolStripMenuItem.Text = "انواع استخدام"
        '
        'کپیخصوصیاتToolStripMenuItem
        '
        Me.کپیخصوصیاتToolStripMenuItem.Name = "کپیخصوصیاتToolStripMenuItem"
        Me.کپیخصوصیاتToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.کپیخصوصیاتToolStripMenuItem.Text = "کپی خصوصیات"
        Me.کپیخصوصیاتToolStripMenuItem.Visible = False
        '
        'جایگذاریخصوصیاتToolStripMenuItem
        '
        Me.جایگذاریخصوصیاتToolStripMenuItem.Name = "جایگذاریخصوصیاتToolStripMenuItem"
        Me.جایگذاریخصوصیاتToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.جایگذاریخصوصیاتToolStripMenuItem.Text = "جایگذاری خصوصیات"
        Me.جایگذاریخصوصیاتToolStripMenuItem.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "پیشنمایش چاپ فرمت 2"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "لیست اعتبارات منابع و مصارف"
        '
        'Frm_GozareshTajmi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 645)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(615, 679)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(615, 679)
        Me.Name = "Frm_GozareshTajmi"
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
        Me.TabControlPanel8.ResumeLayout(False)
        Me.PanelEx8.ResumeLayout(False)
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel4.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel3.PerformLayout()
        Me.TabControlPanel6.ResumeLayout(False)
        Me.PanelEx5.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel6.ResumeLayout(False)
        Me.GroupPanel7.ResumeLayout(False)
        Me.GroupPanel7.PerformLayout()
        Me.GroupPanel8.ResumeLayout(False)
        Me.GroupPanel8.PerformLayout()
        Me.GroupPanel9.ResumeLayout(False)
        Me.GroupPanel9.PerformLayout()
        Me.TabControlPanel5.ResumeLayout(False)
        Me.TabControlPanel7.ResumeLayout(False)
        Me.PanelEx7.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel3.ResumeLayout(False)
        Me.PanelEx4.ResumeLayout(False)
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel2.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel4.ResumeLayout(False)
        Me.PanelEx6.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel11.ResumeLayout(False)
        Me.GroupPanel11.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
