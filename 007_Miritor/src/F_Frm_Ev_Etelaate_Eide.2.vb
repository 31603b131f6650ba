Imports DevComponents.DotNetBar

Partial Public Class F_Frm_Ev_Etelaate_Eide
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Frm_Ev_Etelaate_Eide))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.LDeh = New DevComponents.DotNetBar.LabelX
        Me.TDeh = New fensaro.TextboxX_chekadAll
        Me.s1 = New fensaro.TextboxX_chekadAll
        Me.s2 = New fensaro.TextboxX_chekadAll
        Me.s3 = New fensaro.TextboxX_chekadAll
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_chekadAll1 = New fensaro.TextboxX_chekadAll
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.t0 = New fensaro.TextboxX_chekadAll
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox8 = New CheckBx.CheckBx
        Me.t7 = New fensaro.TextboxX_chekadAll
        Me.t6 = New fensaro.TextboxX_chekadAll
        Me.t2 = New fensaro.TextboxX_chekadAll
        Me.t1 = New fensaro.TextboxX_chekadAll
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.t3 = New fensaro.TextboxX_chekadAll
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.c1 = New combobox_chekad.combobox_chekad
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.EditToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.newToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Akharin = New System.Windows.Forms.ToolStripButton
        Me.Badi = New System.Windows.Forms.ToolStripButton
        Me.Gabli = New System.Windows.Forms.ToolStripButton
        Me.Avalin = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column8 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.کپیبهسایرپرسنلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.تقویمکاریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.گزارشلیستحقوقToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفکارکردToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.احکامپرسنلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.اطلاعاتپرسنلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفکسوراتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفتعهداتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.PanelEx1.SuspendLayout()
        Me.GroupPanel6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.LDeh)
        Me.PanelEx1.Controls.Add(Me.TDeh)
        Me.PanelEx1.Controls.Add(Me.s1)
        Me.PanelEx1.Controls.Add(Me.s2)
        Me.PanelEx1.Controls.Add(Me.s3)
        Me.PanelEx1.Controls.Add(Me.LabelX6)
        Me.PanelEx1.Controls.Add(Me.TextboxX_chekadAll1)
        Me.PanelEx1.Controls.Add(Me.LabelX5)
        Me.PanelEx1.Controls.Add(Me.GroupPanel6)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.DataGridView1)
        Me.PanelEx1.Controls.Add(Me.ButtonX3)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(863, 684)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 1
        '
        'LDeh
        '
        Me.LDeh.AutoSize = True
        Me.LDeh.BackColor = System.Drawing.Color.Transparent
        Me.LDeh.Location = New System.Drawing.Point(825, 6)
        Me.LDeh.Name = "LDeh"
        Me.LDeh.Size = New System.Drawing.Size(35, 15)
        Me.LDeh.TabIndex = 249
        Me.LDeh.Text = "دهیاری"
        '
        'TDeh
        '
        Me.TDeh.BackColor = System.Drawing.Color.White
        Me.TDeh.Border.Class = "TextBoxBorder"
        Me.TDeh.Location = New System.Drawing.Point(252, 3)
        Me.TDeh.MaxLength = 200
        Me.TDeh.Name = "TDeh"
        Me.TDeh.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyre_Ejbari
        Me.TDeh.ReadOnly = True
        Me.TDeh.ShortcutsEnabled = False
        Me.TDeh.Size = New System.Drawing.Size(569, 20)
        Me.TDeh.TabIndex = 248
        Me.TDeh.TypeAll = fensaro.TypeAll.Matn
        Me.TDeh.WatermarkText = "انتخاب با F1"
        '
        's1
        '
        Me.s1.BackColor = System.Drawing.Color.White
        Me.s1.Border.Class = "TextBoxBorder"
        Me.s1.Enabled = False
        Me.s1.Location = New System.Drawing.Point(298, 640)
        Me.s1.MaxLength = 4
        Me.s1.Name = "s1"
        Me.s1.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyre_Ejbari
        Me.s1.ShortcutsEnabled = False
        Me.s1.Size = New System.Drawing.Size(144, 20)
        Me.s1.TabIndex = 215
        Me.s1.TypeAll = fensaro.TypeAll.Adad_Manfi
        Me.s1.WatermarkText = "عیدی"
        '
        's2
        '
        Me.s2.BackColor = System.Drawing.Color.White
        Me.s2.Border.Class = "TextBoxBorder"
        Me.s2.Enabled = False
        Me.s2.Location = New System.Drawing.Point(155, 640)
        Me.s2.MaxLength = 4
        Me.s2.Name = "s2"
        Me.s2.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyre_Ejbari
        Me.s2.ShortcutsEnabled = False
        Me.s2.Size = New System.Drawing.Size(144, 20)
        Me.s2.TabIndex = 214
        Me.s2.TypeAll = fensaro.TypeAll.Adad_Manfi
        Me.s2.WatermarkText = "مالیات عیدی"
        '
        's3
        '
        Me.s3.BackColor = System.Drawing.Color.White
        Me.s3.Border.Class = "TextBoxBorder"
        Me.s3.Enabled = False
        Me.s3.Location = New System.Drawing.Point(12, 640)
        Me.s3.MaxLength = 4
        Me.s3.Name = "s3"
        Me.s3.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyre_Ejbari
        Me.s3.ShortcutsEnabled = False
        Me.s3.Size = New System.Drawing.Size(144, 20)
        Me.s3.TabIndex = 213
        Me.s3.TypeAll = fensaro.TypeAll.Adad_Manfi
        Me.s3.WatermarkText = "خالص عیدی"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.Location = New System.Drawing.Point(451, 643)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(22, 15)
        Me.LabelX6.TabIndex = 211
        Me.LabelX6.Text = "جمع"
        '
        'TextboxX_chekadAll1
        '
        Me.TextboxX_chekadAll1.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll1.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll1.Enabled = False
        Me.TextboxX_chekadAll1.Location = New System.Drawing.Point(715, 641)
        Me.TextboxX_chekadAll1.MaxLength = 4
        Me.TextboxX_chekadAll1.Name = "TextboxX_chekadAll1"
        Me.TextboxX_chekadAll1.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyre_Ejbari
        Me.TextboxX_chekadAll1.ShortcutsEnabled = False
        Me.TextboxX_chekadAll1.Size = New System.Drawing.Size(106, 20)
        Me.TextboxX_chekadAll1.TabIndex = 210
        Me.TextboxX_chekadAll1.TypeAll = fensaro.TypeAll.Adad_Bedoon_Manfi
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.Location = New System.Drawing.Point(827, 645)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(24, 15)
        Me.LabelX5.TabIndex = 209
        Me.LabelX5.Text = "تعداد"
        '
        'GroupPanel6
        '
        Me.GroupPanel6.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel6.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel6.Controls.Add(Me.t0)
        Me.GroupPanel6.Controls.Add(Me.LabelX2)
        Me.GroupPanel6.Controls.Add(Me.GroupBox1)
        Me.GroupPanel6.Controls.Add(Me.t2)
        Me.GroupPanel6.Controls.Add(Me.t1)
        Me.GroupPanel6.Controls.Add(Me.LabelX3)
        Me.GroupPanel6.Controls.Add(Me.t3)
        Me.GroupPanel6.Controls.Add(Me.LabelX1)
        Me.GroupPanel6.Controls.Add(Me.c1)
        Me.GroupPanel6.Controls.Add(Me.LabelX4)
        Me.GroupPanel6.Location = New System.Drawing.Point(9, 34)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(845, 86)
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
        Me.GroupPanel6.TabIndex = 205
        '
        't0
        '
        Me.t0.BackColor = System.Drawing.Color.White
        Me.t0.Border.Class = "TextBoxBorder"
        Me.t0.Location = New System.Drawing.Point(674, 4)
        Me.t0.MaxLength = 6
        Me.t0.Name = "t0"
        Me.t0.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyre_Ejbari
        Me.t0.ShortcutsEnabled = False
        Me.t0.Size = New System.Drawing.Size(75, 20)
        Me.t0.TabIndex = 208
        Me.t0.TypeAll = fensaro.TypeAll.Adad_Bedoon_Manfi
        Me.t0.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.Location = New System.Drawing.Point(757, 10)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(31, 15)
        Me.LabelX2.TabIndex = 207
        Me.LabelX2.Text = "شماره"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox8)
        Me.GroupBox1.Controls.Add(Me.t7)
        Me.GroupBox1.Controls.Add(Me.t6)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(399, 79)
        Me.GroupBox1.TabIndex = 206
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "فیلتر"
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSendFocus = CheckBx.autoSendFocus.Gheyre_Faal
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox8.Location = New System.Drawing.Point(320, 55)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox8.Size = New System.Drawing.Size(73, 15)
        Me.CheckBox8.TabIndex = 214
        Me.CheckBox8.Text = "انتخاب همه"
        '
        't7
        '
        Me.t7.BackColor = System.Drawing.Color.White
        Me.t7.Border.Class = "TextBoxBorder"
        Me.t7.Location = New System.Drawing.Point(6, 26)
        Me.t7.MaxLength = 150
        Me.t7.Name = "t7"
        Me.t7.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyre_Ejbari
        Me.t7.Size = New System.Drawing.Size(302, 20)
        Me.t7.TabIndex = 213
        Me.t7.TypeAll = fensaro.TypeAll.Matn
        Me.t7.WatermarkText = "نام و نام خانوادگی"
        '
        't6
        '
        Me.t6.BackColor = System.Drawing.Color.White
        Me.t6.Border.Class = "TextBoxBorder"
        Me.t6.Location = New System.Drawing.Point(305, 26)
        Me.t6.MaxLength = 9
        Me.t6.Name = "t6"
        Me.t6.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyre_Ejbari
        Me.t6.ShortcutsEnabled = False
        Me.t6.Size = New System.Drawing.Size(86, 20)
        Me.t6.TabIndex = 212
        Me.t6.TypeAll = fensaro.TypeAll.Adad_Bedoon_Manfi
        Me.t6.WatermarkText = "کد پرسنلی"
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Enabled = False
        Me.t2.Location = New System.Drawing.Point(407, 29)
        Me.t2.MaxLength = 10
        Me.t2.Name = "t2"
        Me.t2.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyre_Ejbari
        Me.t2.Size = New System.Drawing.Size(269, 20)
        Me.t2.TabIndex = 204
        Me.t2.TypeAll = fensaro.TypeAll.Matn
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Location = New System.Drawing.Point(674, 29)
        Me.t1.MaxLength = 3
        Me.t1.Name = "t1"
        Me.t1.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyre_Ejbari
        Me.t1.ShortcutsEnabled = False
        Me.t1.Size = New System.Drawing.Size(75, 20)
        Me.t1.TabIndex = 203
        Me.t1.TypeAll = fensaro.TypeAll.Adad_Bedoon_Manfi
        Me.t1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t1.WatermarkText = "انتخاب با F1"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.Location = New System.Drawing.Point(757, 33)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(59, 15)
        Me.LabelX3.TabIndex = 202
        Me.LabelX3.Text = "نوع استخدام"
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.Enabled = False
        Me.t3.Location = New System.Drawing.Point(674, 56)
        Me.t3.MaxLength = 4
        Me.t3.Name = "t3"
        Me.t3.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyre_Ejbari
        Me.t3.ShortcutsEnabled = False
        Me.t3.Size = New System.Drawing.Size(75, 20)
        Me.t3.TabIndex = 199
        Me.t3.TypeAll = fensaro.TypeAll.Adad_Bedoon_Manfi
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.Location = New System.Drawing.Point(757, 56)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(50, 15)
        Me.LabelX1.TabIndex = 198
        Me.LabelX1.Text = "سال جاری"
        '
        'c1
        '
        Me.c1.BackColor = System.Drawing.Color.White
        Me.c1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c1.FormattingEnabled = True
        Me.c1.Items.AddRange(New Object() {"فروردین", "اردیبهشت ", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"})
        Me.c1.Location = New System.Drawing.Point(407, 54)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(79, 21)
        Me.c1.TabIndex = 194
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.Location = New System.Drawing.Point(492, 54)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(43, 15)
        Me.LabelX4.TabIndex = 179
        Me.LabelX4.Text = "ماه جاری"
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton6, Me.ToolStripButton3, Me.ToolStripButton4, Me.EditToolStripButton, Me.ToolStripButton5, Me.ToolStripButton9, Me.ToolStripButton8, Me.ToolStripButton7, Me.newToolStripButton, Me.ToolStripSeparator2, Me.Akharin, Me.Badi, Me.Gabli, Me.Avalin, Me.ToolStripSeparator7})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(863, 25)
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
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "بارگذاری"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "&ثبت - F4"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "محاسبه"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "&ثبت - F4"
        Me.ToolStripButton4.Visible = False
        '
        'EditToolStripButton
        '
        Me.EditToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditToolStripButton.Image = CType(resources.GetObject("EditToolStripButton.Image"), System.Drawing.Image)
        Me.EditToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditToolStripButton.Name = "EditToolStripButton"
        Me.EditToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.EditToolStripButton.Text = "&حذف محاسبه - F8"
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
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "ارسال به اکسل"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "&چاپ - F6"
        Me.ToolStripButton7.Visible = False
        '
        'newToolStripButton
        '
        Me.newToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.newToolStripButton.Image = CType(resources.GetObject("newToolStripButton.Image"), System.Drawing.Image)
        Me.newToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.newToolStripButton.Name = "newToolStripButton"
        Me.newToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.newToolStripButton.Text = "&جدید - F2"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'Akharin
        '
        Me.Akharin.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Akharin.Image = CType(resources.GetObject("Akharin.Image"), System.Drawing.Image)
        Me.Akharin.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Akharin.Name = "Akharin"
        Me.Akharin.Size = New System.Drawing.Size(23, 22)
        Me.Akharin.Text = "&آخرین"
        '
        'Badi
        '
        Me.Badi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Badi.Image = CType(resources.GetObject("Badi.Image"), System.Drawing.Image)
        Me.Badi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Badi.Name = "Badi"
        Me.Badi.Size = New System.Drawing.Size(23, 22)
        Me.Badi.Text = "&بعدی"
        '
        'Gabli
        '
        Me.Gabli.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Gabli.Image = CType(resources.GetObject("Gabli.Image"), System.Drawing.Image)
        Me.Gabli.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Gabli.Name = "Gabli"
        Me.Gabli.Size = New System.Drawing.Size(23, 22)
        Me.Gabli.Text = "&قبلی"
        '
        'Avalin
        '
        Me.Avalin.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Avalin.Image = CType(resources.GetObject("Avalin.Image"), System.Drawing.Image)
        Me.Avalin.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Avalin.Name = "Avalin"
        Me.Avalin.Size = New System.Drawing.Size(23, 22)
        Me.Avalin.Text = "&اولین"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column8, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column9, Me.Column10, Me.Column11, Me.Column12})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(10, 127)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(844, 509)
        Me.DataGridView1.TabIndex = 167
        '
        'Column8
        '
        Me.Column8.HeaderText = "انتخاب"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 40
        '
        'Column1
        '
        Me.Column1.HeaderText = "کد پرسنل"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "نام پرسنل"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 340
        '
        'Column3
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle2.Format = "N0"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column3.HeaderText = "کارکرد"
        Me.Column3.MaxInputLength = 3
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 40
        '
        'Column4
        '
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column4.HeaderText = "عیدی"
        Me.Column4.MaxInputLength = 12
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        DataGridViewCellStyle12.Format = "N0"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column5.HeaderText = "مالیات"
        Me.Column5.MaxInputLength = 12
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        DataGridViewCellStyle5.Format = "N0"
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column6.HeaderText = "خالص عیدی"
        Me.Column6.MaxInputLength = 12
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.HeaderText = "code_a"
        Me.Column7.Name = "Column7"
        Me.Column7.Visible = False
        '
        'Column9
        '
        Me.Column9.HeaderText = "code_sh"
        Me.Column9.Name = "Column9"
        Me.Column9.Visible = False
        '
        'Column10
        '
        Me.Column10.HeaderText = "code_b"
        Me.Column10.Name = "Column10"
        Me.Column10.Visible = False
        '
        'Column11
        '
        Me.Column11.HeaderText = "code_da"
        Me.Column11.Name = "Column11"
        Me.Column11.Visible = False
        '
        'Column12
        '
        Me.Column12.HeaderText = "code_dy"
        Me.Column12.Name = "Column12"
        Me.Column12.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.کپیبهسایرپرسنلToolStripMenuItem, Me.ToolStripSeparator3, Me.تقویمکاریToolStripMenuItem, Me.گزارشلیستحقوقToolStripMenuItem, Me.تعریفکارکردToolStripMenuItem, Me.تعریفToolStripMenuItem, Me.احکامپرسنلToolStripMenuItem, Me.اطلاعاتپرسنلToolStripMenuItem, Me.تعریفکسوراتToolStripMenuItem, Me.تعریفتعهداتToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(198, 208)
        '
        'کپیبهسایرپرسنلToolStripMenuItem
        '
        Me.کپیبهسایرپرسنلToolStripMenuItem.Name = "کپیبهسایرپرسنلToolStripMenuItem"
        Me.کپیبهسایرپرسنلToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.کپیبهسایرپرسنلToolStripMenuItem.Text = "کپی کارکرد به سایر پرسنل"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(194, 6)
        '
        'تقویمکاریToolStripMenuItem
        '
        Me.تقویمکاریToolStripMenuItem.Name = "تقویمکاریToolStripMenuItem"
        Me.تقویمکاریToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.تقویمکاریToolStripMenuItem.Text = "تقویم کاری"
        '
        'گزارشلیستحقوقToolStripMenuItem
        '
        Me.گزارشلیستحقوقToolStripMenuItem.Name = "گزارشلیستحقوقToolStripMenuItem"
        Me.گزارشلیستحقوقToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.گزارشلیستحقوقToolStripMenuItem.Text = "گزارش لیست حقوق"
        '
        'تعریفکارکردToolStripMenuItem
        '
        Me.تعریفکارکردToolStripMenuItem.Name = "تعریفکارکردToolStripMenuItem"
        Me.تعریفکارکردToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.تعریفکارکردToolStripMenuItem.Text = "معرفی کارکرد"
        '
        'تعریفToolStripMenuItem
        '
        Me.تعریفToolStripMenuItem.Name = "تعریفToolStripMenuItem"
        Me.تعریفToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.تعریفToolStripMenuItem.Text = "معرفی مزایا"
        '
        'احکامپرسنلToolStripMenuItem
        '
        Me.احکامپرسنلToolStripMenuItem.Name = "احکامپرسنلToolStripMenuItem"
        Me.احکامپرسنلToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.احکامپرسنلToolStripMenuItem.Text = "حکم کارگزینی"
        '
        'اطلاعاتپرسنلToolStripMenuItem
        '
        Me.اطلاعاتپرسنلToolStripMenuItem.Name = "اطلاعاتپرسنلToolStripMenuItem"
        Me.اطلاعاتپرسنلToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.اطلاعاتپرسنلToolStripMenuItem.Text = "اطلاعات پرسنل "
        '
        'تعریفکسوراتToolStripMenuItem
        '
        Me.تعریفکسوراتToolStripMenuItem.Name = "تعریفکسوراتToolStripMenuItem"
        Me.تعریفکسوراتToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.تعریفکسوراتToolStripMenuItem.Text = "معرفی کسورات"
        '
        'تعریفتعهداتToolStripMenuItem
        '
        Me.تعریفتعهداتToolStripMenuItem.Name = "تعریفتعهداتToolStripMenuItem"
        Me.تعریفتعهداتToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.تعریفتعهداتToolStripMenuItem.Text = "معرفی تعهدات"
        '
        'ButtonX3
        '
        Me.ButtonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX3.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX3.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.ButtonX3.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX3.Image = CType(resources.GetObject("ButtonX3.Image"), System.Drawing.Image)
        Me.ButtonX3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX3.Location = New System.Drawing.Point(39, 145)
        Me.ButtonX3.Name = "ButtonX3"
        Me.ButtonX3.Size = New System.Drawing.Size(69, 62)
        Me.ButtonX3.TabIndex = 208
        Me.ButtonX3.Text = "کپی اطلاعات از ماه قبل"
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Silver
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "ارسال به اکسل همه"
        '
        'F_Frm_Ev_Etelaate_Eide
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(863, 684)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(871, 718)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(871, 718)
        Me.Name = "F_Frm_Ev_Etelaate_Eide"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                                                    عیدی"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.GroupPanel6.ResumeLayout(False)
        Me.GroupPanel6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
