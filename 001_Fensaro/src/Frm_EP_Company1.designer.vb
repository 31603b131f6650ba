Partial Class Frm_EP_Company1
    Inherits Fensaro.Frm_paye

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_EP_Company1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.t8 = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.t7 = New Fensaro.TextboxX_fensaroAll()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.KilidOmomi = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.NameLatin = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.KilidKhososi = New Fensaro.TextboxX_fensaroAll()
        Me.ShenaseMaliyati = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.TShahr = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.TSharstan = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.TOS = New Fensaro.TextboxX_fensaroAll()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.c2 = New System.Windows.Forms.ComboBox()
        Me.c1 = New System.Windows.Forms.ComboBox()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.t2 = New Fensaro.TextboxX_fensaroAll()
        Me.Address = New DevComponents.DotNetBar.ButtonX()
        Me.t3 = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.Select_picture = New DevComponents.DotNetBar.ButtonX()
        Me.Remove_picture = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.t6 = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.t5 = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.t4 = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.t1 = New Fensaro.TextboxX_fensaroAll()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.BindingNavigator4 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.EditToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.DeleteToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton26 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton24 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.t0 = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboItem9 = New DevComponents.Editors.ComboItem()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx1.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator4.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.t8)
        Me.PanelEx1.Controls.Add(Me.LabelX14)
        Me.PanelEx1.Controls.Add(Me.t7)
        Me.PanelEx1.Controls.Add(Me.GroupPanel1)
        Me.PanelEx1.Controls.Add(Me.DataGridView1)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator4)
        Me.PanelEx1.Controls.Add(Me.t0)
        Me.PanelEx1.Controls.Add(Me.LabelX13)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(649, 621)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 1
        '
        't8
        '
        Me.t8.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t8.Border.Class = "TextBoxBorder"
        Me.t8.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.t8.Location = New System.Drawing.Point(142, 286)
        Me.t8.MaxLength = 15
        Me.t8.Name = "t8"
        Me.t8.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.t8.ShortcutsEnabled = False
        Me.t8.Size = New System.Drawing.Size(99, 21)
        Me.t8.TabIndex = 307
        Me.t8.TypeAll = Fensaro.TypeAll.string
        Me.t8.WatermarkText = "نام پایگاه داده"
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX14.Location = New System.Drawing.Point(476, 287)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(38, 16)
        Me.LabelX14.TabIndex = 291
        Me.LabelX14.Text = "جستجو"
        '
        't7
        '
        Me.t7.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t7.Border.Class = "TextBoxBorder"
        Me.t7.Location = New System.Drawing.Point(240, 286)
        Me.t7.MaxLength = 100
        Me.t7.Name = "t7"
        Me.t7.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.t7.ShortcutsEnabled = False
        Me.t7.Size = New System.Drawing.Size(231, 21)
        Me.t7.TabIndex = 290
        Me.t7.TypeAll = Fensaro.TypeAll.string
        Me.t7.WatermarkText = "نام شرکت"
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.ButtonX1)
        Me.GroupPanel1.Controls.Add(Me.KilidOmomi)
        Me.GroupPanel1.Controls.Add(Me.LabelX17)
        Me.GroupPanel1.Controls.Add(Me.LabelX16)
        Me.GroupPanel1.Controls.Add(Me.NameLatin)
        Me.GroupPanel1.Controls.Add(Me.LabelX8)
        Me.GroupPanel1.Controls.Add(Me.LabelX9)
        Me.GroupPanel1.Controls.Add(Me.KilidKhososi)
        Me.GroupPanel1.Controls.Add(Me.ShenaseMaliyati)
        Me.GroupPanel1.Controls.Add(Me.LabelX7)
        Me.GroupPanel1.Controls.Add(Me.TShahr)
        Me.GroupPanel1.Controls.Add(Me.LabelX6)
        Me.GroupPanel1.Controls.Add(Me.TSharstan)
        Me.GroupPanel1.Controls.Add(Me.LabelX5)
        Me.GroupPanel1.Controls.Add(Me.TOS)
        Me.GroupPanel1.Controls.Add(Me.CheckBox1)
        Me.GroupPanel1.Controls.Add(Me.c2)
        Me.GroupPanel1.Controls.Add(Me.c1)
        Me.GroupPanel1.Controls.Add(Me.LabelX4)
        Me.GroupPanel1.Controls.Add(Me.t2)
        Me.GroupPanel1.Controls.Add(Me.Address)
        Me.GroupPanel1.Controls.Add(Me.t3)
        Me.GroupPanel1.Controls.Add(Me.LabelX15)
        Me.GroupPanel1.Controls.Add(Me.Select_picture)
        Me.GroupPanel1.Controls.Add(Me.Remove_picture)
        Me.GroupPanel1.Controls.Add(Me.LabelX12)
        Me.GroupPanel1.Controls.Add(Me.t6)
        Me.GroupPanel1.Controls.Add(Me.LabelX11)
        Me.GroupPanel1.Controls.Add(Me.LabelX10)
        Me.GroupPanel1.Controls.Add(Me.GroupPanel2)
        Me.GroupPanel1.Controls.Add(Me.LabelX3)
        Me.GroupPanel1.Controls.Add(Me.t5)
        Me.GroupPanel1.Controls.Add(Me.LabelX2)
        Me.GroupPanel1.Controls.Add(Me.t4)
        Me.GroupPanel1.Controls.Add(Me.LabelX1)
        Me.GroupPanel1.Controls.Add(Me.t1)
        Me.GroupPanel1.Location = New System.Drawing.Point(8, 313)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(633, 305)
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
        Me.GroupPanel1.TabIndex = 274
        '
        'KilidOmomi
        '
        Me.KilidOmomi.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.KilidOmomi.Border.Class = "TextBoxBorder"
        Me.KilidOmomi.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.KilidOmomi.Location = New System.Drawing.Point(38, 261)
        Me.KilidOmomi.MaxLength = 2000
        Me.KilidOmomi.Name = "KilidOmomi"
        Me.KilidOmomi.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.KilidOmomi.Size = New System.Drawing.Size(495, 21)
        Me.KilidOmomi.TabIndex = 326
        Me.KilidOmomi.TypeAll = Fensaro.TypeAll.string
        Me.KilidOmomi.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX17.Location = New System.Drawing.Point(556, 261)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(60, 16)
        Me.LabelX17.TabIndex = 325
        Me.LabelX17.Text = "کلید عمومی"
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX16.Location = New System.Drawing.Point(144, 19)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(41, 16)
        Me.LabelX16.TabIndex = 324
        Me.LabelX16.Text = "نام لاتین"
        '
        'NameLatin
        '
        Me.NameLatin.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.NameLatin.Border.Class = "TextBoxBorder"
        Me.NameLatin.Location = New System.Drawing.Point(8, 19)
        Me.NameLatin.MaxLength = 200
        Me.NameLatin.Name = "NameLatin"
        Me.NameLatin.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.NameLatin.ShortcutsEnabled = False
        Me.NameLatin.Size = New System.Drawing.Size(132, 21)
        Me.NameLatin.TabIndex = 323
        Me.NameLatin.TypeAll = Fensaro.TypeAll.string
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX8.Location = New System.Drawing.Point(355, 104)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(74, 16)
        Me.LabelX8.TabIndex = 322
        Me.LabelX8.Text = "شناسه مالیاتی"
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX9.Location = New System.Drawing.Point(554, 233)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(65, 16)
        Me.LabelX9.TabIndex = 321
        Me.LabelX9.Text = "کلید خصوصی"
        '
        'KilidKhososi
        '
        Me.KilidKhososi.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.KilidKhososi.Border.Class = "TextBoxBorder"
        Me.KilidKhososi.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.KilidKhososi.Location = New System.Drawing.Point(11, 233)
        Me.KilidKhososi.MaxLength = 2000
        Me.KilidKhososi.Name = "KilidKhososi"
        Me.KilidKhososi.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.KilidKhososi.Size = New System.Drawing.Size(522, 21)
        Me.KilidKhososi.TabIndex = 320
        Me.KilidKhososi.TypeAll = Fensaro.TypeAll.string
        Me.KilidKhososi.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'ShenaseMaliyati
        '
        Me.ShenaseMaliyati.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.ShenaseMaliyati.Border.Class = "TextBoxBorder"
        Me.ShenaseMaliyati.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ShenaseMaliyati.Location = New System.Drawing.Point(191, 98)
        Me.ShenaseMaliyati.MaxLength = 22
        Me.ShenaseMaliyati.Name = "ShenaseMaliyati"
        Me.ShenaseMaliyati.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.ShenaseMaliyati.Size = New System.Drawing.Size(154, 21)
        Me.ShenaseMaliyati.TabIndex = 318
        Me.ShenaseMaliyati.TypeAll = Fensaro.TypeAll.number
        Me.ShenaseMaliyati.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX7.Location = New System.Drawing.Point(144, 44)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(24, 16)
        Me.LabelX7.TabIndex = 316
        Me.LabelX7.Text = "شهر"
        '
        'TShahr
        '
        Me.TShahr.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TShahr.Border.Class = "TextBoxBorder"
        Me.TShahr.Location = New System.Drawing.Point(8, 44)
        Me.TShahr.MaxLength = 200
        Me.TShahr.Name = "TShahr"
        Me.TShahr.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.TShahr.ReadOnly = True
        Me.TShahr.ShortcutsEnabled = False
        Me.TShahr.Size = New System.Drawing.Size(132, 21)
        Me.TShahr.TabIndex = 315
        Me.TShahr.TypeAll = Fensaro.TypeAll.number
        Me.TShahr.WatermarkText = "انتخاب با F1"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX6.Location = New System.Drawing.Point(380, 44)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(49, 16)
        Me.LabelX6.TabIndex = 314
        Me.LabelX6.Text = "شهرستان"
        '
        'TSharstan
        '
        Me.TSharstan.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TSharstan.Border.Class = "TextBoxBorder"
        Me.TSharstan.Location = New System.Drawing.Point(191, 44)
        Me.TSharstan.MaxLength = 200
        Me.TSharstan.Name = "TSharstan"
        Me.TSharstan.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.TSharstan.ReadOnly = True
        Me.TSharstan.ShortcutsEnabled = False
        Me.TSharstan.Size = New System.Drawing.Size(154, 21)
        Me.TSharstan.TabIndex = 313
        Me.TSharstan.TypeAll = Fensaro.TypeAll.number
        Me.TSharstan.WatermarkText = "انتخاب با F1"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX5.Location = New System.Drawing.Point(589, 44)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(30, 16)
        Me.LabelX5.TabIndex = 312
        Me.LabelX5.Text = "استان"
        '
        'TOS
        '
        Me.TOS.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TOS.Border.Class = "TextBoxBorder"
        Me.TOS.Location = New System.Drawing.Point(434, 44)
        Me.TOS.MaxLength = 200
        Me.TOS.Name = "TOS"
        Me.TOS.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.TOS.ReadOnly = True
        Me.TOS.ShortcutsEnabled = False
        Me.TOS.Size = New System.Drawing.Size(99, 21)
        Me.TOS.TabIndex = 311
        Me.TOS.TypeAll = Fensaro.TypeAll.number
        Me.TOS.WatermarkText = "انتخاب با F1"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox1.Location = New System.Drawing.Point(250, 173)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox1.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox1.TabIndex = 310
        Me.CheckBox1.Text = "پیش فرض"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'c2
        '
        Me.c2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c2.FormattingEnabled = True
        Me.c2.Items.AddRange(New Object() {"سایر", "سهامی عام", "سهامی خاص", "بامسئولیت محدود", "تضامنی", "تعاونی", "شهرداری", "شورای اسلامی"})
        Me.c2.Location = New System.Drawing.Point(191, 71)
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(154, 21)
        Me.c2.TabIndex = 309
        '
        'c1
        '
        Me.c1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c1.FormattingEnabled = True
        Me.c1.Items.AddRange(New Object() {"حقیقی", "حقوقی"})
        Me.c1.Location = New System.Drawing.Point(434, 72)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(99, 21)
        Me.c1.TabIndex = 308
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX4.Location = New System.Drawing.Point(555, 99)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(64, 16)
        Me.LabelX4.TabIndex = 307
        Me.LabelX4.Text = "نام پایگاه داده"
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.t2.Location = New System.Drawing.Point(434, 98)
        Me.t2.MaxLength = 15
        Me.t2.Name = "t2"
        Me.t2.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.t2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t2.ShortcutsEnabled = False
        Me.t2.Size = New System.Drawing.Size(99, 21)
        Me.t2.TabIndex = 306
        Me.t2.TypeAll = Fensaro.TypeAll.string
        '
        'Address
        '
        Me.Address.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Address.BackColor = System.Drawing.Color.Transparent
        Me.Address.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Address.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Address.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Address.Image = CType(resources.GetObject("Address.Image"), System.Drawing.Image)
        Me.Address.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Address.Location = New System.Drawing.Point(191, 129)
        Me.Address.Name = "Address"
        Me.Address.Size = New System.Drawing.Size(57, 62)
        Me.Address.TabIndex = 305
        Me.Address.Text = "آدرس"
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.Location = New System.Drawing.Point(434, 124)
        Me.t3.MaxLength = 15
        Me.t3.Name = "t3"
        Me.t3.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.t3.ShortcutsEnabled = False
        Me.t3.Size = New System.Drawing.Size(99, 21)
        Me.t3.TabIndex = 304
        Me.t3.TypeAll = Fensaro.TypeAll.number
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX15.Location = New System.Drawing.Point(583, 124)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(36, 16)
        Me.LabelX15.TabIndex = 303
        Me.LabelX15.Text = "جمعیت"
        '
        'Select_picture
        '
        Me.Select_picture.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Select_picture.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Select_picture.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Select_picture.Image = CType(resources.GetObject("Select_picture.Image"), System.Drawing.Image)
        Me.Select_picture.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.Select_picture.Location = New System.Drawing.Point(5, 203)
        Me.Select_picture.Name = "Select_picture"
        Me.Select_picture.Size = New System.Drawing.Size(68, 23)
        Me.Select_picture.TabIndex = 302
        Me.Select_picture.Text = "انتخاب"
        '
        'Remove_picture
        '
        Me.Remove_picture.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Remove_picture.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Remove_picture.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Remove_picture.Image = CType(resources.GetObject("Remove_picture.Image"), System.Drawing.Image)
        Me.Remove_picture.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.Remove_picture.Location = New System.Drawing.Point(83, 200)
        Me.Remove_picture.Name = "Remove_picture"
        Me.Remove_picture.Size = New System.Drawing.Size(68, 23)
        Me.Remove_picture.TabIndex = 301
        Me.Remove_picture.Text = "حذف"
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX12.Location = New System.Drawing.Point(561, 207)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(58, 16)
        Me.LabelX12.TabIndex = 300
        Me.LabelX12.Text = "شرح فعالیت"
        '
        't6
        '
        Me.t6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t6.Border.Class = "TextBoxBorder"
        Me.t6.Location = New System.Drawing.Point(191, 207)
        Me.t6.MaxLength = 100
        Me.t6.Multiline = True
        Me.t6.Name = "t6"
        Me.t6.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.t6.ShortcutsEnabled = False
        Me.t6.Size = New System.Drawing.Size(342, 19)
        Me.t6.TabIndex = 299
        Me.t6.TypeAll = Fensaro.TypeAll.string
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX11.Location = New System.Drawing.Point(382, 77)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(47, 16)
        Me.LabelX11.TabIndex = 296
        Me.LabelX11.Text = "نوع فرعی"
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX10.Location = New System.Drawing.Point(567, 73)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(52, 16)
        Me.LabelX10.TabIndex = 295
        Me.LabelX10.Text = "نوع شخص"
        '
        'GroupPanel2
        '
        Me.GroupPanel2.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.PictureBox1)
        Me.GroupPanel2.Location = New System.Drawing.Point(8, 71)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(160, 122)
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
        Me.GroupPanel2.TabIndex = 290
        Me.GroupPanel2.Text = "انتخاب آرم"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(154, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX3.Location = New System.Drawing.Point(546, 177)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(73, 16)
        Me.LabelX3.TabIndex = 281
        Me.LabelX3.Text = "شماره اقتصادی"
        '
        't5
        '
        Me.t5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t5.Border.Class = "TextBoxBorder"
        Me.t5.Location = New System.Drawing.Point(401, 177)
        Me.t5.MaxLength = 15
        Me.t5.Name = "t5"
        Me.t5.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.t5.ShortcutsEnabled = False
        Me.t5.Size = New System.Drawing.Size(132, 21)
        Me.t5.TabIndex = 280
        Me.t5.TypeAll = Fensaro.TypeAll.number
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX2.Location = New System.Drawing.Point(563, 151)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(56, 16)
        Me.LabelX2.TabIndex = 279
        Me.LabelX2.Text = "شماره ملی"
        '
        't4
        '
        Me.t4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t4.Border.Class = "TextBoxBorder"
        Me.t4.Location = New System.Drawing.Point(401, 151)
        Me.t4.MaxLength = 15
        Me.t4.Name = "t4"
        Me.t4.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.t4.ShortcutsEnabled = False
        Me.t4.Size = New System.Drawing.Size(132, 21)
        Me.t4.TabIndex = 278
        Me.t4.TypeAll = Fensaro.TypeAll.number
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX1.Location = New System.Drawing.Point(569, 19)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(50, 16)
        Me.LabelX1.TabIndex = 277
        Me.LabelX1.Text = "نام شرکت"
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Location = New System.Drawing.Point(191, 17)
        Me.t1.MaxLength = 100
        Me.t1.Name = "t1"
        Me.t1.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.t1.Size = New System.Drawing.Size(342, 21)
        Me.t1.TabIndex = 276
        Me.t1.TypeAll = Fensaro.TypeAll.string
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(7, 28)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(1)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(633, 253)
        Me.DataGridView1.TabIndex = 273
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn1.HeaderText = "id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 60
        '
        'Column1
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column1.HeaderText = "نام شرکت"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 190
        '
        'Column2
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column2.HeaderText = "نوع شخص"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 81
        '
        'Column3
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column3.HeaderText = "نوع فرعی"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 97
        '
        'Column4
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column4.HeaderText = "شماره ملی"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 102
        '
        'Column5
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column5.HeaderText = "شماره اقتصادی"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 104
        '
        'Column6
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column6.HeaderText = "نام پایگاه داده"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 120
        '
        'Column7
        '
        Me.Column7.HeaderText = "پیش فرض"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'BindingNavigator4
        '
        Me.BindingNavigator4.AddNewItem = Nothing
        Me.BindingNavigator4.CountItem = Nothing
        Me.BindingNavigator4.DeleteItem = Nothing
        Me.BindingNavigator4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.CloseToolStripButton, Me.SaveToolStripButton, Me.EditToolStripButton, Me.DeleteToolStripButton, Me.NewToolStripButton, Me.ToolStripButton13, Me.ToolStripSeparator1, Me.ToolStripButton26, Me.ToolStripSeparator10, Me.ToolStripButton24, Me.ToolStripSeparator12})
        Me.BindingNavigator4.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator4.MoveFirstItem = Nothing
        Me.BindingNavigator4.MoveLastItem = Nothing
        Me.BindingNavigator4.MoveNextItem = Nothing
        Me.BindingNavigator4.MovePreviousItem = Nothing
        Me.BindingNavigator4.Name = "BindingNavigator4"
        Me.BindingNavigator4.PositionItem = Nothing
        Me.BindingNavigator4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator4.Size = New System.Drawing.Size(649, 25)
        Me.BindingNavigator4.TabIndex = 253
        Me.BindingNavigator4.Text = "BindingNavigator4"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'CloseToolStripButton
        '
        Me.CloseToolStripButton.BackColor = System.Drawing.Color.Transparent
        Me.CloseToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CloseToolStripButton.Image = CType(resources.GetObject("CloseToolStripButton.Image"), System.Drawing.Image)
        Me.CloseToolStripButton.ImageTransparentColor = System.Drawing.SystemColors.Control
        Me.CloseToolStripButton.Name = "CloseToolStripButton"
        Me.CloseToolStripButton.RightToLeftAutoMirrorImage = True
        Me.CloseToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CloseToolStripButton.Text = "&بازگشت -Esc"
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
        'EditToolStripButton
        '
        Me.EditToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditToolStripButton.Image = CType(resources.GetObject("EditToolStripButton.Image"), System.Drawing.Image)
        Me.EditToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditToolStripButton.Name = "EditToolStripButton"
        Me.EditToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.EditToolStripButton.Text = "&اصلاح - F8"
        '
        'DeleteToolStripButton
        '
        Me.DeleteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DeleteToolStripButton.Image = CType(resources.GetObject("DeleteToolStripButton.Image"), System.Drawing.Image)
        Me.DeleteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteToolStripButton.Name = "DeleteToolStripButton"
        Me.DeleteToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.DeleteToolStripButton.Text = "&حذف - F5"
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
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton13.Text = "دریافت CSR"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton26
        '
        Me.ToolStripButton26.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton26.Image = CType(resources.GetObject("ToolStripButton26.Image"), System.Drawing.Image)
        Me.ToolStripButton26.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton26.Name = "ToolStripButton26"
        Me.ToolStripButton26.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton26.Text = "&انتخاب - F12"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton24
        '
        Me.ToolStripButton24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton24.Image = CType(resources.GetObject("ToolStripButton24.Image"), System.Drawing.Image)
        Me.ToolStripButton24.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton24.Name = "ToolStripButton24"
        Me.ToolStripButton24.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton24.Text = "&راهنما"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        't0
        '
        Me.t0.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t0.Border.Class = "TextBoxBorder"
        Me.t0.Location = New System.Drawing.Point(520, 285)
        Me.t0.MaxLength = 6
        Me.t0.Name = "t0"
        Me.t0.NoeEjbariAll = Fensaro.NoeEjbariAll.عمومی
        Me.t0.ShortcutsEnabled = False
        Me.t0.Size = New System.Drawing.Size(67, 21)
        Me.t0.TabIndex = 0
        Me.t0.TypeAll = Fensaro.TypeAll.number
        Me.t0.Visible = False
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX13.Location = New System.Drawing.Point(598, 288)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(14, 16)
        Me.LabelX13.TabIndex = 275
        Me.LabelX13.Text = "کد"
        Me.LabelX13.Visible = False
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "سهامی عام"
        Me.ComboItem3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "سهامی خاص"
        Me.ComboItem4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "با مسئولیت محدود"
        Me.ComboItem5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "تضامنی"
        Me.ComboItem6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ComboItem7
        '
        Me.ComboItem7.Text = "شهرداری"
        Me.ComboItem7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ComboItem8
        '
        Me.ComboItem8.Text = "تعاونی"
        Me.ComboItem8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ComboItem9
        '
        Me.ComboItem9.Text = "سایر"
        Me.ComboItem9.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "حقوقی"
        Me.ComboItem1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "حقیقی"
        Me.ComboItem2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonX1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX1.Location = New System.Drawing.Point(11, 259)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(25, 23)
        Me.ButtonX1.TabIndex = 327
        Me.ButtonX1.Text = "..."
        Me.ButtonX1.Tooltip = "دریافت فایل"
        '
        'Frm_EP_Company1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(649, 621)
        Me.Controls.Add(Me.PanelEx1)
        Me.KeyPreview = True
        Me.Name = "Frm_EP_Company1"
        Me.Text = "                                                                   مدیریت شر" & _
            "کت ها"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.GroupPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator4.ResumeLayout(False)
        Me.BindingNavigator4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
