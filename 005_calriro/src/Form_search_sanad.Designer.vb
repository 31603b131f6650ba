<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_search_sanad
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_search_sanad))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.t4 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t6 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t5 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t1 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t3 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.t2 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBoxX4 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBoxX3 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBox11 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.TextBox12 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBox9 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.TextBox10 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.TextBox22 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.TextBox20 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBox21 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBox15 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TextBox13 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBox14 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.TextBoxX2 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBoxX1 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBox5 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBox1 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBox6 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBox2 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.TextBox8 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBox7 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.TextBox4 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBox3 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel4.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.Button1)
        Me.PanelEx1.Controls.Add(Me.PictureBox1)
        Me.PanelEx1.Controls.Add(Me.GroupPanel4)
        Me.PanelEx1.Controls.Add(Me.GroupPanel1)
        Me.PanelEx1.Controls.Add(Me.GroupPanel3)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(561, 504)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(590, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 36
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 362)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(548, 139)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 33
        Me.PictureBox1.TabStop = False
        '
        'GroupPanel4
        '
        Me.GroupPanel4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.LabelX11)
        Me.GroupPanel4.Controls.Add(Me.LabelX5)
        Me.GroupPanel4.Controls.Add(Me.t4)
        Me.GroupPanel4.Controls.Add(Me.t6)
        Me.GroupPanel4.Controls.Add(Me.t5)
        Me.GroupPanel4.Controls.Add(Me.t1)
        Me.GroupPanel4.Controls.Add(Me.t3)
        Me.GroupPanel4.Controls.Add(Me.t2)
        Me.GroupPanel4.Controls.Add(Me.TextBoxX4)
        Me.GroupPanel4.Controls.Add(Me.TextBoxX3)
        Me.GroupPanel4.Controls.Add(Me.TextBox11)
        Me.GroupPanel4.Controls.Add(Me.LabelX6)
        Me.GroupPanel4.Controls.Add(Me.TextBox12)
        Me.GroupPanel4.Controls.Add(Me.TextBox9)
        Me.GroupPanel4.Controls.Add(Me.LabelX12)
        Me.GroupPanel4.Controls.Add(Me.TextBox10)
        Me.GroupPanel4.Location = New System.Drawing.Point(6, 105)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(548, 116)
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
        Me.GroupPanel4.TabIndex = 32
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.Location = New System.Drawing.Point(489, 87)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(34, 16)
        Me.LabelX11.TabIndex = 47
        Me.LabelX11.Text = "حساب"
        Me.LabelX11.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.Location = New System.Drawing.Point(489, 32)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(34, 16)
        Me.LabelX5.TabIndex = 46
        Me.LabelX5.Text = "حساب"
        Me.LabelX5.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        't4
        '
        Me.t4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t4.Border.Class = "TextBoxBorder"
        Me.t4.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t4.Location = New System.Drawing.Point(206, 59)
        Me.t4.Name = "t4"
        Me.t4.ReadOnly = True
        Me.t4.Size = New System.Drawing.Size(83, 21)
        Me.t4.TabIndex = 45
        Me.t4.type = calriro.fensaroTexbox.type.Normal
        Me.t4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t4.WatermarkText = "سطح2"
        '
        't6
        '
        Me.t6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t6.Border.Class = "TextBoxBorder"
        Me.t6.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t6.Location = New System.Drawing.Point(375, 59)
        Me.t6.Name = "t6"
        Me.t6.ReadOnly = True
        Me.t6.Size = New System.Drawing.Size(99, 21)
        Me.t6.TabIndex = 44
        Me.t6.type = calriro.fensaroTexbox.type.Normal
        Me.t6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t6.WatermarkText = "سطح4"
        '
        't5
        '
        Me.t5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t5.Border.Class = "TextBoxBorder"
        Me.t5.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t5.Location = New System.Drawing.Point(288, 59)
        Me.t5.Name = "t5"
        Me.t5.ReadOnly = True
        Me.t5.Size = New System.Drawing.Size(87, 21)
        Me.t5.TabIndex = 43
        Me.t5.type = calriro.fensaroTexbox.type.Normal
        Me.t5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t5.WatermarkText = "سطح3"
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t1.Location = New System.Drawing.Point(206, 5)
        Me.t1.Name = "t1"
        Me.t1.ReadOnly = True
        Me.t1.Size = New System.Drawing.Size(83, 21)
        Me.t1.TabIndex = 42
        Me.t1.type = calriro.fensaroTexbox.type.Normal
        Me.t1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t1.WatermarkText = "سطح2"
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t3.Location = New System.Drawing.Point(375, 5)
        Me.t3.Name = "t3"
        Me.t3.ReadOnly = True
        Me.t3.Size = New System.Drawing.Size(99, 21)
        Me.t3.TabIndex = 41
        Me.t3.type = calriro.fensaroTexbox.type.Normal
        Me.t3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t3.WatermarkText = "سطح4"
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t2.Location = New System.Drawing.Point(288, 5)
        Me.t2.Name = "t2"
        Me.t2.ReadOnly = True
        Me.t2.Size = New System.Drawing.Size(87, 21)
        Me.t2.TabIndex = 40
        Me.t2.type = calriro.fensaroTexbox.type.Normal
        Me.t2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t2.WatermarkText = "سطح3"
        '
        'TextBoxX4
        '
        Me.TextBoxX4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBoxX4.Border.Class = "TextBoxBorder"
        Me.TextBoxX4.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxX4.Location = New System.Drawing.Point(116, 59)
        Me.TextBoxX4.Name = "TextBoxX4"
        Me.TextBoxX4.ReadOnly = True
        Me.TextBoxX4.Size = New System.Drawing.Size(90, 21)
        Me.TextBoxX4.TabIndex = 39
        Me.TextBoxX4.type = calriro.fensaroTexbox.type.Normal
        Me.TextBoxX4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX4.WatermarkText = "سطح 1"
        '
        'TextBoxX3
        '
        Me.TextBoxX3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBoxX3.Border.Class = "TextBoxBorder"
        Me.TextBoxX3.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxX3.Location = New System.Drawing.Point(116, 5)
        Me.TextBoxX3.Name = "TextBoxX3"
        Me.TextBoxX3.ReadOnly = True
        Me.TextBoxX3.Size = New System.Drawing.Size(90, 21)
        Me.TextBoxX3.TabIndex = 38
        Me.TextBoxX3.type = calriro.fensaroTexbox.type.Normal
        Me.TextBoxX3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX3.WatermarkText = "سطح1"
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox11.Border.Class = "TextBoxBorder"
        Me.TextBox11.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox11.Location = New System.Drawing.Point(20, 59)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(96, 21)
        Me.TextBox11.TabIndex = 37
        Me.TextBox11.type = calriro.fensaroTexbox.type.Normal
        Me.TextBox11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox11.WatermarkText = "گروه"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.Location = New System.Drawing.Point(499, 60)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(24, 16)
        Me.LabelX6.TabIndex = 36
        Me.LabelX6.Text = "تا کد"
        Me.LabelX6.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'TextBox12
        '
        '
        '
        '
        Me.TextBox12.Border.Class = "TextBoxBorder"
        Me.TextBox12.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox12.Location = New System.Drawing.Point(20, 86)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(454, 21)
        Me.TextBox12.TabIndex = 35
        Me.TextBox12.type = calriro.fensaroTexbox.type.Normal
        Me.TextBox12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox12.WatermarkText = "انتخاب حساب وابسته باF1"
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox9.Border.Class = "TextBoxBorder"
        Me.TextBox9.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox9.Location = New System.Drawing.Point(20, 5)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(96, 21)
        Me.TextBox9.TabIndex = 34
        Me.TextBox9.type = calriro.fensaroTexbox.type.Normal
        Me.TextBox9.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox9.WatermarkText = "گروه"
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.Location = New System.Drawing.Point(499, 5)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(24, 16)
        Me.LabelX12.TabIndex = 33
        Me.LabelX12.Text = "از کد"
        Me.LabelX12.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'TextBox10
        '
        '
        '
        '
        Me.TextBox10.Border.Class = "TextBoxBorder"
        Me.TextBox10.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox10.Location = New System.Drawing.Point(20, 31)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(454, 21)
        Me.TextBox10.TabIndex = 32
        Me.TextBox10.type = calriro.fensaroTexbox.type.Normal
        Me.TextBox10.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox10.WatermarkText = "انتخاب حساب وابسته باF1"
        '
        'GroupPanel1
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.TextBox22)
        Me.GroupPanel1.Controls.Add(Me.LabelX9)
        Me.GroupPanel1.Controls.Add(Me.LabelX3)
        Me.GroupPanel1.Controls.Add(Me.LabelX4)
        Me.GroupPanel1.Controls.Add(Me.TextBox20)
        Me.GroupPanel1.Controls.Add(Me.TextBox21)
        Me.GroupPanel1.Controls.Add(Me.TextBox15)
        Me.GroupPanel1.Controls.Add(Me.ComboBox1)
        Me.GroupPanel1.Controls.Add(Me.LabelX14)
        Me.GroupPanel1.Controls.Add(Me.LabelX8)
        Me.GroupPanel1.Controls.Add(Me.LabelX2)
        Me.GroupPanel1.Controls.Add(Me.TextBox13)
        Me.GroupPanel1.Controls.Add(Me.TextBox14)
        Me.GroupPanel1.Controls.Add(Me.LabelX1)
        Me.GroupPanel1.Location = New System.Drawing.Point(6, 227)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(548, 129)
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
        Me.GroupPanel1.TabIndex = 24
        '
        'TextBox22
        '
        '
        '
        '
        Me.TextBox22.Border.Class = "TextBoxBorder"
        Me.TextBox22.Location = New System.Drawing.Point(284, 64)
        Me.TextBox22.MaxLength = 15
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(174, 21)
        Me.TextBox22.TabIndex = 34
        Me.TextBox22.type = calriro.fensaroTexbox.type.Normal
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.Location = New System.Drawing.Point(500, 64)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(32, 16)
        Me.LabelX9.TabIndex = 33
        Me.LabelX9.Text = "شماره"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.Location = New System.Drawing.Point(190, 38)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(9, 16)
        Me.LabelX3.TabIndex = 32
        Me.LabelX3.Text = "تا"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.Location = New System.Drawing.Point(468, 37)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(64, 16)
        Me.LabelX4.TabIndex = 31
        Me.LabelX4.Text = "شماره چک از"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'TextBox20
        '
        '
        '
        '
        Me.TextBox20.Border.Class = "TextBoxBorder"
        Me.TextBox20.Location = New System.Drawing.Point(284, 37)
        Me.TextBox20.MaxLength = 15
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(174, 21)
        Me.TextBox20.TabIndex = 29
        Me.TextBox20.type = calriro.fensaroTexbox.type.Normal
        '
        'TextBox21
        '
        '
        '
        '
        Me.TextBox21.Border.Class = "TextBoxBorder"
        Me.TextBox21.Location = New System.Drawing.Point(11, 37)
        Me.TextBox21.MaxLength = 15
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(173, 21)
        Me.TextBox21.TabIndex = 30
        Me.TextBox21.type = calriro.fensaroTexbox.type.Normal
        '
        'TextBox15
        '
        '
        '
        '
        Me.TextBox15.Border.Class = "TextBoxBorder"
        Me.TextBox15.Location = New System.Drawing.Point(63, 91)
        Me.TextBox15.MaxLength = 150
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(395, 21)
        Me.TextBox15.TabIndex = 28
        Me.TextBox15.type = calriro.fensaroTexbox.type.Normal
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"هردو طرف ", "طرف بدهکار", "طرف بستانکار"})
        Me.ComboBox1.Location = New System.Drawing.Point(63, 64)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 27
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.Location = New System.Drawing.Point(190, 11)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(9, 16)
        Me.LabelX14.TabIndex = 26
        Me.LabelX14.Text = "تا"
        Me.LabelX14.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.Location = New System.Drawing.Point(500, 11)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(32, 16)
        Me.LabelX8.TabIndex = 23
        Me.LabelX8.Text = "مبلغ از"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(477, 91)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(55, 16)
        Me.LabelX2.TabIndex = 8
        Me.LabelX2.Text = "شرح آرتیکل"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'TextBox13
        '
        '
        '
        '
        Me.TextBox13.Border.Class = "TextBoxBorder"
        Me.TextBox13.Location = New System.Drawing.Point(284, 10)
        Me.TextBox13.MaxLength = 23
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(174, 21)
        Me.TextBox13.TabIndex = 11
        Me.TextBox13.type = calriro.fensaroTexbox.type.Normal
        '
        'TextBox14
        '
        '
        '
        '
        Me.TextBox14.Border.Class = "TextBoxBorder"
        Me.TextBox14.Location = New System.Drawing.Point(11, 10)
        Me.TextBox14.MaxLength = 23
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(173, 21)
        Me.TextBox14.TabIndex = 14
        Me.TextBox14.type = calriro.fensaroTexbox.type.Normal
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(190, 64)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(24, 16)
        Me.LabelX1.TabIndex = 18
        Me.LabelX1.Text = "طرف"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'GroupPanel3
        '
        Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.TextBoxX2)
        Me.GroupPanel3.Controls.Add(Me.TextBoxX1)
        Me.GroupPanel3.Controls.Add(Me.TextBox5)
        Me.GroupPanel3.Controls.Add(Me.TextBox1)
        Me.GroupPanel3.Controls.Add(Me.TextBox6)
        Me.GroupPanel3.Controls.Add(Me.TextBox2)
        Me.GroupPanel3.Controls.Add(Me.LabelX10)
        Me.GroupPanel3.Controls.Add(Me.TextBox8)
        Me.GroupPanel3.Controls.Add(Me.TextBox7)
        Me.GroupPanel3.Controls.Add(Me.LabelX7)
        Me.GroupPanel3.Controls.Add(Me.TextBox4)
        Me.GroupPanel3.Controls.Add(Me.TextBox3)
        Me.GroupPanel3.Location = New System.Drawing.Point(6, 32)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(548, 67)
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
        Me.GroupPanel3.TabIndex = 4
        '
        'TextBoxX2
        '
        Me.TextBoxX2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBoxX2.Border.Class = "TextBoxBorder"
        Me.TextBoxX2.Location = New System.Drawing.Point(420, 33)
        Me.TextBoxX2.MaxLength = 4
        Me.TextBoxX2.Name = "TextBoxX2"
        Me.TextBoxX2.ReadOnly = True
        Me.TextBoxX2.Size = New System.Drawing.Size(54, 21)
        Me.TextBoxX2.TabIndex = 59
        Me.TextBoxX2.type = calriro.fensaroTexbox.type.Normal
        Me.TextBoxX2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX2.WatermarkText = "تفصیلی 2"
        '
        'TextBoxX1
        '
        Me.TextBoxX1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBoxX1.Border.Class = "TextBoxBorder"
        Me.TextBoxX1.Location = New System.Drawing.Point(420, 7)
        Me.TextBoxX1.MaxLength = 4
        Me.TextBoxX1.Name = "TextBoxX1"
        Me.TextBoxX1.ReadOnly = True
        Me.TextBoxX1.Size = New System.Drawing.Size(54, 21)
        Me.TextBoxX1.TabIndex = 58
        Me.TextBoxX1.type = calriro.fensaroTexbox.type.Normal
        Me.TextBoxX1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX1.WatermarkText = "تفصیلی 2"
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox5.Border.Class = "TextBoxBorder"
        Me.TextBox5.Location = New System.Drawing.Point(367, 33)
        Me.TextBox5.MaxLength = 4
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(54, 21)
        Me.TextBox5.TabIndex = 35
        Me.TextBox5.type = calriro.fensaroTexbox.type.Normal
        Me.TextBox5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox5.WatermarkText = "تفصیلی 1"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox1.Border.Class = "TextBoxBorder"
        Me.TextBox1.Location = New System.Drawing.Point(367, 7)
        Me.TextBox1.MaxLength = 4
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(54, 21)
        Me.TextBox1.TabIndex = 34
        Me.TextBox1.type = calriro.fensaroTexbox.type.Normal
        Me.TextBox1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox1.WatermarkText = "تفصیلی 1"
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox6.Border.Class = "TextBoxBorder"
        Me.TextBox6.Location = New System.Drawing.Point(314, 33)
        Me.TextBox6.MaxLength = 3
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(54, 21)
        Me.TextBox6.TabIndex = 33
        Me.TextBox6.type = calriro.fensaroTexbox.type.Normal
        Me.TextBox6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox6.WatermarkText = "معین"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox2.Border.Class = "TextBoxBorder"
        Me.TextBox2.Location = New System.Drawing.Point(314, 7)
        Me.TextBox2.MaxLength = 3
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(54, 21)
        Me.TextBox2.TabIndex = 32
        Me.TextBox2.type = calriro.fensaroTexbox.type.Normal
        Me.TextBox2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox2.WatermarkText = "معین"
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.Location = New System.Drawing.Point(480, 33)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(43, 16)
        Me.LabelX10.TabIndex = 31
        Me.LabelX10.Text = "تا حساب"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox8.Border.Class = "TextBoxBorder"
        Me.TextBox8.Location = New System.Drawing.Point(20, 33)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(246, 21)
        Me.TextBox8.TabIndex = 28
        Me.TextBox8.type = calriro.fensaroTexbox.type.Normal
        Me.TextBox8.WatermarkText = "انتخاب حساب باF1"
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox7.Border.Class = "TextBoxBorder"
        Me.TextBox7.Location = New System.Drawing.Point(265, 33)
        Me.TextBox7.MaxLength = 3
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(50, 21)
        Me.TextBox7.TabIndex = 27
        Me.TextBox7.type = calriro.fensaroTexbox.type.Normal
        Me.TextBox7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox7.WatermarkText = "کل"
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(483, 7)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(40, 16)
        Me.LabelX7.TabIndex = 22
        Me.LabelX7.Text = "ازحساب"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox4.Border.Class = "TextBoxBorder"
        Me.TextBox4.Location = New System.Drawing.Point(20, 7)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(246, 21)
        Me.TextBox4.TabIndex = 16
        Me.TextBox4.type = calriro.fensaroTexbox.type.Normal
        Me.TextBox4.WatermarkText = "انتخاب حساب باF1"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox3.Border.Class = "TextBoxBorder"
        Me.TextBox3.Location = New System.Drawing.Point(263, 7)
        Me.TextBox3.MaxLength = 3
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(52, 21)
        Me.TextBox3.TabIndex = 13
        Me.TextBox3.type = calriro.fensaroTexbox.type.Normal
        Me.TextBox3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox3.WatermarkText = "کل"
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.ToolStripButton1, Me.ToolStripButton4, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(561, 25)
        Me.BindingNavigator1.TabIndex = 2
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
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "نمایش - F9"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "حذف فیلتر"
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
        'Form_search_sanad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(561, 504)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(569, 538)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(569, 538)
        Me.Name = "Form_search_sanad"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                   فیلتر سند حاضر"
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel4.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel3.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t4 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t6 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t5 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t3 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX4 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX3 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX1 As calriro.fensaroTexbox.TextboxX_fensaro
End Class
