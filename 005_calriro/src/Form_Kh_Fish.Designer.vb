Partial Class Form_Kh_Fish
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Kh_Fish))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.c1 = New System.Windows.Forms.ComboBox
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.GridEX1 = New Janus.Windows.GridEX.GridEX
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.مروردرآمدToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TTel = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TColeMeli = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.ChVosol = New System.Windows.Forms.CheckBox
        Me.TDateFish = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.TShFish = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.TNameDaramad = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX
        Me.TvarizKonande = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.TMab = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.TIdDaramad = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Tsharh = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.TIdBank = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.TNameBank = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.EditeBtn = New System.Windows.Forms.ToolStripButton
        Me.DeleteBtn = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ChapBtn = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.TSanad = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.Tdate = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.TId = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.PanelEx1.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.LabelX4)
        Me.PanelEx1.Controls.Add(Me.TextBoxX2)
        Me.PanelEx1.Controls.Add(Me.LabelX3)
        Me.PanelEx1.Controls.Add(Me.CheckBox1)
        Me.PanelEx1.Controls.Add(Me.c1)
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.Controls.Add(Me.TextBoxX1)
        Me.PanelEx1.Controls.Add(Me.GridEX1)
        Me.PanelEx1.Controls.Add(Me.GroupPanel1)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1010, 661)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 2
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.Location = New System.Drawing.Point(345, 632)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(24, 15)
        Me.LabelX4.TabIndex = 185
        Me.LabelX4.Text = "تعداد"
        '
        'TextBoxX2
        '
        Me.TextBoxX2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBoxX2.Border.Class = "TextBoxBorder"
        Me.TextBoxX2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxX2.Location = New System.Drawing.Point(220, 630)
        Me.TextBoxX2.MaxLength = 15
        Me.TextBoxX2.Name = "TextBoxX2"
        Me.TextBoxX2.Size = New System.Drawing.Size(119, 20)
        Me.TextBoxX2.TabIndex = 186
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.Location = New System.Drawing.Point(944, 630)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(54, 15)
        Me.LabelX3.TabIndex = 184
        Me.LabelX3.Text = "انتخاب همه"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(923, 633)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox1.Size = New System.Drawing.Size(53, 17)
        Me.CheckBox1.TabIndex = 183
        Me.CheckBox1.Text = "         "
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'c1
        '
        Me.c1.BackColor = System.Drawing.Color.White
        Me.c1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c1.FormattingEnabled = True
        Me.c1.Items.AddRange(New Object() {"فیشهای امروز", "50 فیش آخر", "100 فیش آخر", "500 فیش آخر", "1000 فیش آخر", "همه فیش ها"})
        Me.c1.Location = New System.Drawing.Point(678, 630)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(180, 21)
        Me.c1.TabIndex = 180
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(864, 630)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(49, 15)
        Me.LabelX2.TabIndex = 179
        Me.LabelX2.Text = "نوع نمایش"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(185, 632)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(29, 15)
        Me.LabelX1.TabIndex = 177
        Me.LabelX1.Text = "جمع "
        '
        'TextBoxX1
        '
        Me.TextBoxX1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBoxX1.Border.Class = "TextBoxBorder"
        Me.TextBoxX1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxX1.Location = New System.Drawing.Point(12, 630)
        Me.TextBoxX1.MaxLength = 15
        Me.TextBoxX1.Name = "TextBoxX1"
        Me.TextBoxX1.Size = New System.Drawing.Size(167, 20)
        Me.TextBoxX1.TabIndex = 178
        '
        'GridEX1
        '
        Me.GridEX1.AlternatingColors = True
        Me.GridEX1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridEX1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX1.ContextMenuStrip = Me.ContextMenuStrip1
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("GridEX1_DesignTimeLayout.LayoutString")
        Me.GridEX1.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.GridEX1.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.GridEX1.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.GridEX1.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GridEX1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX1.GroupByBoxVisible = False
        Me.GridEX1.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX1.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.GridEX1.Location = New System.Drawing.Point(12, 168)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX1.RowHeaderContent = Janus.Windows.GridEX.RowHeaderContent.RowPosition
        Me.GridEX1.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridEX1.ScrollBarWidth = 17
        Me.GridEX1.Size = New System.Drawing.Size(986, 456)
        Me.GridEX1.TabIndex = 176
        Me.GridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.مروردرآمدToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(126, 26)
        Me.ContextMenuStrip1.Text = "                                   "
        '
        'مروردرآمدToolStripMenuItem
        '
        Me.مروردرآمدToolStripMenuItem.Name = "مروردرآمدToolStripMenuItem"
        Me.مروردرآمدToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.مروردرآمدToolStripMenuItem.Text = "مرور درآمد"
        '
        'GroupPanel1
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.TTel)
        Me.GroupPanel1.Controls.Add(Me.TColeMeli)
        Me.GroupPanel1.Controls.Add(Me.LabelX7)
        Me.GroupPanel1.Controls.Add(Me.LabelX6)
        Me.GroupPanel1.Controls.Add(Me.LabelX5)
        Me.GroupPanel1.Controls.Add(Me.ChVosol)
        Me.GroupPanel1.Controls.Add(Me.TDateFish)
        Me.GroupPanel1.Controls.Add(Me.LabelX12)
        Me.GroupPanel1.Controls.Add(Me.LabelX15)
        Me.GroupPanel1.Controls.Add(Me.TShFish)
        Me.GroupPanel1.Controls.Add(Me.TNameDaramad)
        Me.GroupPanel1.Controls.Add(Me.LabelX11)
        Me.GroupPanel1.Controls.Add(Me.LabelX14)
        Me.GroupPanel1.Controls.Add(Me.LabelX19)
        Me.GroupPanel1.Controls.Add(Me.TvarizKonande)
        Me.GroupPanel1.Controls.Add(Me.TMab)
        Me.GroupPanel1.Controls.Add(Me.LabelX10)
        Me.GroupPanel1.Controls.Add(Me.TIdDaramad)
        Me.GroupPanel1.Controls.Add(Me.Tsharh)
        Me.GroupPanel1.Controls.Add(Me.LabelX13)
        Me.GroupPanel1.Controls.Add(Me.TIdBank)
        Me.GroupPanel1.Controls.Add(Me.TNameBank)
        Me.GroupPanel1.Location = New System.Drawing.Point(12, 28)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(986, 134)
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
        Me.GroupPanel1.TabIndex = 143
        Me.GroupPanel1.Text = "مشخصات فیش"
        '
        'TTel
        '
        Me.TTel.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TTel.Border.Class = "TextBoxBorder"
        Me.TTel.Location = New System.Drawing.Point(119, 87)
        Me.TTel.MaxLength = 11
        Me.TTel.Name = "TTel"
        Me.TTel.Size = New System.Drawing.Size(355, 20)
        Me.TTel.TabIndex = 192
        Me.TTel.type = calriro.fensaroTexbox.type.Numeric
        Me.TTel.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'TColeMeli
        '
        Me.TColeMeli.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TColeMeli.Border.Class = "TextBoxBorder"
        Me.TColeMeli.Location = New System.Drawing.Point(518, 87)
        Me.TColeMeli.MaxLength = 11
        Me.TColeMeli.Name = "TColeMeli"
        Me.TColeMeli.Size = New System.Drawing.Size(290, 20)
        Me.TColeMeli.TabIndex = 191
        Me.TColeMeli.type = calriro.fensaroTexbox.type.Numeric
        Me.TColeMeli.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(489, 88)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(23, 15)
        Me.LabelX7.TabIndex = 190
        Me.LabelX7.Text = "تلفن"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.Location = New System.Drawing.Point(829, 88)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(33, 15)
        Me.LabelX6.TabIndex = 189
        Me.LabelX6.Text = "کدملی"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.Location = New System.Drawing.Point(533, 9)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(27, 15)
        Me.LabelX5.TabIndex = 186
        Me.LabelX5.Text = "وصول"
        '
        'ChVosol
        '
        Me.ChVosol.AutoSize = True
        Me.ChVosol.Location = New System.Drawing.Point(518, 10)
        Me.ChVosol.Name = "ChVosol"
        Me.ChVosol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChVosol.Size = New System.Drawing.Size(53, 17)
        Me.ChVosol.TabIndex = 185
        Me.ChVosol.Text = "         "
        Me.ChVosol.UseVisualStyleBackColor = True
        '
        'TDateFish
        '
        Me.TDateFish.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TDateFish.Border.Class = "TextBoxBorder"
        Me.TDateFish.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TDateFish.Location = New System.Drawing.Point(119, 11)
        Me.TDateFish.MaxLength = 10
        Me.TDateFish.Name = "TDateFish"
        Me.TDateFish.Size = New System.Drawing.Size(90, 20)
        Me.TDateFish.TabIndex = 135
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.Location = New System.Drawing.Point(215, 12)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(23, 15)
        Me.LabelX12.TabIndex = 134
        Me.LabelX12.Text = "تاریخ"
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.Location = New System.Drawing.Point(480, 62)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(32, 15)
        Me.LabelX15.TabIndex = 142
        Me.LabelX15.Text = "شـــرح"
        '
        'TShFish
        '
        Me.TShFish.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TShFish.Border.Class = "TextBoxBorder"
        Me.TShFish.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TShFish.Location = New System.Drawing.Point(348, 9)
        Me.TShFish.MaxLength = 10
        Me.TShFish.Name = "TShFish"
        Me.TShFish.Size = New System.Drawing.Size(126, 20)
        Me.TShFish.TabIndex = 133
        '
        'TNameDaramad
        '
        Me.TNameDaramad.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TNameDaramad.Border.Class = "TextBoxBorder"
        Me.TNameDaramad.Enabled = False
        Me.TNameDaramad.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNameDaramad.Location = New System.Drawing.Point(119, 35)
        Me.TNameDaramad.MaxLength = 100
        Me.TNameDaramad.Name = "TNameDaramad"
        Me.TNameDaramad.Size = New System.Drawing.Size(279, 20)
        Me.TNameDaramad.TabIndex = 140
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.Location = New System.Drawing.Point(481, 11)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(31, 15)
        Me.LabelX11.TabIndex = 132
        Me.LabelX11.Text = "شماره"
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.Location = New System.Drawing.Point(487, 36)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(25, 15)
        Me.LabelX14.TabIndex = 141
        Me.LabelX14.Text = "درآمد"
        '
        'LabelX19
        '
        Me.LabelX19.AutoSize = True
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.Location = New System.Drawing.Point(840, 9)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(22, 15)
        Me.LabelX19.TabIndex = 128
        Me.LabelX19.Text = "مبلغ"
        '
        'TvarizKonande
        '
        Me.TvarizKonande.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TvarizKonande.Border.Class = "TextBoxBorder"
        Me.TvarizKonande.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TvarizKonande.Location = New System.Drawing.Point(518, 61)
        Me.TvarizKonande.MaxLength = 300
        Me.TvarizKonande.Name = "TvarizKonande"
        Me.TvarizKonande.Size = New System.Drawing.Size(290, 20)
        Me.TvarizKonande.TabIndex = 66
        Me.TvarizKonande.WatermarkText = "انتخاب با F1"
        '
        'TMab
        '
        Me.TMab.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TMab.Border.Class = "TextBoxBorder"
        Me.TMab.Enabled = False
        Me.TMab.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TMab.Location = New System.Drawing.Point(663, 9)
        Me.TMab.MaxLength = 15
        Me.TMab.Name = "TMab"
        Me.TMab.Size = New System.Drawing.Size(145, 20)
        Me.TMab.TabIndex = 129
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.Location = New System.Drawing.Point(814, 62)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(48, 15)
        Me.LabelX10.TabIndex = 125
        Me.LabelX10.Text = "واریز کننده"
        '
        'TIdDaramad
        '
        Me.TIdDaramad.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TIdDaramad.Border.Class = "TextBoxBorder"
        Me.TIdDaramad.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TIdDaramad.Location = New System.Drawing.Point(398, 35)
        Me.TIdDaramad.MaxLength = 12
        Me.TIdDaramad.Name = "TIdDaramad"
        Me.TIdDaramad.ReadOnly = True
        Me.TIdDaramad.Size = New System.Drawing.Size(76, 20)
        Me.TIdDaramad.TabIndex = 139
        Me.TIdDaramad.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TIdDaramad.WatermarkText = "انتخاب با F1"
        '
        'Tsharh
        '
        Me.Tsharh.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Tsharh.Border.Class = "TextBoxBorder"
        Me.Tsharh.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Tsharh.Location = New System.Drawing.Point(119, 61)
        Me.Tsharh.MaxLength = 300
        Me.Tsharh.Name = "Tsharh"
        Me.Tsharh.Size = New System.Drawing.Size(355, 20)
        Me.Tsharh.TabIndex = 124
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.Location = New System.Drawing.Point(840, 36)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(22, 15)
        Me.LabelX13.TabIndex = 138
        Me.LabelX13.Text = "بانک"
        '
        'TIdBank
        '
        Me.TIdBank.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TIdBank.Border.Class = "TextBoxBorder"
        Me.TIdBank.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TIdBank.Location = New System.Drawing.Point(719, 35)
        Me.TIdBank.MaxLength = 12
        Me.TIdBank.Name = "TIdBank"
        Me.TIdBank.ReadOnly = True
        Me.TIdBank.Size = New System.Drawing.Size(89, 20)
        Me.TIdBank.TabIndex = 136
        Me.TIdBank.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TIdBank.WatermarkText = "انتخاب با F1"
        '
        'TNameBank
        '
        Me.TNameBank.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TNameBank.Border.Class = "TextBoxBorder"
        Me.TNameBank.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNameBank.Location = New System.Drawing.Point(518, 35)
        Me.TNameBank.MaxLength = 100
        Me.TNameBank.Name = "TNameBank"
        Me.TNameBank.Size = New System.Drawing.Size(202, 20)
        Me.TNameBank.TabIndex = 137
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.SaveToolStripButton, Me.EditeBtn, Me.DeleteBtn, Me.NewToolStripButton, Me.PrintToolStripButton, Me.ChapBtn, Me.ToolStripButton4, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator, Me.ToolStripLabel4, Me.ToolStripButton5, Me.TSanad, Me.ToolStripLabel2, Me.Tdate, Me.ToolStripLabel3, Me.TId, Me.ToolStripLabel1})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(1010, 25)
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
        'EditeBtn
        '
        Me.EditeBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditeBtn.Image = CType(resources.GetObject("EditeBtn.Image"), System.Drawing.Image)
        Me.EditeBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditeBtn.Name = "EditeBtn"
        Me.EditeBtn.Size = New System.Drawing.Size(23, 22)
        Me.EditeBtn.Text = "برگشت ثبت - F8"
        '
        'DeleteBtn
        '
        Me.DeleteBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DeleteBtn.Image = CType(resources.GetObject("DeleteBtn.Image"), System.Drawing.Image)
        Me.DeleteBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteBtn.Name = "DeleteBtn"
        Me.DeleteBtn.Size = New System.Drawing.Size(23, 22)
        Me.DeleteBtn.Text = "&حذف - F5"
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
        Me.PrintToolStripButton.Text = "پیش نمایش - F7"
        '
        'ChapBtn
        '
        Me.ChapBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ChapBtn.Image = CType(resources.GetObject("ChapBtn.Image"), System.Drawing.Image)
        Me.ChapBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ChapBtn.Name = "ChapBtn"
        Me.ChapBtn.Size = New System.Drawing.Size(23, 22)
        Me.ChapBtn.Text = "چاپ مستقیم فیشهای انتخابی - F6"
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
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(319, 22)
        Me.ToolStripLabel4.Tag = "            "
        Me.ToolStripLabel4.Text = "                                                                                                        "
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "ToolStripButton5"
        '
        'TSanad
        '
        Me.TSanad.BackColor = System.Drawing.Color.White
        Me.TSanad.Enabled = False
        Me.TSanad.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSanad.Name = "TSanad"
        Me.TSanad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TSanad.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(76, 22)
        Me.ToolStripLabel2.Text = "سند حسابداری"
        '
        'Tdate
        '
        Me.Tdate.BackColor = System.Drawing.Color.White
        Me.Tdate.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Tdate.MergeIndex = 10
        Me.Tdate.Name = "Tdate"
        Me.Tdate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Tdate.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(31, 22)
        Me.ToolStripLabel3.Text = "تاریخ"
        '
        'TId
        '
        Me.TId.BackColor = System.Drawing.Color.White
        Me.TId.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TId.MaxLength = 6
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TId.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(33, 15)
        Me.ToolStripLabel1.Text = "ردیف"
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.DocumentName = "                                                                                                              ثبت فیش"
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Blue
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "ارسال به اکسل"
        '
        'Form_Kh_Fish
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1010, 661)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1018, 695)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1018, 695)
        Me.Name = "Form_Kh_Fish"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ثبت فیش"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
