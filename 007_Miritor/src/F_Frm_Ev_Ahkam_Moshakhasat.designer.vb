Partial Class F_Frm_Ev_Ahkam_Moshakhasat
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Frm_Ev_Ahkam_Moshakhasat))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ChEstekhdamDaem = New System.Windows.Forms.CheckBox
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX
        Me.c2 = New combobox_chekad.combobox_chekad
        Me.c3 = New combobox_chekad.combobox_chekad
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX8 = New DevComponents.DotNetBar.ButtonX
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX
        Me.trozs = New fensaro.TextboxX_chekadAll
        Me.tmahs = New fensaro.TextboxX_chekadAll
        Me.tsals = New fensaro.TextboxX_chekadAll
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX
        Me.tt15 = New fensaro.TextboxX_chekadAll
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX
        Me.cc2 = New combobox_chekad.combobox_chekad
        Me.Troz = New fensaro.TextboxX_chekadAll
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX
        Me.tdeh = New fensaro.TextboxX_chekadAll
        Me.tt1 = New fensaro.TextboxX_chekadAll
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX
        Me.t12 = New fensaro.TextboxX_chekadAll
        Me.t11 = New fensaro.TextboxX_chekadAll
        Me.tt10 = New fensaro.TextboxX_chekadAll
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.cc1 = New combobox_chekad.combobox_chekad
        Me.ButtonX6 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX5 = New DevComponents.DotNetBar.ButtonX
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX4 = New DevComponents.DotNetBar.ButtonX
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.t22 = New fensaro.TextboxX_chekadAll
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX
        Me.t16 = New fensaro.TextboxX_chekadAll
        Me.t15 = New fensaro.TextboxX_chekadAll
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX7 = New DevComponents.DotNetBar.ButtonX
        Me.t8 = New fensaro.TextboxX_chekadAll
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.c1 = New combobox_chekad.combobox_chekad
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX
        Me.tt3 = New fensaro.TextboxX_chekadAll
        Me.t14 = New fensaro.TextboxX_chekadAll
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.tt2 = New fensaro.TextboxX_chekadAll
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX
        Me.tt4 = New fensaro.TextboxX_chekadAll
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.tt6 = New fensaro.TextboxX_chekadAll
        Me.t5 = New fensaro.TextboxX_chekadAll
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.tt5 = New fensaro.TextboxX_chekadAll
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.tt8 = New fensaro.TextboxX_chekadAll
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.tt7 = New fensaro.TextboxX_chekadAll
        Me.t10 = New fensaro.TextboxX_chekadAll
        Me.t7 = New fensaro.TextboxX_chekadAll
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.Button1 = New System.Windows.Forms.Button
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.t1 = New fensaro.TextboxX_chekadAll
        Me.t2 = New fensaro.TextboxX_chekadAll
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        Me.GroupPanel6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = CType(3, Janus.Windows.Ribbon.Office2007ColorScheme)
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.LabelX10)
        Me.PanelEx1.Controls.Add(Me.GroupPanel6)
        Me.PanelEx1.Controls.Add(Me.Button1)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.t1)
        Me.PanelEx1.Controls.Add(Me.t2)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(652, 492)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 1
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.Location = New System.Drawing.Point(487, 30)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(35, 15)
        Me.LabelX10.TabIndex = 207
        Me.LabelX10.Text = " پرسنل"
        '
        'GroupPanel6
        '
        Me.GroupPanel6.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel6.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel6.Controls.Add(Me.ChEstekhdamDaem)
        Me.GroupPanel6.Controls.Add(Me.LabelX18)
        Me.GroupPanel6.Controls.Add(Me.c2)
        Me.GroupPanel6.Controls.Add(Me.c3)
        Me.GroupPanel6.Controls.Add(Me.LabelX29)
        Me.GroupPanel6.Controls.Add(Me.ButtonX8)
        Me.GroupPanel6.Controls.Add(Me.LabelX28)
        Me.GroupPanel6.Controls.Add(Me.LabelX27)
        Me.GroupPanel6.Controls.Add(Me.LabelX26)
        Me.GroupPanel6.Controls.Add(Me.trozs)
        Me.GroupPanel6.Controls.Add(Me.tmahs)
        Me.GroupPanel6.Controls.Add(Me.tsals)
        Me.GroupPanel6.Controls.Add(Me.LabelX25)
        Me.GroupPanel6.Controls.Add(Me.LabelX24)
        Me.GroupPanel6.Controls.Add(Me.tt15)
        Me.GroupPanel6.Controls.Add(Me.LabelX23)
        Me.GroupPanel6.Controls.Add(Me.cc2)
        Me.GroupPanel6.Controls.Add(Me.Troz)
        Me.GroupPanel6.Controls.Add(Me.LabelX22)
        Me.GroupPanel6.Controls.Add(Me.tdeh)
        Me.GroupPanel6.Controls.Add(Me.tt1)
        Me.GroupPanel6.Controls.Add(Me.CheckBox2)
        Me.GroupPanel6.Controls.Add(Me.LabelX21)
        Me.GroupPanel6.Controls.Add(Me.LabelX19)
        Me.GroupPanel6.Controls.Add(Me.LabelX20)
        Me.GroupPanel6.Controls.Add(Me.t12)
        Me.GroupPanel6.Controls.Add(Me.t11)
        Me.GroupPanel6.Controls.Add(Me.tt10)
        Me.GroupPanel6.Controls.Add(Me.ButtonX2)
        Me.GroupPanel6.Controls.Add(Me.CheckBox1)
        Me.GroupPanel6.Controls.Add(Me.LabelX12)
        Me.GroupPanel6.Controls.Add(Me.LabelX8)
        Me.GroupPanel6.Controls.Add(Me.cc1)
        Me.GroupPanel6.Controls.Add(Me.ButtonX6)
        Me.GroupPanel6.Controls.Add(Me.ButtonX5)
        Me.GroupPanel6.Controls.Add(Me.LabelX2)
        Me.GroupPanel6.Controls.Add(Me.ButtonX4)
        Me.GroupPanel6.Controls.Add(Me.GroupBox1)
        Me.GroupPanel6.Controls.Add(Me.LabelX11)
        Me.GroupPanel6.Controls.Add(Me.ButtonX3)
        Me.GroupPanel6.Controls.Add(Me.ButtonX1)
        Me.GroupPanel6.Controls.Add(Me.tt3)
        Me.GroupPanel6.Controls.Add(Me.t14)
        Me.GroupPanel6.Controls.Add(Me.LabelX1)
        Me.GroupPanel6.Controls.Add(Me.tt2)
        Me.GroupPanel6.Controls.Add(Me.LabelX17)
        Me.GroupPanel6.Controls.Add(Me.tt4)
        Me.GroupPanel6.Controls.Add(Me.LabelX14)
        Me.GroupPanel6.Controls.Add(Me.tt6)
        Me.GroupPanel6.Controls.Add(Me.t5)
        Me.GroupPanel6.Controls.Add(Me.LabelX15)
        Me.GroupPanel6.Controls.Add(Me.tt5)
        Me.GroupPanel6.Controls.Add(Me.LabelX5)
        Me.GroupPanel6.Controls.Add(Me.tt8)
        Me.GroupPanel6.Controls.Add(Me.LabelX4)
        Me.GroupPanel6.Controls.Add(Me.tt7)
        Me.GroupPanel6.Controls.Add(Me.t10)
        Me.GroupPanel6.Controls.Add(Me.t7)
        Me.GroupPanel6.Controls.Add(Me.LabelX3)
        Me.GroupPanel6.Controls.Add(Me.LabelX7)
        Me.GroupPanel6.Location = New System.Drawing.Point(5, 54)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(642, 431)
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
        Me.GroupPanel6.TabIndex = 202
        '
        'ChEstekhdamDaem
        '
        Me.ChEstekhdamDaem.AutoSize = True
        Me.ChEstekhdamDaem.Location = New System.Drawing.Point(224, 372)
        Me.ChEstekhdamDaem.Name = "ChEstekhdamDaem"
        Me.ChEstekhdamDaem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChEstekhdamDaem.Size = New System.Drawing.Size(99, 17)
        Me.ChEstekhdamDaem.TabIndex = 276
        Me.ChEstekhdamDaem.Text = "استخدام دائمی"
        Me.ChEstekhdamDaem.UseVisualStyleBackColor = True
        '
        'LabelX18
        '
        Me.LabelX18.AutoSize = True
        Me.LabelX18.Location = New System.Drawing.Point(560, 378)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(22, 15)
        Me.LabelX18.TabIndex = 275
        Me.LabelX18.Text = "گروه"
        Me.LabelX18.Visible = False
        '
        'c2
        '
        Me.c2.BackColor = System.Drawing.Color.White
        Me.c2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c2.Enabled = False
        Me.c2.FormattingEnabled = True
        Me.c2.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.c2.Location = New System.Drawing.Point(471, 372)
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(80, 21)
        Me.c2.TabIndex = 274
        Me.c2.Visible = False
        '
        'c3
        '
        Me.c3.BackColor = System.Drawing.Color.White
        Me.c3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c3.Enabled = False
        Me.c3.FormattingEnabled = True
        Me.c3.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.c3.Location = New System.Drawing.Point(364, 371)
        Me.c3.Name = "c3"
        Me.c3.Size = New System.Drawing.Size(70, 21)
        Me.c3.TabIndex = 273
        Me.c3.Visible = False
        '
        'LabelX29
        '
        Me.LabelX29.AutoSize = True
        Me.LabelX29.Location = New System.Drawing.Point(434, 372)
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.Size = New System.Drawing.Size(25, 15)
        Me.LabelX29.TabIndex = 271
        Me.LabelX29.Text = "طبقه"
        Me.LabelX29.Visible = False
        '
        'ButtonX8
        '
        Me.ButtonX8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX8.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX8.Image = CType(resources.GetObject("ButtonX8.Image"), System.Drawing.Image)
        Me.ButtonX8.Location = New System.Drawing.Point(73, 399)
        Me.ButtonX8.Name = "ButtonX8"
        Me.ButtonX8.Size = New System.Drawing.Size(20, 20)
        Me.ButtonX8.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ButtonX8.TabIndex = 270
        Me.ButtonX8.Tooltip = "جدید"
        Me.ButtonX8.Visible = False
        '
        'LabelX28
        '
        Me.LabelX28.AutoSize = True
        Me.LabelX28.Location = New System.Drawing.Point(103, 372)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(15, 15)
        Me.LabelX28.TabIndex = 269
        Me.LabelX28.Text = "روز"
        Me.LabelX28.Visible = False
        '
        'LabelX27
        '
        Me.LabelX27.AutoSize = True
        Me.LabelX27.Location = New System.Drawing.Point(157, 372)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(16, 15)
        Me.LabelX27.TabIndex = 268
        Me.LabelX27.Text = "ماه"
        Me.LabelX27.Visible = False
        '
        'LabelX26
        '
        Me.LabelX26.AutoSize = True
        Me.LabelX26.Location = New System.Drawing.Point(210, 372)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(23, 15)
        Me.LabelX26.TabIndex = 267
        Me.LabelX26.Text = "سال"
        Me.LabelX26.Visible = False
        '
        'trozs
        '
        Me.trozs.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.trozs.Border.Class = "TextBoxBorder"
        Me.trozs.Enabled = False
        Me.trozs.Location = New System.Drawing.Point(72, 371)
        Me.trozs.MaxLength = 2
        Me.trozs.Name = "trozs"
        Me.trozs.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.trozs.ShortcutsEnabled = False
        Me.trozs.Size = New System.Drawing.Size(27, 20)
        Me.trozs.TabIndex = 266
        Me.trozs.TypeAll = fensaro.TypeAll.Adad
        Me.trozs.Visible = False
        '
        'tmahs
        '
        Me.tmahs.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tmahs.Border.Class = "TextBoxBorder"
        Me.tmahs.Enabled = False
        Me.tmahs.Location = New System.Drawing.Point(124, 371)
        Me.tmahs.MaxLength = 2
        Me.tmahs.Name = "tmahs"
        Me.tmahs.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.tmahs.ShortcutsEnabled = False
        Me.tmahs.Size = New System.Drawing.Size(27, 20)
        Me.tmahs.TabIndex = 265
        Me.tmahs.TypeAll = fensaro.TypeAll.Adad
        Me.tmahs.Visible = False
        '
        'tsals
        '
        Me.tsals.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tsals.Border.Class = "TextBoxBorder"
        Me.tsals.Enabled = False
        Me.tsals.Location = New System.Drawing.Point(178, 371)
        Me.tsals.MaxLength = 2
        Me.tsals.Name = "tsals"
        Me.tsals.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.tsals.ShortcutsEnabled = False
        Me.tsals.Size = New System.Drawing.Size(27, 20)
        Me.tsals.TabIndex = 264
        Me.tsals.TypeAll = fensaro.TypeAll.Adad
        Me.tsals.Visible = False
        '
        'LabelX25
        '
        Me.LabelX25.AutoSize = True
        Me.LabelX25.Location = New System.Drawing.Point(246, 372)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(77, 15)
        Me.LabelX25.TabIndex = 263
        Me.LabelX25.Text = "سنوات قابل قبول"
        Me.LabelX25.Visible = False
        '
        'LabelX24
        '
        Me.LabelX24.AutoSize = True
        Me.LabelX24.Location = New System.Drawing.Point(335, 372)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(25, 15)
        Me.LabelX24.TabIndex = 262
        Me.LabelX24.Text = "درصد"
        '
        'tt15
        '
        Me.tt15.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tt15.Border.Class = "TextBoxBorder"
        Me.tt15.Location = New System.Drawing.Point(363, 371)
        Me.tt15.MaxLength = 2
        Me.tt15.Name = "tt15"
        Me.tt15.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.tt15.ShortcutsEnabled = False
        Me.tt15.Size = New System.Drawing.Size(52, 20)
        Me.tt15.TabIndex = 261
        Me.tt15.TypeAll = fensaro.TypeAll.Adad
        '
        'LabelX23
        '
        Me.LabelX23.AutoSize = True
        Me.LabelX23.Location = New System.Drawing.Point(554, 376)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(72, 15)
        Me.LabelX23.TabIndex = 260
        Me.LabelX23.Text = "وضعیت ایثارگری"
        '
        'cc2
        '
        Me.cc2.BackColor = System.Drawing.Color.White
        Me.cc2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cc2.FormattingEnabled = True
        Me.cc2.Items.AddRange(New Object() {"هیچکدام", "جانباز", "آزاده", "رزمنده", "فرزند شهید", "همسر شهید", "فرزند رزمنده", "خانواده شهید"})
        Me.cc2.Location = New System.Drawing.Point(421, 372)
        Me.cc2.Name = "cc2"
        Me.cc2.Size = New System.Drawing.Size(131, 21)
        Me.cc2.TabIndex = 259
        '
        'Troz
        '
        Me.Troz.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Troz.Border.Class = "TextBoxBorder"
        Me.Troz.Location = New System.Drawing.Point(1, 66)
        Me.Troz.MaxLength = 2
        Me.Troz.Name = "Troz"
        Me.Troz.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.Troz.ShortcutsEnabled = False
        Me.Troz.Size = New System.Drawing.Size(52, 20)
        Me.Troz.TabIndex = 258
        Me.Troz.TypeAll = fensaro.TypeAll.String_
        '
        'LabelX22
        '
        Me.LabelX22.AutoSize = True
        Me.LabelX22.Location = New System.Drawing.Point(204, 14)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(60, 15)
        Me.LabelX22.TabIndex = 257
        Me.LabelX22.Text = "تعداد دهیاری"
        '
        'tdeh
        '
        Me.tdeh.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tdeh.Border.Class = "TextBoxBorder"
        Me.tdeh.Location = New System.Drawing.Point(55, 13)
        Me.tdeh.MaxLength = 5
        Me.tdeh.Name = "tdeh"
        Me.tdeh.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.tdeh.ShortcutsEnabled = False
        Me.tdeh.Size = New System.Drawing.Size(93, 20)
        Me.tdeh.TabIndex = 256
        Me.tdeh.TypeAll = fensaro.TypeAll.Adad
        '
        'tt1
        '
        Me.tt1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tt1.Border.Class = "TextBoxBorder"
        Me.tt1.Location = New System.Drawing.Point(296, 12)
        Me.tt1.MaxLength = 50
        Me.tt1.Name = "tt1"
        Me.tt1.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.tt1.ReadOnly = True
        Me.tt1.ShortcutsEnabled = False
        Me.tt1.Size = New System.Drawing.Size(210, 20)
        Me.tt1.TabIndex = 227
        Me.tt1.TypeAll = fensaro.TypeAll.String_
        '
        '
        '
        Me.tt1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.tt1.WatermarkText = "انتخاب باF1"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(348, 186)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox2.Size = New System.Drawing.Size(276, 17)
        Me.CheckBox2.TabIndex = 255
        Me.CheckBox2.Text = "شاغل در سایر دستگاه های خصوصی بصورت تمام وقت"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'LabelX21
        '
        Me.LabelX21.AutoSize = True
        Me.LabelX21.Location = New System.Drawing.Point(525, 39)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(55, 15)
        Me.LabelX21.TabIndex = 254
        Me.LabelX21.Text = "محل خدمت"
        '
        'LabelX19
        '
        Me.LabelX19.AutoSize = True
        Me.LabelX19.Location = New System.Drawing.Point(56, 173)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(15, 15)
        Me.LabelX19.TabIndex = 253
        Me.LabelX19.Text = "روز"
        '
        'LabelX20
        '
        Me.LabelX20.AutoSize = True
        Me.LabelX20.Location = New System.Drawing.Point(149, 171)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(115, 15)
        Me.LabelX20.TabIndex = 252
        Me.LabelX20.Text = "سابقه کار در سمت دهیار"
        '
        't12
        '
        Me.t12.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t12.Border.Class = "TextBoxBorder"
        Me.t12.Enabled = False
        Me.t12.Location = New System.Drawing.Point(296, 38)
        Me.t12.Name = "t12"
        Me.t12.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.t12.ReadOnly = True
        Me.t12.Size = New System.Drawing.Size(152, 20)
        Me.t12.TabIndex = 231
        Me.t12.TypeAll = fensaro.TypeAll.String_
        '
        't11
        '
        Me.t11.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t11.Border.Class = "TextBoxBorder"
        Me.t11.Location = New System.Drawing.Point(446, 38)
        Me.t11.MaxLength = 3
        Me.t11.Name = "t11"
        Me.t11.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.t11.ShortcutsEnabled = False
        Me.t11.Size = New System.Drawing.Size(60, 20)
        Me.t11.TabIndex = 232
        Me.t11.TypeAll = fensaro.TypeAll.Adad
        '
        '
        '
        Me.t11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t11.WatermarkText = "انتخاب باF1"
        '
        'tt10
        '
        Me.tt10.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tt10.Border.Class = "TextBoxBorder"
        Me.tt10.Enabled = False
        Me.tt10.Location = New System.Drawing.Point(78, 171)
        Me.tt10.MaxLength = 5
        Me.tt10.Name = "tt10"
        Me.tt10.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.tt10.ShortcutsEnabled = False
        Me.tt10.Size = New System.Drawing.Size(70, 20)
        Me.tt10.TabIndex = 251
        Me.tt10.TypeAll = fensaro.TypeAll.Adad
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX2.Image = CType(resources.GetObject("ButtonX2.Image"), System.Drawing.Image)
        Me.ButtonX2.Location = New System.Drawing.Point(276, 38)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(20, 20)
        Me.ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ButtonX2.TabIndex = 240
        Me.ButtonX2.Tooltip = "جدید"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(348, 168)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox1.Size = New System.Drawing.Size(225, 17)
        Me.CheckBox1.TabIndex = 250
        Me.CheckBox1.Text = "شاغل در سایر دستگاه ها  بصورت تمام وقت"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.Location = New System.Drawing.Point(56, 147)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(15, 15)
        Me.LabelX12.TabIndex = 249
        Me.LabelX12.Text = "روز"
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.Location = New System.Drawing.Point(232, 66)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(32, 15)
        Me.LabelX8.TabIndex = 248
        Me.LabelX8.Text = "نوع کار"
        '
        'cc1
        '
        Me.cc1.BackColor = System.Drawing.Color.White
        Me.cc1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cc1.FormattingEnabled = True
        Me.cc1.Items.AddRange(New Object() {"تمام وقت", "پاره وقت 4 ساعت", "پاره وقت 3.5 ساعت", "پاره وقت 3 ساعت", "پاره وقت 2.5 ساعت", "پاره وقت 2 ساعت", "پاره وقت 1.5 ساعت", "پاره وقت 1 ساعت", "پاره وقت 0.5 ساعت", "پاره وقت 3.66 ساعت", "پاره وقت 1.16 ساعت", "پاره وقت 1.66 ساعت", "روز", "ساعت روزانه"})
        Me.cc1.Location = New System.Drawing.Point(56, 65)
        Me.cc1.Name = "cc1"
        Me.cc1.Size = New System.Drawing.Size(92, 21)
        Me.cc1.TabIndex = 247
        '
        'ButtonX6
        '
        Me.ButtonX6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX6.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX6.Image = CType(resources.GetObject("ButtonX6.Image"), System.Drawing.Image)
        Me.ButtonX6.Location = New System.Drawing.Point(276, 64)
        Me.ButtonX6.Name = "ButtonX6"
        Me.ButtonX6.Size = New System.Drawing.Size(20, 20)
        Me.ButtonX6.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ButtonX6.TabIndex = 246
        Me.ButtonX6.Tooltip = "جدید"
        '
        'ButtonX5
        '
        Me.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX5.Image = CType(resources.GetObject("ButtonX5.Image"), System.Drawing.Image)
        Me.ButtonX5.Location = New System.Drawing.Point(276, 12)
        Me.ButtonX5.Name = "ButtonX5"
        Me.ButtonX5.Size = New System.Drawing.Size(20, 20)
        Me.ButtonX5.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ButtonX5.TabIndex = 245
        Me.ButtonX5.Tooltip = "جدید"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.Location = New System.Drawing.Point(530, 142)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(50, 15)
        Me.LabelX2.TabIndex = 185
        Me.LabelX2.Text = "تاریخ اعتبار"
        '
        'ButtonX4
        '
        Me.ButtonX4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX4.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX4.Image = CType(resources.GetObject("ButtonX4.Image"), System.Drawing.Image)
        Me.ButtonX4.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX4.Location = New System.Drawing.Point(5, 372)
        Me.ButtonX4.Name = "ButtonX4"
        Me.ButtonX4.Size = New System.Drawing.Size(65, 50)
        Me.ButtonX4.TabIndex = 232
        Me.ButtonX4.Text = "مرحله بعدی"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.t22)
        Me.GroupBox1.Controls.Add(Me.LabelX16)
        Me.GroupBox1.Controls.Add(Me.t16)
        Me.GroupBox1.Controls.Add(Me.t15)
        Me.GroupBox1.Controls.Add(Me.LabelX13)
        Me.GroupBox1.Controls.Add(Me.ButtonX7)
        Me.GroupBox1.Controls.Add(Me.t8)
        Me.GroupBox1.Controls.Add(Me.LabelX6)
        Me.GroupBox1.Controls.Add(Me.c1)
        Me.GroupBox1.Controls.Add(Me.LabelX9)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 203)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(626, 163)
        Me.GroupBox1.TabIndex = 244
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "شرح حکم"
        '
        't22
        '
        Me.t22.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t22.Border.Class = "TextBoxBorder"
        Me.t22.Location = New System.Drawing.Point(6, 19)
        Me.t22.MaxLength = 6000
        Me.t22.Multiline = True
        Me.t22.Name = "t22"
        Me.t22.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.t22.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.t22.Size = New System.Drawing.Size(614, 138)
        Me.t22.TabIndex = 199
        Me.t22.TypeAll = fensaro.TypeAll.String_
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.Location = New System.Drawing.Point(466, 120)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(55, 15)
        Me.LabelX16.TabIndex = 219
        Me.LabelX16.Text = "محل خدمت"
        Me.LabelX16.Visible = False
        '
        't16
        '
        Me.t16.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t16.Border.Class = "TextBoxBorder"
        Me.t16.Enabled = False
        Me.t16.Location = New System.Drawing.Point(316, 94)
        Me.t16.Name = "t16"
        Me.t16.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.t16.Size = New System.Drawing.Size(152, 20)
        Me.t16.TabIndex = 212
        Me.t16.TypeAll = fensaro.TypeAll.String_
        Me.t16.Visible = False
        '
        't15
        '
        Me.t15.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t15.Border.Class = "TextBoxBorder"
        Me.t15.Enabled = False
        Me.t15.Location = New System.Drawing.Point(466, 94)
        Me.t15.MaxLength = 3
        Me.t15.Name = "t15"
        Me.t15.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.t15.ShortcutsEnabled = False
        Me.t15.Size = New System.Drawing.Size(60, 20)
        Me.t15.TabIndex = 213
        Me.t15.TypeAll = fensaro.TypeAll.Adad
        Me.t15.Visible = False
        '
        '
        '
        Me.t15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t15.WatermarkText = "انتخاب باF1"
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.Location = New System.Drawing.Point(550, 92)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(50, 15)
        Me.LabelX13.TabIndex = 214
        Me.LabelX13.Text = "مرکز هزینه"
        Me.LabelX13.Visible = False
        '
        'ButtonX7
        '
        Me.ButtonX7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX7.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX7.Enabled = False
        Me.ButtonX7.Image = CType(resources.GetObject("ButtonX7.Image"), System.Drawing.Image)
        Me.ButtonX7.Location = New System.Drawing.Point(296, 94)
        Me.ButtonX7.Name = "ButtonX7"
        Me.ButtonX7.Size = New System.Drawing.Size(20, 20)
        Me.ButtonX7.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ButtonX7.TabIndex = 238
        Me.ButtonX7.Tooltip = "جدید"
        Me.ButtonX7.Visible = False
        '
        't8
        '
        Me.t8.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t8.Border.Class = "TextBoxBorder"
        Me.t8.Location = New System.Drawing.Point(27, 115)
        Me.t8.MaxLength = 3
        Me.t8.Name = "t8"
        Me.t8.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.t8.ReadOnly = True
        Me.t8.ShortcutsEnabled = False
        Me.t8.Size = New System.Drawing.Size(210, 20)
        Me.t8.TabIndex = 229
        Me.t8.TypeAll = fensaro.TypeAll.String_
        Me.t8.Visible = False
        '
        '
        '
        Me.t8.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t8.WatermarkText = "انتخاب باF1"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.Location = New System.Drawing.Point(241, 116)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(70, 15)
        Me.LabelX6.TabIndex = 191
        Me.LabelX6.Text = "پست سازمانی"
        Me.LabelX6.Visible = False
        '
        'c1
        '
        Me.c1.BackColor = System.Drawing.Color.White
        Me.c1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c1.FormattingEnabled = True
        Me.c1.Items.AddRange(New Object() {"هیچکدام ", "خدمات اداری", "خدمات شهری"})
        Me.c1.Location = New System.Drawing.Point(330, 120)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(88, 21)
        Me.c1.TabIndex = 210
        Me.c1.Visible = False
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.Location = New System.Drawing.Point(439, 121)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(50, 15)
        Me.LabelX9.TabIndex = 211
        Me.LabelX9.Text = "نوع خدمات"
        Me.LabelX9.Visible = False
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.Location = New System.Drawing.Point(209, 39)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(55, 15)
        Me.LabelX11.TabIndex = 242
        Me.LabelX11.Text = "شماره حکم"
        '
        'ButtonX3
        '
        Me.ButtonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX3.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX3.Image = CType(resources.GetObject("ButtonX3.Image"), System.Drawing.Image)
        Me.ButtonX3.Location = New System.Drawing.Point(56, 372)
        Me.ButtonX3.Name = "ButtonX3"
        Me.ButtonX3.Size = New System.Drawing.Size(20, 20)
        Me.ButtonX3.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ButtonX3.TabIndex = 241
        Me.ButtonX3.Tooltip = "جدید"
        Me.ButtonX3.Visible = False
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX1.Image = CType(resources.GetObject("ButtonX1.Image"), System.Drawing.Image)
        Me.ButtonX1.Location = New System.Drawing.Point(276, 90)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(20, 20)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ButtonX1.TabIndex = 239
        Me.ButtonX1.Tooltip = "جدید"
        '
        'tt3
        '
        Me.tt3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tt3.Border.Class = "TextBoxBorder"
        Me.tt3.Location = New System.Drawing.Point(447, 90)
        Me.tt3.MaxLength = 6
        Me.tt3.Name = "tt3"
        Me.tt3.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.tt3.ShortcutsEnabled = False
        Me.tt3.Size = New System.Drawing.Size(60, 20)
        Me.tt3.TabIndex = 235
        Me.tt3.TypeAll = fensaro.TypeAll.Adad
        '
        '
        '
        Me.tt3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.tt3.WatermarkText = "انتخاب باF1"
        '
        't14
        '
        Me.t14.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t14.Border.Class = "TextBoxBorder"
        Me.t14.Enabled = False
        Me.t14.Location = New System.Drawing.Point(296, 90)
        Me.t14.Name = "t14"
        Me.t14.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.t14.ReadOnly = True
        Me.t14.Size = New System.Drawing.Size(153, 20)
        Me.t14.TabIndex = 234
        Me.t14.TypeAll = fensaro.TypeAll.String_
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.Location = New System.Drawing.Point(559, 400)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(70, 15)
        Me.LabelX1.TabIndex = 233
        Me.LabelX1.Text = "پست سازمانی"
        Me.LabelX1.Visible = False
        '
        'tt2
        '
        Me.tt2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tt2.Border.Class = "TextBoxBorder"
        Me.tt2.Location = New System.Drawing.Point(446, 64)
        Me.tt2.MaxLength = 3
        Me.tt2.Name = "tt2"
        Me.tt2.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.tt2.ShortcutsEnabled = False
        Me.tt2.Size = New System.Drawing.Size(60, 20)
        Me.tt2.TabIndex = 228
        Me.tt2.TypeAll = fensaro.TypeAll.Adad
        '
        '
        '
        Me.tt2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.tt2.WatermarkText = "انتخاب باF1"
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        Me.LabelX17.Location = New System.Drawing.Point(211, 150)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(53, 15)
        Me.LabelX17.TabIndex = 225
        Me.LabelX17.Text = "سابقه بیمه"
        '
        'tt4
        '
        Me.tt4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tt4.Border.Class = "TextBoxBorder"
        Me.tt4.Enabled = False
        Me.tt4.Location = New System.Drawing.Point(78, 145)
        Me.tt4.MaxLength = 5
        Me.tt4.Name = "tt4"
        Me.tt4.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.tt4.ShortcutsEnabled = False
        Me.tt4.Size = New System.Drawing.Size(70, 20)
        Me.tt4.TabIndex = 223
        Me.tt4.TypeAll = fensaro.TypeAll.Adad
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.Location = New System.Drawing.Point(540, 13)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(40, 15)
        Me.LabelX14.TabIndex = 216
        Me.LabelX14.Text = "نوع حکم"
        '
        'tt6
        '
        Me.tt6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tt6.Border.Class = "TextBoxBorder"
        Me.tt6.Location = New System.Drawing.Point(426, 116)
        Me.tt6.MaxLength = 10
        Me.tt6.Name = "tt6"
        Me.tt6.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.tt6.ShortcutsEnabled = False
        Me.tt6.Size = New System.Drawing.Size(80, 20)
        Me.tt6.TabIndex = 201
        Me.tt6.TypeAll = fensaro.TypeAll.String_
        '
        't5
        '
        Me.t5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t5.Border.Class = "TextBoxBorder"
        Me.t5.Location = New System.Drawing.Point(56, 38)
        Me.t5.MaxLength = 12
        Me.t5.Name = "t5"
        Me.t5.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.t5.ShortcutsEnabled = False
        Me.t5.Size = New System.Drawing.Size(92, 20)
        Me.t5.TabIndex = 200
        Me.t5.TypeAll = fensaro.TypeAll.String_
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.Location = New System.Drawing.Point(521, 65)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(59, 15)
        Me.LabelX15.TabIndex = 193
        Me.LabelX15.Text = "نوع استخدام"
        '
        'tt5
        '
        Me.tt5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tt5.Border.Class = "TextBoxBorder"
        Me.tt5.Location = New System.Drawing.Point(56, 92)
        Me.tt5.MaxLength = 10
        Me.tt5.Name = "tt5"
        Me.tt5.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.tt5.ShortcutsEnabled = False
        Me.tt5.Size = New System.Drawing.Size(92, 20)
        Me.tt5.TabIndex = 190
        Me.tt5.TypeAll = fensaro.TypeAll.String_
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.Location = New System.Drawing.Point(221, 120)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(43, 15)
        Me.LabelX5.TabIndex = 189
        Me.LabelX5.Text = "تاریخ اجرا"
        '
        'tt8
        '
        Me.tt8.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tt8.Border.Class = "TextBoxBorder"
        Me.tt8.Location = New System.Drawing.Point(426, 142)
        Me.tt8.MaxLength = 10
        Me.tt8.Name = "tt8"
        Me.tt8.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.tt8.ShortcutsEnabled = False
        Me.tt8.Size = New System.Drawing.Size(80, 20)
        Me.tt8.TabIndex = 188
        Me.tt8.TypeAll = fensaro.TypeAll.String_
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.Location = New System.Drawing.Point(199, 93)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(65, 15)
        Me.LabelX4.TabIndex = 187
        Me.LabelX4.Text = "تاریخ استخدام"
        '
        'tt7
        '
        Me.tt7.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tt7.Border.Class = "TextBoxBorder"
        Me.tt7.Location = New System.Drawing.Point(55, 119)
        Me.tt7.MaxLength = 10
        Me.tt7.Name = "tt7"
        Me.tt7.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.tt7.ShortcutsEnabled = False
        Me.tt7.Size = New System.Drawing.Size(93, 20)
        Me.tt7.TabIndex = 186
        Me.tt7.TypeAll = fensaro.TypeAll.String_
        '
        't10
        '
        Me.t10.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t10.Border.Class = "TextBoxBorder"
        Me.t10.Enabled = False
        Me.t10.Location = New System.Drawing.Point(98, 399)
        Me.t10.Name = "t10"
        Me.t10.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.t10.ReadOnly = True
        Me.t10.ShortcutsEnabled = False
        Me.t10.Size = New System.Drawing.Size(447, 20)
        Me.t10.TabIndex = 184
        Me.t10.TypeAll = fensaro.TypeAll.String_
        Me.t10.Visible = False
        '
        '
        '
        Me.t10.WatermarkText = "انتخاب با F1"
        '
        't7
        '
        Me.t7.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t7.Border.Class = "TextBoxBorder"
        Me.t7.Enabled = False
        Me.t7.Location = New System.Drawing.Point(296, 64)
        Me.t7.MaxLength = 10
        Me.t7.Name = "t7"
        Me.t7.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.t7.Size = New System.Drawing.Size(152, 20)
        Me.t7.TabIndex = 181
        Me.t7.TypeAll = fensaro.TypeAll.String_
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.Location = New System.Drawing.Point(554, 91)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(26, 15)
        Me.LabelX3.TabIndex = 169
        Me.LabelX3.Text = "شغل"
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.Location = New System.Drawing.Point(532, 116)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(48, 15)
        Me.LabelX7.TabIndex = 157
        Me.LabelX7.Text = "تاریخ صدور"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-84, 582)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripButton1, Me.ToolStripButton4, Me.ToolStripButton8, Me.ToolStripButton5, Me.ToolStripSeparator2, Me.ToolStripButton12, Me.ToolStripSeparator4})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(652, 25)
        Me.BindingNavigator1.TabIndex = 168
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
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "&ثبت - F4"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "&اصلاح - F8"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "حذف - F5"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Enabled = False
        Me.t1.Location = New System.Drawing.Point(372, 29)
        Me.t1.MaxLength = 15
        Me.t1.Name = "t1"
        Me.t1.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.t1.ReadOnly = True
        Me.t1.Size = New System.Drawing.Size(109, 20)
        Me.t1.TabIndex = 175
        Me.t1.TypeAll = fensaro.TypeAll.String_
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Enabled = False
        Me.t2.Location = New System.Drawing.Point(127, 29)
        Me.t2.Name = "t2"
        Me.t2.NoeEjbariAll = fensaro.NoeEjbariAll.Normal
        Me.t2.Size = New System.Drawing.Size(246, 20)
        Me.t2.TabIndex = 174
        Me.t2.TypeAll = fensaro.TypeAll.String_
        '
        'F_Frm_Ev_Ahkam_Moshakhasat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(652, 492)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(660, 526)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(660, 526)
        Me.Name = "F_Frm_Ev_Ahkam_Moshakhasat"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                                 مشخصات حکم انفرادی"
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.GroupPanel6.ResumeLayout(False)
        Me.GroupPanel6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
