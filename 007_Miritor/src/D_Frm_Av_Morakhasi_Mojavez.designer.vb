Partial Class D_Frm_Av_Morakhasi_Mojavez
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(D_Frm_Av_Morakhasi_Mojavez))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX
        Me.sagf_rooz = New fensaro.TextboxX_chekadAll
        Me.sagf_saat = New fensaro.TextboxX_chekadAll
        Me.sagf_dagige = New fensaro.TextboxX_chekadAll
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX
        Me.mande_saat = New fensaro.TextboxX_chekadAll
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX
        Me.mande_rooz = New fensaro.TextboxX_chekadAll
        Me.mande_dagige = New fensaro.TextboxX_chekadAll
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX
        Me.tarikh_search = New fensaro.TextboxX_chekadAll
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.zakhire_rooz = New fensaro.TextboxX_chekadAll
        Me.zakhire_saat = New fensaro.TextboxX_chekadAll
        Me.zakhire_dagige = New fensaro.TextboxX_chekadAll
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX
        Me.karkard_search = New fensaro.TextboxX_chekadAll
        Me.p_search = New fensaro.TextboxX_chekadAll
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TextBox6 = New fensaro.TextboxX_chekadAll
        Me.TextBoxX8 = New fensaro.TextboxX_chekadAll
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.jam_hh = New fensaro.TextboxX_chekadAll
        Me.jam_mm = New fensaro.TextboxX_chekadAll
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.hh_ta = New fensaro.TextboxX_chekadAll
        Me.mm_ta = New fensaro.TextboxX_chekadAll
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.hh_az = New fensaro.TextboxX_chekadAll
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.in_date = New fensaro.TextboxX_chekadAll
        Me.modat = New fensaro.TextboxX_chekadAll
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX
        Me.TextBoxX16 = New fensaro.TextboxX_chekadAll
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX
        Me.mm_az = New fensaro.TextboxX_chekadAll
        Me.date_end = New fensaro.TextboxX_chekadAll
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX5 = New fensaro.TextboxX_chekadAll
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.TextBox7 = New fensaro.TextboxX_chekadAll
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.date_start = New fensaro.TextboxX_chekadAll
        Me.TextBox5 = New fensaro.TextboxX_chekadAll
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.EditToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.DeleteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.newToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        Me.GroupPanel4.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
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
        Me.PanelEx1.Controls.Add(Me.GroupPanel4)
        Me.PanelEx1.Controls.Add(Me.GroupPanel2)
        Me.PanelEx1.Controls.Add(Me.tarikh_search)
        Me.PanelEx1.Controls.Add(Me.GroupPanel3)
        Me.PanelEx1.Controls.Add(Me.karkard_search)
        Me.PanelEx1.Controls.Add(Me.p_search)
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.Controls.Add(Me.GroupPanel1)
        Me.PanelEx1.Controls.Add(Me.DataGridView3)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(616, 671)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'GroupPanel4
        '
        Me.GroupPanel4.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.LabelX4)
        Me.GroupPanel4.Controls.Add(Me.LabelX21)
        Me.GroupPanel4.Controls.Add(Me.sagf_rooz)
        Me.GroupPanel4.Controls.Add(Me.sagf_saat)
        Me.GroupPanel4.Controls.Add(Me.sagf_dagige)
        Me.GroupPanel4.Controls.Add(Me.LabelX22)
        Me.GroupPanel4.Location = New System.Drawing.Point(312, 567)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(296, 52)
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
        Me.GroupPanel4.TabIndex = 268
        Me.GroupPanel4.Text = "سقف مرخصی"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.Location = New System.Drawing.Point(112, 6)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(32, 15)
        Me.LabelX4.TabIndex = 277
        Me.LabelX4.Text = "ساعت"
        '
        'LabelX21
        '
        Me.LabelX21.AutoSize = True
        Me.LabelX21.Location = New System.Drawing.Point(40, 6)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(27, 15)
        Me.LabelX21.TabIndex = 276
        Me.LabelX21.Text = "دقیقه"
        '
        'sagf_rooz
        '
        Me.sagf_rooz.BackColor = System.Drawing.Color.White
        Me.sagf_rooz.Border.Class = "TextBoxBorder"
        Me.sagf_rooz.Enabled = False
        Me.sagf_rooz.Location = New System.Drawing.Point(216, 5)
        Me.sagf_rooz.MaxLength = 3
        Me.sagf_rooz.Name = "sagf_rooz"
        Me.sagf_rooz.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.sagf_rooz.ShortcutsEnabled = False
        Me.sagf_rooz.Size = New System.Drawing.Size(34, 20)
        Me.sagf_rooz.TabIndex = 272
        Me.sagf_rooz.TypeAll = fensaro.TypeAll.sal
        '
        'sagf_saat
        '
        Me.sagf_saat.BackColor = System.Drawing.Color.White
        Me.sagf_saat.Border.Class = "TextBoxBorder"
        Me.sagf_saat.Enabled = False
        Me.sagf_saat.Location = New System.Drawing.Point(148, 5)
        Me.sagf_saat.MaxLength = 3
        Me.sagf_saat.Name = "sagf_saat"
        Me.sagf_saat.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.sagf_saat.ShortcutsEnabled = False
        Me.sagf_saat.Size = New System.Drawing.Size(34, 20)
        Me.sagf_saat.TabIndex = 273
        Me.sagf_saat.TypeAll = fensaro.TypeAll.sal
        '
        'sagf_dagige
        '
        Me.sagf_dagige.BackColor = System.Drawing.Color.White
        Me.sagf_dagige.Border.Class = "TextBoxBorder"
        Me.sagf_dagige.Enabled = False
        Me.sagf_dagige.Location = New System.Drawing.Point(71, 5)
        Me.sagf_dagige.MaxLength = 2
        Me.sagf_dagige.Name = "sagf_dagige"
        Me.sagf_dagige.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.sagf_dagige.ShortcutsEnabled = False
        Me.sagf_dagige.Size = New System.Drawing.Size(34, 20)
        Me.sagf_dagige.TabIndex = 274
        Me.sagf_dagige.TypeAll = fensaro.TypeAll.sal
        '
        'LabelX22
        '
        Me.LabelX22.AutoSize = True
        Me.LabelX22.Location = New System.Drawing.Point(197, 6)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(15, 15)
        Me.LabelX22.TabIndex = 275
        Me.LabelX22.Text = "روز"
        '
        'GroupPanel2
        '
        Me.GroupPanel2.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.LabelX23)
        Me.GroupPanel2.Controls.Add(Me.mande_saat)
        Me.GroupPanel2.Controls.Add(Me.LabelX25)
        Me.GroupPanel2.Controls.Add(Me.mande_rooz)
        Me.GroupPanel2.Controls.Add(Me.mande_dagige)
        Me.GroupPanel2.Controls.Add(Me.LabelX26)
        Me.GroupPanel2.Controls.Add(Me.LabelX27)
        Me.GroupPanel2.Location = New System.Drawing.Point(9, 624)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(599, 39)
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
        Me.GroupPanel2.TabIndex = 266
        '
        'LabelX23
        '
        Me.LabelX23.AutoSize = True
        Me.LabelX23.Location = New System.Drawing.Point(138, 9)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(27, 15)
        Me.LabelX23.TabIndex = 277
        Me.LabelX23.Text = "دقیقه"
        '
        'mande_saat
        '
        Me.mande_saat.BackColor = System.Drawing.Color.White
        Me.mande_saat.Border.Class = "TextBoxBorder"
        Me.mande_saat.Cursor = System.Windows.Forms.Cursors.Default
        Me.mande_saat.Enabled = False
        Me.mande_saat.FocusHighlightColor = System.Drawing.Color.White
        Me.mande_saat.Location = New System.Drawing.Point(245, 7)
        Me.mande_saat.Name = "mande_saat"
        Me.mande_saat.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.mande_saat.ShortcutsEnabled = False
        Me.mande_saat.Size = New System.Drawing.Size(30, 20)
        Me.mande_saat.TabIndex = 264
        Me.mande_saat.TypeAll = fensaro.TypeAll.dagige
        '
        'LabelX25
        '
        Me.LabelX25.AutoSize = True
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        Me.LabelX25.Location = New System.Drawing.Point(374, 8)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(80, 15)
        Me.LabelX25.TabIndex = 208
        Me.LabelX25.Text = "مانده کل مرخصی"
        '
        'mande_rooz
        '
        Me.mande_rooz.BackColor = System.Drawing.Color.White
        Me.mande_rooz.Border.Class = "TextBoxBorder"
        Me.mande_rooz.Cursor = System.Windows.Forms.Cursors.Default
        Me.mande_rooz.Enabled = False
        Me.mande_rooz.FocusHighlightColor = System.Drawing.Color.White
        Me.mande_rooz.Location = New System.Drawing.Point(320, 7)
        Me.mande_rooz.Name = "mande_rooz"
        Me.mande_rooz.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.mande_rooz.ShortcutsEnabled = False
        Me.mande_rooz.Size = New System.Drawing.Size(43, 20)
        Me.mande_rooz.TabIndex = 209
        Me.mande_rooz.TypeAll = fensaro.TypeAll.dagige
        '
        'mande_dagige
        '
        Me.mande_dagige.BackColor = System.Drawing.Color.White
        Me.mande_dagige.Border.Class = "TextBoxBorder"
        Me.mande_dagige.Cursor = System.Windows.Forms.Cursors.Default
        Me.mande_dagige.Enabled = False
        Me.mande_dagige.FocusHighlightColor = System.Drawing.Color.White
        Me.mande_dagige.Location = New System.Drawing.Point(167, 7)
        Me.mande_dagige.Name = "mande_dagige"
        Me.mande_dagige.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.mande_dagige.ShortcutsEnabled = False
        Me.mande_dagige.Size = New System.Drawing.Size(30, 20)
        Me.mande_dagige.TabIndex = 263
        Me.mande_dagige.TypeAll = fensaro.TypeAll.dagige
        '
        'LabelX26
        '
        Me.LabelX26.AutoSize = True
        Me.LabelX26.BackColor = System.Drawing.Color.Transparent
        Me.LabelX26.Location = New System.Drawing.Point(300, 9)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(15, 15)
        Me.LabelX26.TabIndex = 210
        Me.LabelX26.Text = "روز"
        '
        'LabelX27
        '
        Me.LabelX27.AutoSize = True
        Me.LabelX27.BackColor = System.Drawing.Color.Transparent
        Me.LabelX27.Location = New System.Drawing.Point(209, 9)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(32, 15)
        Me.LabelX27.TabIndex = 211
        Me.LabelX27.Text = "ساعت"
        '
        'tarikh_search
        '
        Me.tarikh_search.BackColor = System.Drawing.Color.White
        Me.tarikh_search.Border.Class = "TextBoxBorder"
        Me.tarikh_search.Location = New System.Drawing.Point(402, 369)
        Me.tarikh_search.Name = "tarikh_search"
        Me.tarikh_search.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.tarikh_search.Size = New System.Drawing.Size(63, 20)
        Me.tarikh_search.TabIndex = 216
        Me.tarikh_search.TypeAll = fensaro.TypeAll.time
        Me.tarikh_search.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.tarikh_search.WatermarkText = "تاریخ"
        '
        'GroupPanel3
        '
        Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.LabelX5)
        Me.GroupPanel3.Controls.Add(Me.LabelX6)
        Me.GroupPanel3.Controls.Add(Me.zakhire_rooz)
        Me.GroupPanel3.Controls.Add(Me.zakhire_saat)
        Me.GroupPanel3.Controls.Add(Me.zakhire_dagige)
        Me.GroupPanel3.Controls.Add(Me.LabelX19)
        Me.GroupPanel3.Location = New System.Drawing.Point(9, 567)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(296, 52)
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
        Me.GroupPanel3.TabIndex = 267
        Me.GroupPanel3.Text = "ذخیره مرخصی"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.Location = New System.Drawing.Point(112, 6)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(32, 15)
        Me.LabelX5.TabIndex = 277
        Me.LabelX5.Text = "ساعت"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.Location = New System.Drawing.Point(40, 6)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(27, 15)
        Me.LabelX6.TabIndex = 276
        Me.LabelX6.Text = "دقیقه"
        '
        'zakhire_rooz
        '
        Me.zakhire_rooz.BackColor = System.Drawing.Color.White
        Me.zakhire_rooz.Border.Class = "TextBoxBorder"
        Me.zakhire_rooz.Enabled = False
        Me.zakhire_rooz.Location = New System.Drawing.Point(216, 5)
        Me.zakhire_rooz.MaxLength = 3
        Me.zakhire_rooz.Name = "zakhire_rooz"
        Me.zakhire_rooz.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.zakhire_rooz.ShortcutsEnabled = False
        Me.zakhire_rooz.Size = New System.Drawing.Size(34, 20)
        Me.zakhire_rooz.TabIndex = 272
        Me.zakhire_rooz.TypeAll = fensaro.TypeAll.sal
        '
        'zakhire_saat
        '
        Me.zakhire_saat.BackColor = System.Drawing.Color.White
        Me.zakhire_saat.Border.Class = "TextBoxBorder"
        Me.zakhire_saat.Enabled = False
        Me.zakhire_saat.Location = New System.Drawing.Point(148, 5)
        Me.zakhire_saat.MaxLength = 3
        Me.zakhire_saat.Name = "zakhire_saat"
        Me.zakhire_saat.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.zakhire_saat.ShortcutsEnabled = False
        Me.zakhire_saat.Size = New System.Drawing.Size(34, 20)
        Me.zakhire_saat.TabIndex = 273
        Me.zakhire_saat.TypeAll = fensaro.TypeAll.sal
        '
        'zakhire_dagige
        '
        Me.zakhire_dagige.BackColor = System.Drawing.Color.White
        Me.zakhire_dagige.Border.Class = "TextBoxBorder"
        Me.zakhire_dagige.Enabled = False
        Me.zakhire_dagige.Location = New System.Drawing.Point(71, 5)
        Me.zakhire_dagige.MaxLength = 2
        Me.zakhire_dagige.Name = "zakhire_dagige"
        Me.zakhire_dagige.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.zakhire_dagige.ShortcutsEnabled = False
        Me.zakhire_dagige.Size = New System.Drawing.Size(34, 20)
        Me.zakhire_dagige.TabIndex = 274
        Me.zakhire_dagige.TypeAll = fensaro.TypeAll.sal
        '
        'LabelX19
        '
        Me.LabelX19.AutoSize = True
        Me.LabelX19.Location = New System.Drawing.Point(197, 6)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(15, 15)
        Me.LabelX19.TabIndex = 275
        Me.LabelX19.Text = "روز"
        '
        'karkard_search
        '
        Me.karkard_search.BackColor = System.Drawing.Color.White
        Me.karkard_search.Border.Class = "TextBoxBorder"
        Me.karkard_search.Location = New System.Drawing.Point(104, 369)
        Me.karkard_search.Name = "karkard_search"
        Me.karkard_search.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.karkard_search.Size = New System.Drawing.Size(136, 20)
        Me.karkard_search.TabIndex = 215
        Me.karkard_search.TypeAll = fensaro.TypeAll.dagige
        Me.karkard_search.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.karkard_search.WatermarkText = "مرخصی"
        '
        'p_search
        '
        Me.p_search.BackColor = System.Drawing.Color.White
        Me.p_search.Border.Class = "TextBoxBorder"
        Me.p_search.Location = New System.Drawing.Point(239, 369)
        Me.p_search.Name = "p_search"
        Me.p_search.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.p_search.Size = New System.Drawing.Size(164, 20)
        Me.p_search.TabIndex = 214
        Me.p_search.TypeAll = fensaro.TypeAll.dagige
        Me.p_search.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.p_search.WatermarkText = "نام و نام خانوادگی"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.Location = New System.Drawing.Point(476, 370)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(37, 15)
        Me.LabelX1.TabIndex = 213
        Me.LabelX1.Text = "جستجو"
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.TextBox6)
        Me.GroupPanel1.Controls.Add(Me.TextBoxX8)
        Me.GroupPanel1.Controls.Add(Me.LabelX14)
        Me.GroupPanel1.Controls.Add(Me.jam_hh)
        Me.GroupPanel1.Controls.Add(Me.jam_mm)
        Me.GroupPanel1.Controls.Add(Me.LabelX9)
        Me.GroupPanel1.Controls.Add(Me.hh_ta)
        Me.GroupPanel1.Controls.Add(Me.mm_ta)
        Me.GroupPanel1.Controls.Add(Me.LabelX7)
        Me.GroupPanel1.Controls.Add(Me.hh_az)
        Me.GroupPanel1.Controls.Add(Me.LabelX2)
        Me.GroupPanel1.Controls.Add(Me.in_date)
        Me.GroupPanel1.Controls.Add(Me.modat)
        Me.GroupPanel1.Controls.Add(Me.ButtonX3)
        Me.GroupPanel1.Controls.Add(Me.TextBoxX16)
        Me.GroupPanel1.Controls.Add(Me.LabelX20)
        Me.GroupPanel1.Controls.Add(Me.mm_az)
        Me.GroupPanel1.Controls.Add(Me.date_end)
        Me.GroupPanel1.Controls.Add(Me.LabelX16)
        Me.GroupPanel1.Controls.Add(Me.LabelX17)
        Me.GroupPanel1.Controls.Add(Me.LabelX18)
        Me.GroupPanel1.Controls.Add(Me.LabelX15)
        Me.GroupPanel1.Controls.Add(Me.LabelX3)
        Me.GroupPanel1.Controls.Add(Me.LabelX12)
        Me.GroupPanel1.Controls.Add(Me.LabelX10)
        Me.GroupPanel1.Controls.Add(Me.TextBoxX5)
        Me.GroupPanel1.Controls.Add(Me.LabelX11)
        Me.GroupPanel1.Controls.Add(Me.TextBox7)
        Me.GroupPanel1.Controls.Add(Me.LabelX13)
        Me.GroupPanel1.Controls.Add(Me.date_start)
        Me.GroupPanel1.Controls.Add(Me.TextBox5)
        Me.GroupPanel1.Controls.Add(Me.LabelX8)
        Me.GroupPanel1.Location = New System.Drawing.Point(9, 394)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(599, 169)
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
        Me.GroupPanel1.TabIndex = 162
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.Border.Class = "TextBoxBorder"
        Me.TextBox6.Location = New System.Drawing.Point(463, 32)
        Me.TextBox6.MaxLength = 9
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.TextBox6.ShortcutsEnabled = False
        Me.TextBox6.Size = New System.Drawing.Size(70, 20)
        Me.TextBox6.TabIndex = 186
        Me.TextBox6.TypeAll = fensaro.TypeAll.namad
        Me.TextBox6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.TextBox6.WatermarkText = "انتخاب با F1"
        '
        'TextBoxX8
        '
        Me.TextBoxX8.BackColor = System.Drawing.Color.White
        Me.TextBoxX8.Border.Class = "TextBoxBorder"
        Me.TextBoxX8.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxX8.Enabled = False
        Me.TextBoxX8.Location = New System.Drawing.Point(9, 111)
        Me.TextBoxX8.Name = "TextBoxX8"
        Me.TextBoxX8.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.TextBoxX8.ShortcutsEnabled = False
        Me.TextBoxX8.Size = New System.Drawing.Size(70, 20)
        Me.TextBoxX8.TabIndex = 200
        Me.TextBoxX8.TypeAll = fensaro.TypeAll.dagige
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX14.Location = New System.Drawing.Point(41, 135)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(6, 22)
        Me.LabelX14.TabIndex = 262
        Me.LabelX14.Text = "<b>:</b>"
        '
        'jam_hh
        '
        Me.jam_hh.BackColor = System.Drawing.Color.White
        Me.jam_hh.Border.Class = "TextBoxBorder"
        Me.jam_hh.Cursor = System.Windows.Forms.Cursors.Default
        Me.jam_hh.Enabled = False
        Me.jam_hh.Location = New System.Drawing.Point(9, 137)
        Me.jam_hh.Name = "jam_hh"
        Me.jam_hh.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.jam_hh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.jam_hh.ShortcutsEnabled = False
        Me.jam_hh.Size = New System.Drawing.Size(30, 20)
        Me.jam_hh.TabIndex = 261
        Me.jam_hh.TypeAll = fensaro.TypeAll.dagige
        '
        'jam_mm
        '
        Me.jam_mm.BackColor = System.Drawing.Color.White
        Me.jam_mm.Border.Class = "TextBoxBorder"
        Me.jam_mm.Cursor = System.Windows.Forms.Cursors.Default
        Me.jam_mm.Enabled = False
        Me.jam_mm.Location = New System.Drawing.Point(49, 137)
        Me.jam_mm.Name = "jam_mm"
        Me.jam_mm.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.jam_mm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.jam_mm.ShortcutsEnabled = False
        Me.jam_mm.Size = New System.Drawing.Size(30, 20)
        Me.jam_mm.TabIndex = 260
        Me.jam_mm.TypeAll = fensaro.TypeAll.dagige
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX9.Location = New System.Drawing.Point(337, 135)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(6, 22)
        Me.LabelX9.TabIndex = 259
        Me.LabelX9.Text = "<b>:</b>"
        '
        'hh_ta
        '
        Me.hh_ta.BackColor = System.Drawing.Color.White
        Me.hh_ta.Border.Class = "TextBoxBorder"
        Me.hh_ta.Location = New System.Drawing.Point(305, 137)
        Me.hh_ta.MaxLength = 2
        Me.hh_ta.Name = "hh_ta"
        Me.hh_ta.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.hh_ta.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.hh_ta.ShortcutsEnabled = False
        Me.hh_ta.Size = New System.Drawing.Size(30, 20)
        Me.hh_ta.TabIndex = 258
        Me.hh_ta.TypeAll = fensaro.TypeAll.sal
        Me.hh_ta.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.hh_ta.WatermarkText = "س"
        '
        'mm_ta
        '
        Me.mm_ta.BackColor = System.Drawing.Color.White
        Me.mm_ta.Border.Class = "TextBoxBorder"
        Me.mm_ta.Location = New System.Drawing.Point(345, 137)
        Me.mm_ta.MaxLength = 2
        Me.mm_ta.Name = "mm_ta"
        Me.mm_ta.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.mm_ta.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mm_ta.ShortcutsEnabled = False
        Me.mm_ta.Size = New System.Drawing.Size(30, 20)
        Me.mm_ta.TabIndex = 257
        Me.mm_ta.TypeAll = fensaro.TypeAll.sal
        Me.mm_ta.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.mm_ta.WatermarkText = "د"
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX7.Location = New System.Drawing.Point(495, 135)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(6, 22)
        Me.LabelX7.TabIndex = 256
        Me.LabelX7.Text = "<b>:</b>"
        '
        'hh_az
        '
        Me.hh_az.BackColor = System.Drawing.Color.White
        Me.hh_az.Border.Class = "TextBoxBorder"
        Me.hh_az.Location = New System.Drawing.Point(463, 137)
        Me.hh_az.MaxLength = 2
        Me.hh_az.Name = "hh_az"
        Me.hh_az.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.hh_az.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.hh_az.ShortcutsEnabled = False
        Me.hh_az.Size = New System.Drawing.Size(30, 20)
        Me.hh_az.TabIndex = 255
        Me.hh_az.TypeAll = fensaro.TypeAll.sal
        Me.hh_az.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.hh_az.WatermarkText = "س"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.Location = New System.Drawing.Point(250, 138)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(35, 15)
        Me.LabelX2.TabIndex = 254
        Me.LabelX2.Text = "در تاریخ"
        '
        'in_date
        '
        Me.in_date.BackColor = System.Drawing.Color.White
        Me.in_date.Border.Class = "TextBoxBorder"
        Me.in_date.Location = New System.Drawing.Point(174, 137)
        Me.in_date.MaxLength = 10
        Me.in_date.Name = "in_date"
        Me.in_date.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.in_date.Size = New System.Drawing.Size(70, 20)
        Me.in_date.TabIndex = 253
        Me.in_date.TypeAll = fensaro.TypeAll.time
        '
        'modat
        '
        Me.modat.BackColor = System.Drawing.Color.White
        Me.modat.Border.Class = "TextBoxBorder"
        Me.modat.Enabled = False
        Me.modat.Location = New System.Drawing.Point(305, 111)
        Me.modat.Name = "modat"
        Me.modat.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.modat.Size = New System.Drawing.Size(70, 20)
        Me.modat.TabIndex = 248
        Me.modat.TypeAll = fensaro.TypeAll.sal
        '
        'ButtonX3
        '
        Me.ButtonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX3.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX3.Image = CType(resources.GetObject("ButtonX3.Image"), System.Drawing.Image)
        Me.ButtonX3.Location = New System.Drawing.Point(251, 58)
        Me.ButtonX3.Name = "ButtonX3"
        Me.ButtonX3.Size = New System.Drawing.Size(20, 20)
        Me.ButtonX3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX3.TabIndex = 242
        Me.ButtonX3.Tooltip = "جدید"
        '
        'TextBoxX16
        '
        Me.TextBoxX16.BackColor = System.Drawing.Color.White
        Me.TextBoxX16.Border.Class = "TextBoxBorder"
        Me.TextBoxX16.Location = New System.Drawing.Point(174, 6)
        Me.TextBoxX16.MaxLength = 10
        Me.TextBoxX16.Name = "TextBoxX16"
        Me.TextBoxX16.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.TextBoxX16.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxX16.TabIndex = 206
        Me.TextBoxX16.TypeAll = fensaro.TypeAll.time
        '
        'LabelX20
        '
        Me.LabelX20.AutoSize = True
        Me.LabelX20.Location = New System.Drawing.Point(274, 7)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(23, 15)
        Me.LabelX20.TabIndex = 205
        Me.LabelX20.Text = "تاریخ"
        '
        'mm_az
        '
        Me.mm_az.BackColor = System.Drawing.Color.White
        Me.mm_az.Border.Class = "TextBoxBorder"
        Me.mm_az.Location = New System.Drawing.Point(503, 137)
        Me.mm_az.MaxLength = 2
        Me.mm_az.Name = "mm_az"
        Me.mm_az.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.mm_az.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mm_az.ShortcutsEnabled = False
        Me.mm_az.Size = New System.Drawing.Size(30, 20)
        Me.mm_az.TabIndex = 202
        Me.mm_az.TypeAll = fensaro.TypeAll.sal
        Me.mm_az.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.mm_az.WatermarkText = "د"
        '
        'date_end
        '
        Me.date_end.BackColor = System.Drawing.Color.White
        Me.date_end.Border.Class = "TextBoxBorder"
        Me.date_end.Location = New System.Drawing.Point(305, 85)
        Me.date_end.MaxLength = 10
        Me.date_end.Name = "date_end"
        Me.date_end.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.date_end.Size = New System.Drawing.Size(70, 20)
        Me.date_end.TabIndex = 201
        Me.date_end.TypeAll = fensaro.TypeAll.time
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.Location = New System.Drawing.Point(541, 138)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(42, 15)
        Me.LabelX16.TabIndex = 199
        Me.LabelX16.Text = "از ساعت"
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        Me.LabelX17.Location = New System.Drawing.Point(384, 138)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(42, 15)
        Me.LabelX17.TabIndex = 198
        Me.LabelX17.Text = "تا ساعت"
        '
        'LabelX18
        '
        Me.LabelX18.AutoSize = True
        Me.LabelX18.Location = New System.Drawing.Point(85, 138)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(56, 15)
        Me.LabelX18.TabIndex = 197
        Me.LabelX18.Text = "جمع ساعت"
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.Location = New System.Drawing.Point(550, 86)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(33, 15)
        Me.LabelX15.TabIndex = 196
        Me.LabelX15.Text = "از تاریخ"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.Location = New System.Drawing.Point(384, 112)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(199, 15)
        Me.LabelX3.TabIndex = 195
        Me.LabelX3.Text = "مدت مرخصی (بدون احتساب روزهای تعطیل)"
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.Location = New System.Drawing.Point(384, 86)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(32, 15)
        Me.LabelX12.TabIndex = 195
        Me.LabelX12.Text = "تا تاریخ"
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.Location = New System.Drawing.Point(103, 112)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(38, 15)
        Me.LabelX10.TabIndex = 194
        Me.LabelX10.Text = "جمع روز"
        '
        'TextBoxX5
        '
        Me.TextBoxX5.BackColor = System.Drawing.Color.White
        Me.TextBoxX5.Border.Class = "TextBoxBorder"
        Me.TextBoxX5.Location = New System.Drawing.Point(271, 58)
        Me.TextBoxX5.Name = "TextBoxX5"
        Me.TextBoxX5.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.TextBoxX5.ReadOnly = True
        Me.TextBoxX5.ShortcutsEnabled = False
        Me.TextBoxX5.Size = New System.Drawing.Size(262, 20)
        Me.TextBoxX5.TabIndex = 192
        Me.TextBoxX5.TypeAll = fensaro.TypeAll.dagige
        Me.TextBoxX5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.TextBoxX5.WatermarkText = "انتخاب با F1"
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.Location = New System.Drawing.Point(545, 59)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(38, 15)
        Me.LabelX11.TabIndex = 190
        Me.LabelX11.Text = "مرخصی"
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.White
        Me.TextBox7.Border.Class = "TextBoxBorder"
        Me.TextBox7.Enabled = False
        Me.TextBox7.Location = New System.Drawing.Point(174, 32)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.TextBox7.Size = New System.Drawing.Size(292, 20)
        Me.TextBox7.TabIndex = 187
        Me.TextBox7.TypeAll = fensaro.TypeAll.dagige
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.Location = New System.Drawing.Point(551, 33)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(32, 15)
        Me.LabelX13.TabIndex = 185
        Me.LabelX13.Text = "پرسنل"
        '
        'date_start
        '
        Me.date_start.BackColor = System.Drawing.Color.White
        Me.date_start.Border.Class = "TextBoxBorder"
        Me.date_start.Location = New System.Drawing.Point(463, 85)
        Me.date_start.MaxLength = 10
        Me.date_start.Name = "date_start"
        Me.date_start.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.date_start.Size = New System.Drawing.Size(70, 20)
        Me.date_start.TabIndex = 176
        Me.date_start.TypeAll = fensaro.TypeAll.time
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.Border.Class = "TextBoxBorder"
        Me.TextBox5.Location = New System.Drawing.Point(463, 6)
        Me.TextBox5.MaxLength = 6
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.NoeEjbariAll = fensaro.NoeEjbariAll.normal
        Me.TextBox5.ShortcutsEnabled = False
        Me.TextBox5.Size = New System.Drawing.Size(70, 20)
        Me.TextBox5.TabIndex = 174
        Me.TextBox5.TypeAll = fensaro.TypeAll.sal
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.Location = New System.Drawing.Point(552, 7)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(31, 15)
        Me.LabelX8.TabIndex = 159
        Me.LabelX8.Text = "شماره"
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.Column2, Me.Column4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.Column10})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView3.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView3.EnableHeadersVisualStyles = False
        Me.DataGridView3.Location = New System.Drawing.Point(9, 28)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView3.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView3.Size = New System.Drawing.Size(599, 335)
        Me.DataGridView3.TabIndex = 161
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn4.HeaderText = "شماره"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 50
        '
        'Column2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column2.HeaderText = "تاریخ"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 80
        '
        'Column4
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column4.HeaderText = "کد پرسنل"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 79
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn5.HeaderText = "نام و نام خانوادگی"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 140
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn6.HeaderText = "مرخصی"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn7.HeaderText = "جمع روز"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 80
        '
        'Column10
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column10.HeaderText = "جمع ساعت"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 90
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripButton1, Me.SaveToolStripButton, Me.EditToolStripButton, Me.DeleteToolStripButton, Me.newToolStripButton, Me.ToolStripButton7, Me.ToolStripSeparator2, Me.ToolStripButton12, Me.ToolStripSeparator4})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(616, 25)
        Me.BindingNavigator1.TabIndex = 150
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
        Me.DeleteToolStripButton.Text = "حذف - F5"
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
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "&چاپ - F6"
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
        'D_Frm_Av_Morakhasi_Mojavez
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(616, 671)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "D_Frm_Av_Morakhasi_Mojavez"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                                   مجوز مرخصی"
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel4.PerformLayout()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel3.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
