Partial Class D_Frm_Av_mazaya_Mohasebat
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(D_Frm_Av_mazaya_Mohasebat))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.ListBox4 = New System.Windows.Forms.ListBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.TextboxX_chekadAll2 = New fensaro.TextboxX_chekadAll
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.bozorgtarB = New DevComponents.DotNetBar.ButtonX
        Me.orB = New DevComponents.DotNetBar.ButtonX
        Me.notB = New DevComponents.DotNetBar.ButtonX
        Me.andB = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_float = New DevComponents.DotNetBar.ButtonX
        Me.bozorgtarMosaviB = New DevComponents.DotNetBar.ButtonX
        Me.kuchektarMosaviB = New DevComponents.DotNetBar.ButtonX
        Me.namosaviB = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_0 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_2 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_3 = New DevComponents.DotNetBar.ButtonX
        Me.kuchektarB = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_back = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_1 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_5 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_6 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX18 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX19 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_4 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_8 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_9 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_mosavi = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_7 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_zarb = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_jam = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_menha = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX_tagsim = New DevComponents.DotNetBar.ButtonX
        Me.BindingNavigator2 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.saveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.editToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.deleteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.t2 = New fensaro.TextboxX_chekadAll
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.t1 = New fensaro.TextboxX_chekadAll
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_chekadAll1 = New fensaro.TextboxX_chekadAll
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextBoxX16 = New fensaro.TextboxX_chekadAll
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PanelEx3.SuspendLayout()
        Me.GroupPanel6.SuspendLayout()
        CType(Me.BindingNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator2.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.GroupPanel4.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx3.Controls.Add(Me.ListBox3)
        Me.PanelEx3.Controls.Add(Me.ListBox4)
        Me.PanelEx3.Controls.Add(Me.ListBox1)
        Me.PanelEx3.Controls.Add(Me.ListBox2)
        Me.PanelEx3.Controls.Add(Me.TextboxX_chekadAll2)
        Me.PanelEx3.Controls.Add(Me.LabelX2)
        Me.PanelEx3.Controls.Add(Me.GroupPanel6)
        Me.PanelEx3.Controls.Add(Me.BindingNavigator2)
        Me.PanelEx3.Controls.Add(Me.LabelX1)
        Me.PanelEx3.Controls.Add(Me.Button1)
        Me.PanelEx3.Controls.Add(Me.GroupPanel3)
        Me.PanelEx3.Controls.Add(Me.ButtonX2)
        Me.PanelEx3.Controls.Add(Me.GroupPanel2)
        Me.PanelEx3.Controls.Add(Me.GroupPanel1)
        Me.PanelEx3.Controls.Add(Me.GroupPanel4)
        Me.PanelEx3.Controls.Add(Me.TextBoxX16)
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx3.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(912, 627)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 165
        '
        'ListBox3
        '
        Me.ListBox3.BackColor = System.Drawing.Color.White
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(394, 552)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(54, 17)
        Me.ListBox3.TabIndex = 241
        Me.ListBox3.Visible = False
        '
        'ListBox4
        '
        Me.ListBox4.BackColor = System.Drawing.Color.White
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.Location = New System.Drawing.Point(450, 529)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(54, 17)
        Me.ListBox4.TabIndex = 240
        Me.ListBox4.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.White
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(394, 529)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(54, 17)
        Me.ListBox1.TabIndex = 238
        Me.ListBox1.Visible = False
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.Color.White
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(450, 552)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(54, 17)
        Me.ListBox2.TabIndex = 239
        Me.ListBox2.Visible = False
        '
        'TextboxX_chekadAll2
        '
        Me.TextboxX_chekadAll2.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll2.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll2.Enabled = False
        Me.TextboxX_chekadAll2.Location = New System.Drawing.Point(24, 40)
        Me.TextboxX_chekadAll2.MaxLength = 3
        Me.TextboxX_chekadAll2.Name = "TextboxX_chekadAll2"
        Me.TextboxX_chekadAll2.NoeEjbariAll = fensaro.NoeEjbariAll.Hame
        Me.TextboxX_chekadAll2.Size = New System.Drawing.Size(185, 20)
        Me.TextboxX_chekadAll2.TabIndex = 237
        Me.TextboxX_chekadAll2.TypeAll = fensaro.TypeAll.StrType
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(214, 41)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(59, 15)
        Me.LabelX2.TabIndex = 236
        Me.LabelX2.Text = "نوع استخدام"
        '
        'GroupPanel6
        '
        Me.GroupPanel6.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel6.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.GroupPanel6.Controls.Add(Me.bozorgtarB)
        Me.GroupPanel6.Controls.Add(Me.orB)
        Me.GroupPanel6.Controls.Add(Me.notB)
        Me.GroupPanel6.Controls.Add(Me.andB)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_float)
        Me.GroupPanel6.Controls.Add(Me.bozorgtarMosaviB)
        Me.GroupPanel6.Controls.Add(Me.kuchektarMosaviB)
        Me.GroupPanel6.Controls.Add(Me.namosaviB)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_0)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_2)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_3)
        Me.GroupPanel6.Controls.Add(Me.kuchektarB)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_back)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_1)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_5)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_6)
        Me.GroupPanel6.Controls.Add(Me.ButtonX18)
        Me.GroupPanel6.Controls.Add(Me.ButtonX19)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_4)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_8)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_9)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_mosavi)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_7)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_zarb)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_jam)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_menha)
        Me.GroupPanel6.Controls.Add(Me.ButtonX_tagsim)
        Me.GroupPanel6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupPanel6.Location = New System.Drawing.Point(5, 514)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(368, 107)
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
        Me.GroupPanel6.TabIndex = 216
        '
        'bozorgtarB
        '
        Me.bozorgtarB.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.bozorgtarB.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.bozorgtarB.Location = New System.Drawing.Point(290, 41)
        Me.bozorgtarB.Name = "bozorgtarB"
        Me.bozorgtarB.Size = New System.Drawing.Size(29, 23)
        Me.bozorgtarB.TabIndex = 115
        Me.bozorgtarB.Text = "<"
        '
        'orB
        '
        Me.orB.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.orB.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.orB.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.orB.Location = New System.Drawing.Point(172, 12)
        Me.orB.Name = "orB"
        Me.orB.Size = New System.Drawing.Size(52, 23)
        Me.orB.TabIndex = 104
        Me.orB.Text = "OR"
        '
        'notB
        '
        Me.notB.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.notB.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.notB.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.notB.ForeColor = System.Drawing.Color.Red
        Me.notB.Location = New System.Drawing.Point(230, 12)
        Me.notB.Name = "notB"
        Me.notB.Size = New System.Drawing.Size(52, 23)
        Me.notB.TabIndex = 105
        Me.notB.Text = "NOT"
        '
        'andB
        '
        Me.andB.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.andB.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.andB.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.andB.Location = New System.Drawing.Point(114, 12)
        Me.andB.Name = "andB"
        Me.andB.Size = New System.Drawing.Size(52, 23)
        Me.andB.TabIndex = 103
        Me.andB.Text = "AND"
        '
        'ButtonX_float
        '
        Me.ButtonX_float.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_float.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_float.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX_float.Location = New System.Drawing.Point(9, 12)
        Me.ButtonX_float.Name = "ButtonX_float"
        Me.ButtonX_float.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_float.TabIndex = 100
        Me.ButtonX_float.Text = "."
        '
        'bozorgtarMosaviB
        '
        Me.bozorgtarMosaviB.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.bozorgtarMosaviB.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.bozorgtarMosaviB.Location = New System.Drawing.Point(219, 41)
        Me.bozorgtarMosaviB.Name = "bozorgtarMosaviB"
        Me.bozorgtarMosaviB.Size = New System.Drawing.Size(29, 23)
        Me.bozorgtarMosaviB.TabIndex = 113
        Me.bozorgtarMosaviB.Text = "<="
        '
        'kuchektarMosaviB
        '
        Me.kuchektarMosaviB.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.kuchektarMosaviB.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.kuchektarMosaviB.Location = New System.Drawing.Point(184, 41)
        Me.kuchektarMosaviB.Name = "kuchektarMosaviB"
        Me.kuchektarMosaviB.Size = New System.Drawing.Size(29, 23)
        Me.kuchektarMosaviB.TabIndex = 112
        Me.kuchektarMosaviB.Text = "=>"
        '
        'namosaviB
        '
        Me.namosaviB.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.namosaviB.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.namosaviB.Location = New System.Drawing.Point(324, 41)
        Me.namosaviB.Name = "namosaviB"
        Me.namosaviB.Size = New System.Drawing.Size(29, 23)
        Me.namosaviB.TabIndex = 116
        Me.namosaviB.Text = "<>"
        '
        'ButtonX_0
        '
        Me.ButtonX_0.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_0.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_0.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX_0.Location = New System.Drawing.Point(9, 70)
        Me.ButtonX_0.Name = "ButtonX_0"
        Me.ButtonX_0.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_0.TabIndex = 117
        Me.ButtonX_0.Text = "O"
        '
        'ButtonX_2
        '
        Me.ButtonX_2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_2.Location = New System.Drawing.Point(79, 70)
        Me.ButtonX_2.Name = "ButtonX_2"
        Me.ButtonX_2.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_2.TabIndex = 119
        Me.ButtonX_2.Text = "2"
        '
        'ButtonX_3
        '
        Me.ButtonX_3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_3.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_3.Location = New System.Drawing.Point(114, 70)
        Me.ButtonX_3.Name = "ButtonX_3"
        Me.ButtonX_3.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_3.TabIndex = 120
        Me.ButtonX_3.Text = "3"
        '
        'kuchektarB
        '
        Me.kuchektarB.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.kuchektarB.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.kuchektarB.Location = New System.Drawing.Point(254, 41)
        Me.kuchektarB.Name = "kuchektarB"
        Me.kuchektarB.Size = New System.Drawing.Size(29, 23)
        Me.kuchektarB.TabIndex = 114
        Me.kuchektarB.Text = ">"
        '
        'ButtonX_back
        '
        Me.ButtonX_back.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_back.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_back.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX_back.Image = CType(resources.GetObject("ButtonX_back.Image"), System.Drawing.Image)
        Me.ButtonX_back.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX_back.Location = New System.Drawing.Point(290, 12)
        Me.ButtonX_back.Name = "ButtonX_back"
        Me.ButtonX_back.Size = New System.Drawing.Size(63, 23)
        Me.ButtonX_back.TabIndex = 106
        Me.ButtonX_back.Text = "Back"
        '
        'ButtonX_1
        '
        Me.ButtonX_1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_1.Location = New System.Drawing.Point(44, 70)
        Me.ButtonX_1.Name = "ButtonX_1"
        Me.ButtonX_1.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_1.TabIndex = 118
        Me.ButtonX_1.Text = "1"
        '
        'ButtonX_5
        '
        Me.ButtonX_5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_5.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_5.Location = New System.Drawing.Point(184, 70)
        Me.ButtonX_5.Name = "ButtonX_5"
        Me.ButtonX_5.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_5.TabIndex = 122
        Me.ButtonX_5.Text = "5"
        '
        'ButtonX_6
        '
        Me.ButtonX_6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_6.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_6.Location = New System.Drawing.Point(219, 70)
        Me.ButtonX_6.Name = "ButtonX_6"
        Me.ButtonX_6.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_6.TabIndex = 123
        Me.ButtonX_6.Text = "6"
        '
        'ButtonX18
        '
        Me.ButtonX18.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX18.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX18.Location = New System.Drawing.Point(44, 12)
        Me.ButtonX18.Name = "ButtonX18"
        Me.ButtonX18.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX18.TabIndex = 101
        Me.ButtonX18.Text = ")"
        '
        'ButtonX19
        '
        Me.ButtonX19.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX19.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX19.Location = New System.Drawing.Point(78, 12)
        Me.ButtonX19.Name = "ButtonX19"
        Me.ButtonX19.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX19.TabIndex = 102
        Me.ButtonX19.Text = "("
        '
        'ButtonX_4
        '
        Me.ButtonX_4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_4.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_4.Location = New System.Drawing.Point(149, 70)
        Me.ButtonX_4.Name = "ButtonX_4"
        Me.ButtonX_4.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_4.TabIndex = 121
        Me.ButtonX_4.Text = "4"
        '
        'ButtonX_8
        '
        Me.ButtonX_8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_8.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_8.Location = New System.Drawing.Point(289, 70)
        Me.ButtonX_8.Name = "ButtonX_8"
        Me.ButtonX_8.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_8.TabIndex = 125
        Me.ButtonX_8.Text = "8"
        '
        'ButtonX_9
        '
        Me.ButtonX_9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_9.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_9.Location = New System.Drawing.Point(324, 70)
        Me.ButtonX_9.Name = "ButtonX_9"
        Me.ButtonX_9.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_9.TabIndex = 126
        Me.ButtonX_9.Text = "9"
        '
        'ButtonX_mosavi
        '
        Me.ButtonX_mosavi.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_mosavi.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_mosavi.Location = New System.Drawing.Point(149, 41)
        Me.ButtonX_mosavi.Name = "ButtonX_mosavi"
        Me.ButtonX_mosavi.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_mosavi.TabIndex = 111
        Me.ButtonX_mosavi.Text = "="
        '
        'ButtonX_7
        '
        Me.ButtonX_7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_7.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_7.Location = New System.Drawing.Point(254, 70)
        Me.ButtonX_7.Name = "ButtonX_7"
        Me.ButtonX_7.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_7.TabIndex = 124
        Me.ButtonX_7.Text = "7"
        '
        'ButtonX_zarb
        '
        Me.ButtonX_zarb.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_zarb.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_zarb.Location = New System.Drawing.Point(9, 41)
        Me.ButtonX_zarb.Name = "ButtonX_zarb"
        Me.ButtonX_zarb.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_zarb.TabIndex = 107
        Me.ButtonX_zarb.Text = "*"
        '
        'ButtonX_jam
        '
        Me.ButtonX_jam.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_jam.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_jam.Location = New System.Drawing.Point(79, 41)
        Me.ButtonX_jam.Name = "ButtonX_jam"
        Me.ButtonX_jam.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_jam.TabIndex = 109
        Me.ButtonX_jam.Text = "+"
        '
        'ButtonX_menha
        '
        Me.ButtonX_menha.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_menha.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_menha.Location = New System.Drawing.Point(114, 41)
        Me.ButtonX_menha.Name = "ButtonX_menha"
        Me.ButtonX_menha.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_menha.TabIndex = 110
        Me.ButtonX_menha.Text = "-"
        '
        'ButtonX_tagsim
        '
        Me.ButtonX_tagsim.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX_tagsim.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX_tagsim.Location = New System.Drawing.Point(44, 41)
        Me.ButtonX_tagsim.Name = "ButtonX_tagsim"
        Me.ButtonX_tagsim.Size = New System.Drawing.Size(29, 23)
        Me.ButtonX_tagsim.TabIndex = 108
        Me.ButtonX_tagsim.Text = "/"
        '
        'BindingNavigator2
        '
        Me.BindingNavigator2.AddNewItem = Nothing
        Me.BindingNavigator2.CountItem = Nothing
        Me.BindingNavigator2.DeleteItem = Nothing
        Me.BindingNavigator2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.ToolStripButton9, Me.saveToolStripButton, Me.editToolStripButton, Me.deleteToolStripButton, Me.ToolStripSeparator5, Me.ToolStripButton16, Me.ToolStripSeparator6})
        Me.BindingNavigator2.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator2.MoveFirstItem = Nothing
        Me.BindingNavigator2.MoveLastItem = Nothing
        Me.BindingNavigator2.MoveNextItem = Nothing
        Me.BindingNavigator2.MovePreviousItem = Nothing
        Me.BindingNavigator2.Name = "BindingNavigator2"
        Me.BindingNavigator2.PositionItem = Nothing
        Me.BindingNavigator2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator2.Size = New System.Drawing.Size(912, 25)
        Me.BindingNavigator2.TabIndex = 215
        Me.BindingNavigator2.Text = "BindingNavigator2"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.SystemColors.Control
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "بازگشت -Esc"
        '
        'saveToolStripButton
        '
        Me.saveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.saveToolStripButton.Image = CType(resources.GetObject("saveToolStripButton.Image"), System.Drawing.Image)
        Me.saveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.saveToolStripButton.Name = "saveToolStripButton"
        Me.saveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.saveToolStripButton.Text = "&ثبت - F4"
        '
        'editToolStripButton
        '
        Me.editToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.editToolStripButton.Image = CType(resources.GetObject("editToolStripButton.Image"), System.Drawing.Image)
        Me.editToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.editToolStripButton.Name = "editToolStripButton"
        Me.editToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.editToolStripButton.Text = "&اصلاح - F8"
        '
        'deleteToolStripButton
        '
        Me.deleteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.deleteToolStripButton.Image = CType(resources.GetObject("deleteToolStripButton.Image"), System.Drawing.Image)
        Me.deleteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.deleteToolStripButton.Name = "deleteToolStripButton"
        Me.deleteToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.deleteToolStripButton.Text = "حذف - F5"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton16.Text = "He&lpراهنما"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.Location = New System.Drawing.Point(460, 40)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(21, 15)
        Me.LabelX1.TabIndex = 214
        Me.LabelX1.Text = "مزایا"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(914, 25)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 213
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupPanel3
        '
        Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.RadioButton1)
        Me.GroupPanel3.Controls.Add(Me.RadioButton2)
        Me.GroupPanel3.Location = New System.Drawing.Point(5, 71)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(536, 51)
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
        Me.GroupPanel3.TabIndex = 209
        Me.GroupPanel3.Text = "نوع عبارت"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.RadioButton1.Location = New System.Drawing.Point(337, 4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(103, 17)
        Me.RadioButton1.TabIndex = 189
        Me.RadioButton1.Text = "عبارت محاسباتی"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.RadioButton2.Location = New System.Drawing.Point(90, 4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(89, 17)
        Me.RadioButton2.TabIndex = 188
        Me.RadioButton2.Text = "عبارت شرطی"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX2.Image = CType(resources.GetObject("ButtonX2.Image"), System.Drawing.Image)
        Me.ButtonX2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX2.Location = New System.Drawing.Point(474, 285)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(55, 20)
        Me.ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ButtonX2.TabIndex = 2
        Me.ButtonX2.Text = "اضافه"
        '
        'GroupPanel2
        '
        Me.GroupPanel2.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.LabelX4)
        Me.GroupPanel2.Controls.Add(Me.TextBox3)
        Me.GroupPanel2.Controls.Add(Me.t2)
        Me.GroupPanel2.Controls.Add(Me.LabelX3)
        Me.GroupPanel2.Controls.Add(Me.TextBox4)
        Me.GroupPanel2.Controls.Add(Me.t1)
        Me.GroupPanel2.Location = New System.Drawing.Point(5, 314)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(534, 184)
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
        Me.GroupPanel2.TabIndex = 207
        Me.GroupPanel2.Text = "عبارت شرطی"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.Location = New System.Drawing.Point(114, 130)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(106, 15)
        Me.LabelX4.TabIndex = 237
        Me.LabelX4.Text = "حداکثر مبلغ بیمه_روزانه"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TextBox3.Location = New System.Drawing.Point(1, 4)
        Me.TextBox3.MaxLength = 1000
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox3.Size = New System.Drawing.Size(524, 56)
        Me.TextBox3.TabIndex = 2
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Location = New System.Drawing.Point(-1, 129)
        Me.t2.MaxLength = 15
        Me.t2.Name = "t2"
        Me.t2.NoeEjbariAll = fensaro.NoeEjbariAll.Hame
        Me.t2.Size = New System.Drawing.Size(109, 20)
        Me.t2.TabIndex = 204
        Me.t2.TypeAll = fensaro.TypeAll.MablaghPool
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.Location = New System.Drawing.Point(417, 129)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(105, 15)
        Me.LabelX3.TabIndex = 215
        Me.LabelX3.Text = "حداقل مبلغ بیمه_روزانه"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TextBox4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.TextBox4.Location = New System.Drawing.Point(1, 67)
        Me.TextBox4.MaxLength = 1000
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox4.ShortcutsEnabled = False
        Me.TextBox4.Size = New System.Drawing.Size(524, 56)
        Me.TextBox4.TabIndex = 3
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Location = New System.Drawing.Point(286, 129)
        Me.t1.MaxLength = 15
        Me.t1.Name = "t1"
        Me.t1.NoeEjbariAll = fensaro.NoeEjbariAll.Hame
        Me.t1.Size = New System.Drawing.Size(109, 20)
        Me.t1.TabIndex = 203
        Me.t1.TypeAll = fensaro.TypeAll.MablaghPool
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.TextBox2)
        Me.GroupPanel1.Controls.Add(Me.TextBox1)
        Me.GroupPanel1.Location = New System.Drawing.Point(5, 128)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(534, 148)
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
        Me.GroupPanel1.TabIndex = 206
        Me.GroupPanel1.Text = "عبارت محاسباتی"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TextBox2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.TextBox2.Location = New System.Drawing.Point(3, 66)
        Me.TextBox2.MaxLength = 1000
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox2.ShortcutsEnabled = False
        Me.TextBox2.Size = New System.Drawing.Size(522, 56)
        Me.TextBox2.TabIndex = 1
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TextBox1.Location = New System.Drawing.Point(3, 4)
        Me.TextBox1.MaxLength = 1000
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(522, 56)
        Me.TextBox1.TabIndex = 0
        '
        'GroupPanel4
        '
        Me.GroupPanel4.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.LabelX5)
        Me.GroupPanel4.Controls.Add(Me.TextboxX_chekadAll1)
        Me.GroupPanel4.Controls.Add(Me.DataGridView2)
        Me.GroupPanel4.Controls.Add(Me.DataGridView1)
        Me.GroupPanel4.Location = New System.Drawing.Point(544, 28)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(363, 591)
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
        Me.GroupPanel4.TabIndex = 205
        Me.GroupPanel4.Text = "عوامل"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.Location = New System.Drawing.Point(189, 549)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(37, 15)
        Me.LabelX5.TabIndex = 205
        Me.LabelX5.Text = "جستجو"
        '
        'TextboxX_chekadAll1
        '
        Me.TextboxX_chekadAll1.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll1.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll1.Location = New System.Drawing.Point(3, 545)
        Me.TextboxX_chekadAll1.MaxLength = 50
        Me.TextboxX_chekadAll1.Name = "TextboxX_chekadAll1"
        Me.TextboxX_chekadAll1.NoeEjbariAll = fensaro.NoeEjbariAll.Hame
        Me.TextboxX_chekadAll1.Size = New System.Drawing.Size(180, 20)
        Me.TextboxX_chekadAll1.TabIndex = 204
        Me.TextboxX_chekadAll1.TypeAll = fensaro.TypeAll.StrType
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.Location = New System.Drawing.Point(232, 3)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(122, 559)
        Me.DataGridView2.TabIndex = 0
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn3.HeaderText = "عنوان"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(230, 538)
        Me.DataGridView1.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn1.HeaderText = "عنوان عامل"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 140
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn2.HeaderText = "نام پارامتر"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 65
        '
        'TextBoxX16
        '
        Me.TextBoxX16.BackColor = System.Drawing.Color.White
        Me.TextBoxX16.Border.Class = "TextBoxBorder"
        Me.TextBoxX16.Enabled = False
        Me.TextBoxX16.Location = New System.Drawing.Point(294, 40)
        Me.TextBoxX16.Name = "TextBoxX16"
        Me.TextBoxX16.NoeEjbariAll = fensaro.NoeEjbariAll.Hame
        Me.TextBoxX16.ReadOnly = True
        Me.TextBoxX16.Size = New System.Drawing.Size(160, 20)
        Me.TextBoxX16.TabIndex = 202
        Me.TextBoxX16.TypeAll = fensaro.TypeAll.StrType
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'D_Frm_Av_mazaya_Mohasebat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(912, 627)
        Me.Controls.Add(Me.PanelEx3)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "D_Frm_Av_mazaya_Mohasebat"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                                                                   روش محاسبه مزایا"
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx3.PerformLayout()
        Me.GroupPanel6.ResumeLayout(False)
        CType(Me.BindingNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator2.ResumeLayout(False)
        Me.BindingNavigator2.PerformLayout()
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel3.PerformLayout()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel4.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
