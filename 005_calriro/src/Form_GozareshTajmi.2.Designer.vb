Partial Class Form_GozareshTajmi
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_GozareshTajmi))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX4 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX
        Me.BtnHesabDeh = New DevComponents.DotNetBar.ButtonX
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.TabControl2 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel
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
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX
        Me.GroupPanel8 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.GroupPanel9 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX
        Me.c3 = New System.Windows.Forms.ComboBox
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX
        Me.TabItem6 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.GroupPanel5 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX9 = New DevComponents.DotNetBar.ButtonX
        Me.TabItem5 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ButtonX6 = New DevComponents.DotNetBar.ButtonX
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX8 = New DevComponents.DotNetBar.ButtonX
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.GroupPanel10 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ButtonX11 = New DevComponents.DotNetBar.ButtonX
        Me.GroupPanel11 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.LabelX32 = New DevComponents.DotNetBar.LabelX
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX12 = New DevComponents.DotNetBar.ButtonX
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanelEx7 = New DevComponents.DotNetBar.PanelEx
        Me.Button4 = New System.Windows.Forms.Button
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.GroupPanel12 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX
        Me.LabelX36 = New DevComponents.DotNetBar.LabelX
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.GroupPanel13 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.ButtonX13 = New DevComponents.DotNetBar.ButtonX
        Me.LabelX37 = New DevComponents.DotNetBar.LabelX
        Me.LabelX38 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX14 = New DevComponents.DotNetBar.ButtonX
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.انواعاستخدامToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.کپیخصوصیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.جایگذاریخصوصیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.t2 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.t1 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.t18 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.t17 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro1 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro2 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro3 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro10 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextBox1 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextBox2 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro4 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro5 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro6 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro7 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro8 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro9 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextBox6 = New calriro.fensaroTexbox.TextboxX_fensaro
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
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
        Me.PanelEx4.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel5.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel4.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.TabControlPanel4.SuspendLayout()
        Me.PanelEx6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel10.SuspendLayout()
        Me.GroupPanel11.SuspendLayout()
        Me.TabControlPanel3.SuspendLayout()
        Me.PanelEx7.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel12.SuspendLayout()
        Me.GroupPanel13.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = CType(3, Janus.Windows.Ribbon.Office2007ColorScheme)
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font(modPublic.FrmFont, 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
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
        '
        '
        '
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 120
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
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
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
        Me.TabControl2.Controls.Add(Me.TabControlPanel5)
        Me.TabControl2.Controls.Add(Me.TabControlPanel4)
        Me.TabControl2.Controls.Add(Me.TabControlPanel2)
        Me.TabControl2.Controls.Add(Me.TabControlPanel1)
        Me.TabControl2.Controls.Add(Me.TabControlPanel6)
        Me.TabControl2.Controls.Add(Me.TabControlPanel3)
        Me.TabControl2.Location = New System.Drawing.Point(4, 63)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedTabFont = New System.Drawing.Font(modPublic.FrmFont, 8.0!, System.Drawing.FontStyle.Bold)
        Me.TabControl2.SelectedTabIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(600, 580)
        Me.TabControl2.TabIndex = 0
        Me.TabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl2.Tabs.Add(Me.TabItem1)
        Me.TabControl2.Tabs.Add(Me.TabItem3)
        Me.TabControl2.Tabs.Add(Me.TabItem4)
        Me.TabControl2.Tabs.Add(Me.TabItem2)
        Me.TabControl2.Tabs.Add(Me.TabItem5)
        Me.TabControl2.Tabs.Add(Me.TabItem6)
        Me.TabControl2.Text = "TabControl2"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.PanelEx2)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(600, 554)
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
        '
        '
        '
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
        '
        '
        '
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
        Me.c2.Items.AddRange(New Object() {"1- درآمد ها و منابع تامین اعتبار دهیاری", "2- جدول تعیین سهم اعتبارات جاری و عمرانی از درآمدها و منابع تامین اعتبار", "3- وظیفه خدمات اداری ", "4- وظیفه خدمات " & NoeShahr & "  ", "5- برآورد مجموع اعتبارات جاری", "6- برآورد اعتبار اجرای پروژه ها ، طرح ها و برنامه های وظیفه عمران " & NoeShahr & "", "7- فرم مشخصات پروژه ها", "8- خلاصه کل درآمدها و اعتبارات دهیاری"})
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
        Me.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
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
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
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
        Me.ButtonX7.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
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
        '
        '
        '
        Me.GroupPanel7.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel7.Controls.Add(Me.LabelX23)
        Me.GroupPanel7.Controls.Add(Me.t18)
        Me.GroupPanel7.Controls.Add(Me.t17)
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
        '
        '
        '
        Me.GroupPanel8.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel8.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel8.Controls.Add(Me.TextboxX_fensaro1)
        Me.GroupPanel8.Controls.Add(Me.TextboxX_fensaro2)
        Me.GroupPanel8.Controls.Add(Me.LabelX5)
        Me.GroupPanel8.Controls.Add(Me.LabelX6)
        Me.GroupPanel8.Controls.Add(Me.RadioButton1)
        Me.GroupPanel8.Controls.Add(Me.RadioButton2)
        Me.GroupPanel8.Controls.Add(Me.TextboxX_fensaro3)
        Me.GroupPanel8.Controls.Add(Me.TextboxX_fensaro10)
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
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton1.Location = New System.Drawing.Point(392, 12)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton1.TabIndex = 17
        Me.RadioButton1.Text = "تاریخ از"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton2.Location = New System.Drawing.Point(389, 40)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(59, 17)
        Me.RadioButton2.TabIndex = 16
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "سند از "
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'GroupPanel9
        '
        Me.GroupPanel9.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel9.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel9.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel9.Controls.Add(Me.LabelX27)
        Me.GroupPanel9.Controls.Add(Me.c3)
        Me.GroupPanel9.Controls.Add(Me.LabelX28)
        Me.GroupPanel9.Controls.Add(Me.ComboBox2)
        Me.GroupPanel9.Controls.Add(Me.ComboBox4)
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
        'c3
        '
        Me.c3.BackColor = System.Drawing.Color.White
        Me.c3.FormattingEnabled = True
        Me.c3.Items.AddRange(New Object() {"مانده غير صفر", "مانده صفر", "همه حسابها"})
        Me.c3.Location = New System.Drawing.Point(24, 22)
        Me.c3.Name = "c3"
        Me.c3.Size = New System.Drawing.Size(104, 21)
        Me.c3.TabIndex = 48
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
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"اسناد موقت", "اسناد پيش نويس ", "اسناد دايم", "کلیه اسناد"})
        Me.ComboBox2.Location = New System.Drawing.Point(215, 22)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(104, 21)
        Me.ComboBox2.TabIndex = 47
        Me.ComboBox2.Text = "اسناد موقت"
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"چهار ستونی ", "دو ستونی"})
        Me.ComboBox4.Location = New System.Drawing.Point(399, 22)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(104, 21)
        Me.ComboBox4.TabIndex = 46
        Me.ComboBox4.Text = "چهار ستونی "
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
        Me.TabControlPanel5.Controls.Add(Me.PanelEx4)
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel5.Size = New System.Drawing.Size(600, 554)
        '
        '
        '
        Me.TabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel5.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel5.Style.GradientAngle = 90
        Me.TabControlPanel5.TabIndex = 6
        Me.TabControlPanel5.TabItem = Me.TabItem5
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx4.Controls.Add(Me.GroupPanel2)
        Me.PanelEx4.Controls.Add(Me.PictureBox3)
        Me.PanelEx4.Controls.Add(Me.GroupPanel5)
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx4.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(598, 552)
        '
        '
        '
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 8
        '
        'GroupPanel2
        '
        Me.GroupPanel2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.LabelX8)
        Me.GroupPanel2.Controls.Add(Me.TextBox1)
        Me.GroupPanel2.Controls.Add(Me.TextBox2)
        Me.GroupPanel2.Controls.Add(Me.LabelX9)
        Me.GroupPanel2.Location = New System.Drawing.Point(3, 114)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(592, 91)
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
        Me.GroupPanel2.Text = "انتخاب محدوده"
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.Location = New System.Drawing.Point(419, 26)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(33, 15)
        Me.LabelX8.TabIndex = 21
        Me.LabelX8.Text = "تاریخ از"
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX9.Location = New System.Drawing.Point(253, 27)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(9, 15)
        Me.LabelX9.TabIndex = 10
        Me.LabelX9.Text = "تا"
        Me.LabelX9.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(3, 211)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(592, 341)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 29
        Me.PictureBox3.TabStop = False
        '
        'GroupPanel5
        '
        Me.GroupPanel5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel5.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel5.Controls.Add(Me.ComboBox1)
        Me.GroupPanel5.Controls.Add(Me.LabelX10)
        Me.GroupPanel5.Controls.Add(Me.ButtonX9)
        Me.GroupPanel5.Location = New System.Drawing.Point(3, 3)
        Me.GroupPanel5.Name = "GroupPanel5"
        Me.GroupPanel5.Size = New System.Drawing.Size(592, 107)
        '
        '
        '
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
        Me.GroupPanel5.TabIndex = 19
        Me.GroupPanel5.Text = "شرایط گزارش "
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"خلاصه ", "تفصیلی"})
        Me.ComboBox1.Location = New System.Drawing.Point(193, 19)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(140, 21)
        Me.ComboBox1.TabIndex = 21
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.Location = New System.Drawing.Point(352, 21)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(41, 15)
        Me.LabelX10.TabIndex = 20
        Me.LabelX10.Text = "گزارش از"
        '
        'ButtonX9
        '
        Me.ButtonX9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX9.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX9.Image = CType(resources.GetObject("ButtonX9.Image"), System.Drawing.Image)
        Me.ButtonX9.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX9.Location = New System.Drawing.Point(2, 395)
        Me.ButtonX9.Name = "ButtonX9"
        Me.ButtonX9.Size = New System.Drawing.Size(76, 23)
        Me.ButtonX9.TabIndex = 19
        Me.ButtonX9.Text = "انتخاب همه"
        Me.ButtonX9.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        '
        'TabItem5
        '
        Me.TabItem5.AttachedControl = Me.TabControlPanel5
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.Text = "عملکرد  درآمد و هزینه"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.PanelEx3)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(600, 554)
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
        Me.TabControlPanel2.TabIndex = 5
        Me.TabControlPanel2.TabItem = Me.TabItem2
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx3.Controls.Add(Me.PictureBox2)
        Me.PanelEx3.Controls.Add(Me.Button1)
        Me.PanelEx3.Controls.Add(Me.GroupPanel4)
        Me.PanelEx3.Controls.Add(Me.GroupPanel1)
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx3.Font = New System.Drawing.Font(modPublic.FrmFont, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.PanelEx3.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(598, 552)
        '
        '
        '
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
        Me.PictureBox2.Location = New System.Drawing.Point(3, 223)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(592, 326)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 30
        Me.PictureBox2.TabStop = False
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-83, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupPanel4
        '
        Me.GroupPanel4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.ButtonX6)
        Me.GroupPanel4.Location = New System.Drawing.Point(3, 116)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(592, 101)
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
        Me.GroupPanel4.TabIndex = 28
        Me.GroupPanel4.Text = "انتخاب حساب کل"
        '
        'ButtonX6
        '
        Me.ButtonX6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX6.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX6.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX6.Image = CType(resources.GetObject("ButtonX6.Image"), System.Drawing.Image)
        Me.ButtonX6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonX6.Location = New System.Drawing.Point(254, 9)
        Me.ButtonX6.Name = "ButtonX6"
        Me.ButtonX6.Size = New System.Drawing.Size(78, 66)
        Me.ButtonX6.TabIndex = 28
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.ComboBox3)
        Me.GroupPanel1.Controls.Add(Me.LabelX7)
        Me.GroupPanel1.Controls.Add(Me.ButtonX8)
        Me.GroupPanel1.Location = New System.Drawing.Point(3, 3)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(592, 107)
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
        Me.GroupPanel1.TabIndex = 19
        Me.GroupPanel1.Text = "شرایط گزارش "
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان ", "آذر", "دی", "بهمن", "اسفند", "نیمسال اول", "نیمسال دوم", "نه ماهه", "کل سال"})
        Me.ComboBox3.Location = New System.Drawing.Point(183, 32)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(140, 21)
        Me.ComboBox3.TabIndex = 23
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.Location = New System.Drawing.Point(354, 34)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(50, 16)
        Me.LabelX7.TabIndex = 22
        Me.LabelX7.Text = "نوع گزارش"
        '
        'ButtonX8
        '
        Me.ButtonX8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX8.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX8.Image = CType(resources.GetObject("ButtonX8.Image"), System.Drawing.Image)
        Me.ButtonX8.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX8.Location = New System.Drawing.Point(2, 395)
        Me.ButtonX8.Name = "ButtonX8"
        Me.ButtonX8.Size = New System.Drawing.Size(76, 23)
        Me.ButtonX8.TabIndex = 19
        Me.ButtonX8.Text = "انتخاب همه"
        Me.ButtonX8.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "آمار درآمد و هزینه"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.PanelEx6)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(600, 554)
        '
        '
        '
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
        Me.PanelEx6.Controls.Add(Me.GroupPanel10)
        Me.PanelEx6.Controls.Add(Me.GroupPanel11)
        Me.PanelEx6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx6.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx6.Name = "PanelEx6"
        Me.PanelEx6.Size = New System.Drawing.Size(598, 552)
        '
        '
        '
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
        'GroupPanel10
        '
        Me.GroupPanel10.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel10.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel10.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel10.Controls.Add(Me.ButtonX11)
        Me.GroupPanel10.Location = New System.Drawing.Point(3, 88)
        Me.GroupPanel10.Name = "GroupPanel10"
        Me.GroupPanel10.Size = New System.Drawing.Size(593, 96)
        '
        '
        '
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
        Me.GroupPanel10.TabIndex = 28
        Me.GroupPanel10.Text = "انتخاب حساب"
        '
        'ButtonX11
        '
        Me.ButtonX11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX11.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX11.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX11.Image = CType(resources.GetObject("ButtonX11.Image"), System.Drawing.Image)
        Me.ButtonX11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonX11.Location = New System.Drawing.Point(254, 7)
        Me.ButtonX11.Name = "ButtonX11"
        Me.ButtonX11.Size = New System.Drawing.Size(78, 66)
        Me.ButtonX11.TabIndex = 27
        '
        'GroupPanel11
        '
        Me.GroupPanel11.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel11.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel11.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel11.Controls.Add(Me.ComboBox5)
        Me.GroupPanel11.Controls.Add(Me.TextboxX_fensaro4)
        Me.GroupPanel11.Controls.Add(Me.LabelX32)
        Me.GroupPanel11.Controls.Add(Me.LabelX33)
        Me.GroupPanel11.Controls.Add(Me.ButtonX12)
        Me.GroupPanel11.Controls.Add(Me.ComboBox6)
        Me.GroupPanel11.Controls.Add(Me.LabelX34)
        Me.GroupPanel11.Location = New System.Drawing.Point(3, 6)
        Me.GroupPanel11.Name = "GroupPanel11"
        Me.GroupPanel11.Size = New System.Drawing.Size(592, 80)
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
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"درآمد ", "هزینه"})
        Me.ComboBox5.Location = New System.Drawing.Point(291, 32)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(108, 21)
        Me.ComboBox5.TabIndex = 24
        '
        'LabelX32
        '
        Me.LabelX32.AutoSize = True
        Me.LabelX32.Location = New System.Drawing.Point(427, 6)
        Me.LabelX32.Name = "LabelX32"
        Me.LabelX32.Size = New System.Drawing.Size(32, 15)
        Me.LabelX32.TabIndex = 22
        Me.LabelX32.Text = "تا تاریخ"
        Me.LabelX32.Visible = False
        '
        'LabelX33
        '
        Me.LabelX33.AutoSize = True
        Me.LabelX33.Location = New System.Drawing.Point(418, 33)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(41, 15)
        Me.LabelX33.TabIndex = 20
        Me.LabelX33.Text = "گزارش از"
        '
        'ButtonX12
        '
        Me.ButtonX12.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX12.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX12.Image = CType(resources.GetObject("ButtonX12.Image"), System.Drawing.Image)
        Me.ButtonX12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX12.Location = New System.Drawing.Point(2, 395)
        Me.ButtonX12.Name = "ButtonX12"
        Me.ButtonX12.Size = New System.Drawing.Size(76, 23)
        Me.ButtonX12.TabIndex = 19
        Me.ButtonX12.Text = "انتخاب همه"
        Me.ButtonX12.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"خلاصه", "تفصیلی"})
        Me.ComboBox6.Location = New System.Drawing.Point(127, 32)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(110, 21)
        Me.ComboBox6.TabIndex = 29
        '
        'LabelX34
        '
        Me.LabelX34.AutoSize = True
        Me.LabelX34.Location = New System.Drawing.Point(243, 33)
        Me.LabelX34.Name = "LabelX34"
        Me.LabelX34.Size = New System.Drawing.Size(28, 15)
        Me.LabelX34.TabIndex = 28
        Me.LabelX34.Text = "چاپ "
        '
        'TabItem4
        '
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "تفریغ بودجه"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.PanelEx7)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(600, 554)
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
        Me.TabControlPanel3.TabIndex = 3
        Me.TabControlPanel3.TabItem = Me.TabItem3
        '
        'PanelEx7
        '
        Me.PanelEx7.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx7.Controls.Add(Me.Button4)
        Me.PanelEx7.Controls.Add(Me.PictureBox6)
        Me.PanelEx7.Controls.Add(Me.GroupPanel12)
        Me.PanelEx7.Controls.Add(Me.GroupPanel13)
        Me.PanelEx7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx7.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx7.Name = "PanelEx7"
        Me.PanelEx7.Size = New System.Drawing.Size(598, 552)
        '
        '
        '
        Me.PanelEx7.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx7.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx7.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx7.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx7.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx7.Style.GradientAngle = 90
        Me.PanelEx7.TabIndex = 5
        '
        'Button4
        '
        Me.Button4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button4.Location = New System.Drawing.Point(-80, 249)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 30
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(2, 218)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(593, 325)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox6.TabIndex = 29
        Me.PictureBox6.TabStop = False
        '
        'GroupPanel12
        '
        Me.GroupPanel12.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel12.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel12.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel12.Controls.Add(Me.TextboxX_fensaro5)
        Me.GroupPanel12.Controls.Add(Me.TextboxX_fensaro6)
        Me.GroupPanel12.Controls.Add(Me.LabelX35)
        Me.GroupPanel12.Controls.Add(Me.LabelX36)
        Me.GroupPanel12.Controls.Add(Me.RadioButton3)
        Me.GroupPanel12.Controls.Add(Me.RadioButton4)
        Me.GroupPanel12.Controls.Add(Me.TextboxX_fensaro7)
        Me.GroupPanel12.Controls.Add(Me.TextboxX_fensaro8)
        Me.GroupPanel12.Location = New System.Drawing.Point(3, 112)
        Me.GroupPanel12.Name = "GroupPanel12"
        Me.GroupPanel12.Size = New System.Drawing.Size(592, 100)
        '
        '
        '
        Me.GroupPanel12.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel12.Style.BackColorGradientAngle = 90
        Me.GroupPanel12.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel12.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel12.Style.BorderBottomWidth = 1
        Me.GroupPanel12.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel12.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel12.Style.BorderLeftWidth = 1
        Me.GroupPanel12.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel12.Style.BorderRightWidth = 1
        Me.GroupPanel12.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel12.Style.BorderTopWidth = 1
        Me.GroupPanel12.Style.CornerDiameter = 4
        Me.GroupPanel12.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel12.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel12.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel12.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel12.TabIndex = 28
        Me.GroupPanel12.Text = "انتخاب براساس"
        '
        'LabelX35
        '
        Me.LabelX35.AutoSize = True
        Me.LabelX35.BackColor = System.Drawing.Color.Transparent
        Me.LabelX35.Location = New System.Drawing.Point(237, 39)
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.Size = New System.Drawing.Size(9, 15)
        Me.LabelX35.TabIndex = 11
        Me.LabelX35.Text = "تا"
        Me.LabelX35.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'LabelX36
        '
        Me.LabelX36.AutoSize = True
        Me.LabelX36.BackColor = System.Drawing.Color.Transparent
        Me.LabelX36.Location = New System.Drawing.Point(237, 13)
        Me.LabelX36.Name = "LabelX36"
        Me.LabelX36.Size = New System.Drawing.Size(9, 15)
        Me.LabelX36.TabIndex = 10
        Me.LabelX36.Text = "تا"
        Me.LabelX36.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton3.Location = New System.Drawing.Point(391, 11)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton3.TabIndex = 9
        Me.RadioButton3.Text = "تاریخ از"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Checked = True
        Me.RadioButton4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton4.Location = New System.Drawing.Point(388, 39)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(59, 17)
        Me.RadioButton4.TabIndex = 8
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "سند از "
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'GroupPanel13
        '
        Me.GroupPanel13.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel13.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel13.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel13.Controls.Add(Me.ComboBox7)
        Me.GroupPanel13.Controls.Add(Me.ButtonX13)
        Me.GroupPanel13.Controls.Add(Me.TextboxX_fensaro9)
        Me.GroupPanel13.Controls.Add(Me.LabelX37)
        Me.GroupPanel13.Controls.Add(Me.LabelX38)
        Me.GroupPanel13.Controls.Add(Me.ButtonX14)
        Me.GroupPanel13.Controls.Add(Me.TextBox6)
        Me.GroupPanel13.Location = New System.Drawing.Point(2, 7)
        Me.GroupPanel13.Name = "GroupPanel13"
        Me.GroupPanel13.Size = New System.Drawing.Size(593, 99)
        '
        '
        '
        Me.GroupPanel13.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel13.Style.BackColorGradientAngle = 90
        Me.GroupPanel13.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel13.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel13.Style.BorderBottomWidth = 1
        Me.GroupPanel13.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel13.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel13.Style.BorderLeftWidth = 1
        Me.GroupPanel13.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel13.Style.BorderRightWidth = 1
        Me.GroupPanel13.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel13.Style.BorderTopWidth = 1
        Me.GroupPanel13.Style.CornerDiameter = 4
        Me.GroupPanel13.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel13.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel13.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel13.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel13.TabIndex = 19
        Me.GroupPanel13.Text = "شرایط گزارش "
        '
        'ComboBox7
        '
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"درآمد ", "وظیفه خدمات اداری", "وظیفه خدمات " & NoeShahr & " ", "وظیفه خدمات عمرانی ", "هزینه"})
        Me.ComboBox7.Location = New System.Drawing.Point(288, 16)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(127, 21)
        Me.ComboBox7.TabIndex = 30
        '
        'ButtonX13
        '
        Me.ButtonX13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX13.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX13.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX13.Image = CType(resources.GetObject("ButtonX13.Image"), System.Drawing.Image)
        Me.ButtonX13.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonX13.Location = New System.Drawing.Point(117, 41)
        Me.ButtonX13.Name = "ButtonX13"
        Me.ButtonX13.Size = New System.Drawing.Size(22, 22)
        Me.ButtonX13.TabIndex = 27
        '
        'LabelX37
        '
        Me.LabelX37.AutoSize = True
        Me.LabelX37.Location = New System.Drawing.Point(420, 43)
        Me.LabelX37.Name = "LabelX37"
        Me.LabelX37.Size = New System.Drawing.Size(39, 15)
        Me.LabelX37.TabIndex = 22
        Me.LabelX37.Text = "حساب "
        '
        'LabelX38
        '
        Me.LabelX38.AutoSize = True
        Me.LabelX38.Location = New System.Drawing.Point(421, 18)
        Me.LabelX38.Name = "LabelX38"
        Me.LabelX38.Size = New System.Drawing.Size(38, 15)
        Me.LabelX38.TabIndex = 20
        Me.LabelX38.Text = "نوع دفتر"
        '
        'ButtonX14
        '
        Me.ButtonX14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX14.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX14.Image = CType(resources.GetObject("ButtonX14.Image"), System.Drawing.Image)
        Me.ButtonX14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX14.Location = New System.Drawing.Point(2, 395)
        Me.ButtonX14.Name = "ButtonX14"
        Me.ButtonX14.Size = New System.Drawing.Size(76, 23)
        Me.ButtonX14.TabIndex = 19
        Me.ButtonX14.Text = "انتخاب همه"
        Me.ButtonX14.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        '
        'TabItem3
        '
        Me.TabItem3.AttachedControl = Me.TabControlPanel3
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "دفتر اعتبارات"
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
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"بودجه", "دفتر اعتبارات", "تفریغ بودجه", "آمار درآمد و هزینه", "عملکرد درآمد و هزینه", "تراز جامع"})
        Me.ComboBox8.Location = New System.Drawing.Point(8, 33)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(249, 21)
        Me.ComboBox8.TabIndex = 155
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Enabled = False
        Me.t2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t2.Location = New System.Drawing.Point(49, 79)
        Me.t2.MaxLength = 6
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(343, 20)
        Me.t2.TabIndex = 34
        Me.t2.type = calriro.fensaroTexbox.type.Normal
        Me.t2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t1.Location = New System.Drawing.Point(391, 79)
        Me.t1.MaxLength = 6
        Me.t1.Name = "t1"
        Me.t1.ReadOnly = True
        Me.t1.Size = New System.Drawing.Size(85, 20)
        Me.t1.TabIndex = 13
        Me.t1.type = calriro.fensaroTexbox.type.Normal
        Me.t1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t1.WatermarkText = "انتخاب با F1"
        '
        't18
        '
        Me.t18.Border.Class = "TextBoxBorder"
        Me.t18.Location = New System.Drawing.Point(33, 14)
        Me.t18.MaxLength = 30
        Me.t18.Name = "t18"
        Me.t18.Size = New System.Drawing.Size(128, 20)
        Me.t18.TabIndex = 15
        Me.t18.type = calriro.fensaroTexbox.type.Normal
        Me.t18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't17
        '
        Me.t17.Border.Class = "TextBoxBorder"
        Me.t17.Location = New System.Drawing.Point(375, 14)
        Me.t17.MaxLength = 30
        Me.t17.Name = "t17"
        Me.t17.Size = New System.Drawing.Size(128, 20)
        Me.t17.TabIndex = 14
        Me.t17.type = calriro.fensaroTexbox.type.Normal
        Me.t17.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'TextboxX_fensaro1
        '
        Me.TextboxX_fensaro1.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaro1.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_fensaro1.Location = New System.Drawing.Point(289, 38)
        Me.TextboxX_fensaro1.MaxLength = 6
        Me.TextboxX_fensaro1.Name = "TextboxX_fensaro1"
        Me.TextboxX_fensaro1.Size = New System.Drawing.Size(85, 20)
        Me.TextboxX_fensaro1.TabIndex = 21
        Me.TextboxX_fensaro1.type = calriro.fensaroTexbox.type.Normal
        Me.TextboxX_fensaro1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'TextboxX_fensaro2
        '
        Me.TextboxX_fensaro2.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaro2.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_fensaro2.Location = New System.Drawing.Point(138, 12)
        Me.TextboxX_fensaro2.MaxLength = 10
        Me.TextboxX_fensaro2.Name = "TextboxX_fensaro2"
        Me.TextboxX_fensaro2.Size = New System.Drawing.Size(85, 20)
        Me.TextboxX_fensaro2.TabIndex = 20
        Me.TextboxX_fensaro2.type = calriro.fensaroTexbox.type.Normal
        Me.TextboxX_fensaro2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'TextboxX_fensaro3
        '
        Me.TextboxX_fensaro3.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaro3.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro3.Location = New System.Drawing.Point(138, 38)
        Me.TextboxX_fensaro3.MaxLength = 6
        Me.TextboxX_fensaro3.Name = "TextboxX_fensaro3"
        Me.TextboxX_fensaro3.Size = New System.Drawing.Size(85, 20)
        Me.TextboxX_fensaro3.TabIndex = 15
        Me.TextboxX_fensaro3.type = calriro.fensaroTexbox.type.Normal
        Me.TextboxX_fensaro3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'TextboxX_fensaro10
        '
        Me.TextboxX_fensaro10.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaro10.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro10.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_fensaro10.Location = New System.Drawing.Point(289, 12)
        Me.TextboxX_fensaro10.MaxLength = 10
        Me.TextboxX_fensaro10.Name = "TextboxX_fensaro10"
        Me.TextboxX_fensaro10.Size = New System.Drawing.Size(85, 20)
        Me.TextboxX_fensaro10.TabIndex = 14
        Me.TextboxX_fensaro10.type = calriro.fensaroTexbox.type.Normal
        Me.TextboxX_fensaro10.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'TextBox1
        '
        Me.TextBox1.Border.Class = "TextBoxBorder"
        Me.TextBox1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(309, 25)
        Me.TextBox1.MaxLength = 10
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(104, 20)
        Me.TextBox1.TabIndex = 14
        Me.TextBox1.type = calriro.fensaroTexbox.type.Normal
        '
        'TextBox2
        '
        Me.TextBox2.Border.Class = "TextBoxBorder"
        Me.TextBox2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(134, 25)
        Me.TextBox2.MaxLength = 10
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(104, 20)
        Me.TextBox2.TabIndex = 12
        Me.TextBox2.type = calriro.fensaroTexbox.type.Normal
        '
        'TextboxX_fensaro4
        '
        Me.TextboxX_fensaro4.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro4.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_fensaro4.Location = New System.Drawing.Point(291, 5)
        Me.TextboxX_fensaro4.MaxLength = 10
        Me.TextboxX_fensaro4.Name = "TextboxX_fensaro4"
        Me.TextboxX_fensaro4.Size = New System.Drawing.Size(109, 20)
        Me.TextboxX_fensaro4.TabIndex = 23
        Me.TextboxX_fensaro4.type = calriro.fensaroTexbox.type.Normal
        Me.TextboxX_fensaro4.Visible = False
        '
        'TextboxX_fensaro5
        '
        Me.TextboxX_fensaro5.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaro5.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro5.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_fensaro5.Location = New System.Drawing.Point(288, 37)
        Me.TextboxX_fensaro5.MaxLength = 6
        Me.TextboxX_fensaro5.Name = "TextboxX_fensaro5"
        Me.TextboxX_fensaro5.Size = New System.Drawing.Size(85, 20)
        Me.TextboxX_fensaro5.TabIndex = 13
        Me.TextboxX_fensaro5.type = calriro.fensaroTexbox.type.Normal
        Me.TextboxX_fensaro5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'TextboxX_fensaro6
        '
        Me.TextboxX_fensaro6.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaro6.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro6.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_fensaro6.Location = New System.Drawing.Point(137, 11)
        Me.TextboxX_fensaro6.MaxLength = 10
        Me.TextboxX_fensaro6.Name = "TextboxX_fensaro6"
        Me.TextboxX_fensaro6.Size = New System.Drawing.Size(85, 20)
        Me.TextboxX_fensaro6.TabIndex = 12
        Me.TextboxX_fensaro6.type = calriro.fensaroTexbox.type.Normal
        Me.TextboxX_fensaro6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'TextboxX_fensaro7
        '
        Me.TextboxX_fensaro7.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaro7.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro7.Location = New System.Drawing.Point(137, 37)
        Me.TextboxX_fensaro7.MaxLength = 6
        Me.TextboxX_fensaro7.Name = "TextboxX_fensaro7"
        Me.TextboxX_fensaro7.Size = New System.Drawing.Size(85, 20)
        Me.TextboxX_fensaro7.TabIndex = 7
        Me.TextboxX_fensaro7.type = calriro.fensaroTexbox.type.Normal
        Me.TextboxX_fensaro7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'TextboxX_fensaro8
        '
        Me.TextboxX_fensaro8.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaro8.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro8.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_fensaro8.Location = New System.Drawing.Point(288, 11)
        Me.TextboxX_fensaro8.MaxLength = 10
        Me.TextboxX_fensaro8.Name = "TextboxX_fensaro8"
        Me.TextboxX_fensaro8.Size = New System.Drawing.Size(85, 20)
        Me.TextboxX_fensaro8.TabIndex = 3
        Me.TextboxX_fensaro8.type = calriro.fensaroTexbox.type.Normal
        Me.TextboxX_fensaro8.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'TextboxX_fensaro9
        '
        Me.TextboxX_fensaro9.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro9.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_fensaro9.Location = New System.Drawing.Point(329, 42)
        Me.TextboxX_fensaro9.Name = "TextboxX_fensaro9"
        Me.TextboxX_fensaro9.Size = New System.Drawing.Size(85, 20)
        Me.TextboxX_fensaro9.TabIndex = 12
        Me.TextboxX_fensaro9.type = calriro.fensaroTexbox.type.Normal
        Me.TextboxX_fensaro9.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextboxX_fensaro9.WatermarkText = "کد حساب"
        '
        'TextBox6
        '
        Me.TextBox6.Border.Class = "TextBoxBorder"
        Me.TextBox6.Location = New System.Drawing.Point(142, 42)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(189, 20)
        Me.TextBox6.TabIndex = 7
        Me.TextBox6.type = calriro.fensaroTexbox.type.Normal
        Me.TextBox6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox6.WatermarkText = "انتخاب حساب با کلیک روی آیکن"
        '
        'Form_GozareshTajmi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 645)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font(modPublic.FrmFont, 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(615, 679)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(615, 679)
        Me.Name = "Form_GozareshTajmi"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                                 گزارشات تجمیعی"
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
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
        Me.PanelEx4.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel5.ResumeLayout(False)
        Me.GroupPanel5.PerformLayout()
        Me.TabControlPanel2.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.TabControlPanel4.ResumeLayout(False)
        Me.PanelEx6.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel10.ResumeLayout(False)
        Me.GroupPanel11.ResumeLayout(False)
        Me.GroupPanel11.PerformLayout()
        Me.TabControlPanel3.ResumeLayout(False)
        Me.PanelEx7.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel12.ResumeLayout(False)
        Me.GroupPanel12.PerformLayout()
        Me.GroupPanel13.ResumeLayout(False)
        Me.GroupPanel13.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
