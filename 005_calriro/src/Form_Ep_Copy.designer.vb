<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Ep_Copy
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Ep_Copy))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.r6 = New System.Windows.Forms.RadioButton
        Me.r5 = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.r4 = New System.Windows.Forms.RadioButton
        Me.r3 = New System.Windows.Forms.RadioButton
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.t7 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n7 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t5 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n5 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t6 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n6 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t4 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n4 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t3 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n3 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.t14 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n14 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t12 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n12 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t13 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n13 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t11 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n11 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t9 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n9 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t10 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n10 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t8 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n8 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Button1 = New System.Windows.Forms.Button
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.GroupBox6)
        Me.PanelEx1.Controls.Add(Me.GroupBox5)
        Me.PanelEx1.Controls.Add(Me.ButtonX1)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.GroupBox4)
        Me.PanelEx1.Controls.Add(Me.GroupBox3)
        Me.PanelEx1.Controls.Add(Me.GroupBox2)
        Me.PanelEx1.Controls.Add(Me.Button1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(823, 482)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 3
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.r6)
        Me.GroupBox6.Controls.Add(Me.r5)
        Me.GroupBox6.Location = New System.Drawing.Point(442, 28)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(364, 55)
        Me.GroupBox6.TabIndex = 79
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "نحوه انتقال حساب"
        '
        'r6
        '
        Me.r6.AutoSize = True
        Me.r6.Location = New System.Drawing.Point(7, 18)
        Me.r6.Name = "r6"
        Me.r6.Size = New System.Drawing.Size(134, 17)
        Me.r6.TabIndex = 1
        Me.r6.TabStop = True
        Me.r6.Text = "فقط زیر مجموعه حساب"
        Me.r6.UseVisualStyleBackColor = True
        '
        'r5
        '
        Me.r5.AutoSize = True
        Me.r5.Location = New System.Drawing.Point(194, 18)
        Me.r5.Name = "r5"
        Me.r5.Size = New System.Drawing.Size(154, 17)
        Me.r5.TabIndex = 0
        Me.r5.TabStop = True
        Me.r5.Text = "حساب و زیر مجموعه حساب"
        Me.r5.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.r4)
        Me.GroupBox5.Controls.Add(Me.r3)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 28)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(419, 57)
        Me.GroupBox5.TabIndex = 78
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "نحوه جایگزین حسابهای موجود در مقصد"
        '
        'r4
        '
        Me.r4.AutoSize = True
        Me.r4.Location = New System.Drawing.Point(7, 25)
        Me.r4.Name = "r4"
        Me.r4.Size = New System.Drawing.Size(198, 17)
        Me.r4.TabIndex = 1
        Me.r4.TabStop = True
        Me.r4.Text = "جایگزین و ادغام حسابهای موجود شود"
        Me.r4.UseVisualStyleBackColor = True
        '
        'r3
        '
        Me.r3.AutoSize = True
        Me.r3.Location = New System.Drawing.Point(221, 25)
        Me.r3.Name = "r3"
        Me.r3.Size = New System.Drawing.Size(190, 17)
        Me.r3.TabIndex = 0
        Me.r3.TabStop = True
        Me.r3.Text = "به ادامه حسابهای موجود انتقال گردد"
        Me.r3.UseVisualStyleBackColor = True
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.ButtonX1.Font = New System.Drawing.Font(FrmFont, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX1.Image = CType(resources.GetObject("ButtonX1.Image"), System.Drawing.Image)
        Me.ButtonX1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX1.Location = New System.Drawing.Point(16, 425)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(327, 43)
        Me.ButtonX1.TabIndex = 77
        Me.ButtonX1.Text = "شروع  عملیات     "
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.NewToolStripButton, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(823, 25)
        Me.BindingNavigator1.TabIndex = 49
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
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "&جدید - F2"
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
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Location = New System.Drawing.Point(681, 89)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(125, 326)
        Me.GroupBox4.TabIndex = 48
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "سطح"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(76, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 13)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "گروه"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(83, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 13)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "کل"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(72, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "معین"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(50, 157)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "تفصیلی 1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(50, 199)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "تفصیلی 2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 241)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "گروه وابسته"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 283)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "زیر گروه وابسته"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.t7)
        Me.GroupBox3.Controls.Add(Me.n7)
        Me.GroupBox3.Controls.Add(Me.t5)
        Me.GroupBox3.Controls.Add(Me.n5)
        Me.GroupBox3.Controls.Add(Me.t6)
        Me.GroupBox3.Controls.Add(Me.n6)
        Me.GroupBox3.Controls.Add(Me.t4)
        Me.GroupBox3.Controls.Add(Me.n4)
        Me.GroupBox3.Controls.Add(Me.t2)
        Me.GroupBox3.Controls.Add(Me.n2)
        Me.GroupBox3.Controls.Add(Me.t3)
        Me.GroupBox3.Controls.Add(Me.n3)
        Me.GroupBox3.Controls.Add(Me.t1)
        Me.GroupBox3.Controls.Add(Me.n1)
        Me.GroupBox3.Location = New System.Drawing.Point(349, 91)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(327, 326)
        Me.GroupBox3.TabIndex = 47
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "حساب مبدا"
        '
        't7
        '
        Me.t7.BackColor = System.Drawing.Color.White
        Me.t7.Border.Class = "TextBoxBorder"
        Me.t7.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t7.Location = New System.Drawing.Point(248, 279)
        Me.t7.MaxLength = 6
        Me.t7.Name = "t7"
        Me.t7.Size = New System.Drawing.Size(71, 20)
        Me.t7.TabIndex = 47
        Me.t7.WatermarkText = "انتخاب با F1"
        '
        'n7
        '
        Me.n7.BackColor = System.Drawing.Color.White
        Me.n7.Border.Class = "TextBoxBorder"
        Me.n7.Enabled = False
        Me.n7.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n7.Location = New System.Drawing.Point(7, 279)
        Me.n7.MaxLength = 30
        Me.n7.Name = "n7"
        Me.n7.Size = New System.Drawing.Size(242, 20)
        Me.n7.TabIndex = 48
        '
        't5
        '
        Me.t5.BackColor = System.Drawing.Color.White
        Me.t5.Border.Class = "TextBoxBorder"
        Me.t5.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t5.Location = New System.Drawing.Point(248, 195)
        Me.t5.MaxLength = 3
        Me.t5.Name = "t5"
        Me.t5.Size = New System.Drawing.Size(71, 20)
        Me.t5.TabIndex = 45
        Me.t5.WatermarkText = "انتخاب با F1"
        '
        'n5
        '
        Me.n5.BackColor = System.Drawing.Color.White
        Me.n5.Border.Class = "TextBoxBorder"
        Me.n5.Enabled = False
        Me.n5.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n5.Location = New System.Drawing.Point(7, 195)
        Me.n5.MaxLength = 30
        Me.n5.Name = "n5"
        Me.n5.Size = New System.Drawing.Size(242, 20)
        Me.n5.TabIndex = 46
        '
        't6
        '
        Me.t6.BackColor = System.Drawing.Color.White
        Me.t6.Border.Class = "TextBoxBorder"
        Me.t6.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t6.Location = New System.Drawing.Point(248, 237)
        Me.t6.MaxLength = 3
        Me.t6.Name = "t6"
        Me.t6.Size = New System.Drawing.Size(71, 20)
        Me.t6.TabIndex = 43
        Me.t6.WatermarkText = "انتخاب با F1"
        '
        'n6
        '
        Me.n6.BackColor = System.Drawing.Color.White
        Me.n6.Border.Class = "TextBoxBorder"
        Me.n6.Enabled = False
        Me.n6.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n6.Location = New System.Drawing.Point(7, 237)
        Me.n6.MaxLength = 30
        Me.n6.Name = "n6"
        Me.n6.Size = New System.Drawing.Size(242, 20)
        Me.n6.TabIndex = 44
        '
        't4
        '
        Me.t4.BackColor = System.Drawing.Color.White
        Me.t4.Border.Class = "TextBoxBorder"
        Me.t4.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t4.Location = New System.Drawing.Point(248, 153)
        Me.t4.MaxLength = 3
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(71, 20)
        Me.t4.TabIndex = 41
        Me.t4.WatermarkText = "انتخاب با F1"
        '
        'n4
        '
        Me.n4.BackColor = System.Drawing.Color.White
        Me.n4.Border.Class = "TextBoxBorder"
        Me.n4.Enabled = False
        Me.n4.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n4.Location = New System.Drawing.Point(7, 153)
        Me.n4.MaxLength = 30
        Me.n4.Name = "n4"
        Me.n4.Size = New System.Drawing.Size(242, 20)
        Me.n4.TabIndex = 42
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t2.Location = New System.Drawing.Point(248, 69)
        Me.t2.MaxLength = 2
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(71, 20)
        Me.t2.TabIndex = 39
        Me.t2.WatermarkText = "انتخاب با F1"
        '
        'n2
        '
        Me.n2.BackColor = System.Drawing.Color.White
        Me.n2.Border.Class = "TextBoxBorder"
        Me.n2.Enabled = False
        Me.n2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n2.Location = New System.Drawing.Point(7, 69)
        Me.n2.MaxLength = 30
        Me.n2.Name = "n2"
        Me.n2.Size = New System.Drawing.Size(242, 20)
        Me.n2.TabIndex = 40
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t3.Location = New System.Drawing.Point(248, 111)
        Me.t3.MaxLength = 3
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(71, 20)
        Me.t3.TabIndex = 37
        Me.t3.WatermarkText = "انتخاب با F1"
        '
        'n3
        '
        Me.n3.BackColor = System.Drawing.Color.White
        Me.n3.Border.Class = "TextBoxBorder"
        Me.n3.Enabled = False
        Me.n3.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n3.Location = New System.Drawing.Point(7, 111)
        Me.n3.MaxLength = 30
        Me.n3.Name = "n3"
        Me.n3.Size = New System.Drawing.Size(242, 20)
        Me.n3.TabIndex = 38
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t1.Location = New System.Drawing.Point(248, 27)
        Me.t1.MaxLength = 2
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(71, 20)
        Me.t1.TabIndex = 35
        Me.t1.WatermarkText = "انتخاب با F1"
        '
        'n1
        '
        Me.n1.BackColor = System.Drawing.Color.White
        Me.n1.Border.Class = "TextBoxBorder"
        Me.n1.Enabled = False
        Me.n1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n1.Location = New System.Drawing.Point(7, 27)
        Me.n1.MaxLength = 30
        Me.n1.Name = "n1"
        Me.n1.Size = New System.Drawing.Size(242, 20)
        Me.n1.TabIndex = 36
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.t14)
        Me.GroupBox2.Controls.Add(Me.n14)
        Me.GroupBox2.Controls.Add(Me.t12)
        Me.GroupBox2.Controls.Add(Me.n12)
        Me.GroupBox2.Controls.Add(Me.t13)
        Me.GroupBox2.Controls.Add(Me.n13)
        Me.GroupBox2.Controls.Add(Me.t11)
        Me.GroupBox2.Controls.Add(Me.n11)
        Me.GroupBox2.Controls.Add(Me.t9)
        Me.GroupBox2.Controls.Add(Me.n9)
        Me.GroupBox2.Controls.Add(Me.t10)
        Me.GroupBox2.Controls.Add(Me.n10)
        Me.GroupBox2.Controls.Add(Me.t8)
        Me.GroupBox2.Controls.Add(Me.n8)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 91)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(327, 326)
        Me.GroupBox2.TabIndex = 46
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "حساب مقصد"
        '
        't14
        '
        Me.t14.BackColor = System.Drawing.Color.White
        Me.t14.Border.Class = "TextBoxBorder"
        Me.t14.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t14.Location = New System.Drawing.Point(248, 279)
        Me.t14.MaxLength = 6
        Me.t14.Name = "t14"
        Me.t14.Size = New System.Drawing.Size(71, 20)
        Me.t14.TabIndex = 61
        Me.t14.WatermarkText = "انتخاب با F1"
        '
        'n14
        '
        Me.n14.BackColor = System.Drawing.Color.White
        Me.n14.Border.Class = "TextBoxBorder"
        Me.n14.Enabled = False
        Me.n14.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n14.Location = New System.Drawing.Point(7, 279)
        Me.n14.MaxLength = 30
        Me.n14.Name = "n14"
        Me.n14.Size = New System.Drawing.Size(242, 20)
        Me.n14.TabIndex = 62
        '
        't12
        '
        Me.t12.BackColor = System.Drawing.Color.White
        Me.t12.Border.Class = "TextBoxBorder"
        Me.t12.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t12.Location = New System.Drawing.Point(248, 195)
        Me.t12.MaxLength = 3
        Me.t12.Name = "t12"
        Me.t12.Size = New System.Drawing.Size(71, 20)
        Me.t12.TabIndex = 59
        Me.t12.WatermarkText = "انتخاب با F1"
        '
        'n12
        '
        Me.n12.BackColor = System.Drawing.Color.White
        Me.n12.Border.Class = "TextBoxBorder"
        Me.n12.Enabled = False
        Me.n12.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n12.Location = New System.Drawing.Point(7, 195)
        Me.n12.MaxLength = 30
        Me.n12.Name = "n12"
        Me.n12.Size = New System.Drawing.Size(242, 20)
        Me.n12.TabIndex = 60
        '
        't13
        '
        Me.t13.BackColor = System.Drawing.Color.White
        Me.t13.Border.Class = "TextBoxBorder"
        Me.t13.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t13.Location = New System.Drawing.Point(248, 237)
        Me.t13.MaxLength = 3
        Me.t13.Name = "t13"
        Me.t13.Size = New System.Drawing.Size(71, 20)
        Me.t13.TabIndex = 57
        Me.t13.WatermarkText = "انتخاب با F1"
        '
        'n13
        '
        Me.n13.BackColor = System.Drawing.Color.White
        Me.n13.Border.Class = "TextBoxBorder"
        Me.n13.Enabled = False
        Me.n13.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n13.Location = New System.Drawing.Point(7, 237)
        Me.n13.MaxLength = 30
        Me.n13.Name = "n13"
        Me.n13.Size = New System.Drawing.Size(242, 20)
        Me.n13.TabIndex = 58
        '
        't11
        '
        Me.t11.BackColor = System.Drawing.Color.White
        Me.t11.Border.Class = "TextBoxBorder"
        Me.t11.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t11.Location = New System.Drawing.Point(248, 153)
        Me.t11.MaxLength = 3
        Me.t11.Name = "t11"
        Me.t11.Size = New System.Drawing.Size(71, 20)
        Me.t11.TabIndex = 55
        Me.t11.WatermarkText = "انتخاب با F1"
        '
        'n11
        '
        Me.n11.BackColor = System.Drawing.Color.White
        Me.n11.Border.Class = "TextBoxBorder"
        Me.n11.Enabled = False
        Me.n11.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n11.Location = New System.Drawing.Point(7, 153)
        Me.n11.MaxLength = 30
        Me.n11.Name = "n11"
        Me.n11.Size = New System.Drawing.Size(242, 20)
        Me.n11.TabIndex = 56
        '
        't9
        '
        Me.t9.BackColor = System.Drawing.Color.White
        Me.t9.Border.Class = "TextBoxBorder"
        Me.t9.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t9.Location = New System.Drawing.Point(248, 69)
        Me.t9.MaxLength = 2
        Me.t9.Name = "t9"
        Me.t9.Size = New System.Drawing.Size(71, 20)
        Me.t9.TabIndex = 53
        Me.t9.WatermarkText = "انتخاب با F1"
        '
        'n9
        '
        Me.n9.BackColor = System.Drawing.Color.White
        Me.n9.Border.Class = "TextBoxBorder"
        Me.n9.Enabled = False
        Me.n9.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n9.Location = New System.Drawing.Point(7, 69)
        Me.n9.MaxLength = 30
        Me.n9.Name = "n9"
        Me.n9.Size = New System.Drawing.Size(242, 20)
        Me.n9.TabIndex = 54
        '
        't10
        '
        Me.t10.BackColor = System.Drawing.Color.White
        Me.t10.Border.Class = "TextBoxBorder"
        Me.t10.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t10.Location = New System.Drawing.Point(248, 111)
        Me.t10.MaxLength = 3
        Me.t10.Name = "t10"
        Me.t10.Size = New System.Drawing.Size(71, 20)
        Me.t10.TabIndex = 51
        Me.t10.WatermarkText = "انتخاب با F1"
        '
        'n10
        '
        Me.n10.BackColor = System.Drawing.Color.White
        Me.n10.Border.Class = "TextBoxBorder"
        Me.n10.Enabled = False
        Me.n10.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n10.Location = New System.Drawing.Point(7, 111)
        Me.n10.MaxLength = 30
        Me.n10.Name = "n10"
        Me.n10.Size = New System.Drawing.Size(242, 20)
        Me.n10.TabIndex = 52
        '
        't8
        '
        Me.t8.BackColor = System.Drawing.Color.White
        Me.t8.Border.Class = "TextBoxBorder"
        Me.t8.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t8.Location = New System.Drawing.Point(248, 27)
        Me.t8.MaxLength = 2
        Me.t8.Name = "t8"
        Me.t8.Size = New System.Drawing.Size(71, 20)
        Me.t8.TabIndex = 49
        Me.t8.WatermarkText = "انتخاب با F1"
        '
        'n8
        '
        Me.n8.BackColor = System.Drawing.Color.White
        Me.n8.Border.Class = "TextBoxBorder"
        Me.n8.Enabled = False
        Me.n8.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n8.Location = New System.Drawing.Point(7, 27)
        Me.n8.MaxLength = 30
        Me.n8.Name = "n8"
        Me.n8.Size = New System.Drawing.Size(242, 20)
        Me.n8.TabIndex = 50
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-86, 29)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 43
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.DocumentName = "                                                                                       کپی کد حسابها"
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Custom
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'Form_Ep_Copy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(823, 482)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font(FrmFont, 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Ep_Copy"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "کپی کد حسابها"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents r6 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents r3 As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
End Class
