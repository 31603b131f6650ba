<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class D_Frm_Av_Morakhasi_Entegal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(D_Frm_Av_Morakhasi_Entegal))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.anvae_morakhasi = New DevComponents.DotNetBar.ButtonX
        Me.estegrar = New CheckBx.CheckBx
        Me.search1 = New fensaro.TextboxX_chekadAll
        Me.search3 = New fensaro.TextboxX_chekadAll
        Me.search2 = New fensaro.TextboxX_chekadAll
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.name_estekhdam = New fensaro.TextboxX_chekadAll
        Me.code_estekhdam = New fensaro.TextboxX_chekadAll
        Me.name_salgabl = New fensaro.TextboxX_chekadAll
        Me.code_sal_gabl = New fensaro.TextboxX_chekadAll
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.entegal = New DevComponents.DotNetBar.ButtonX
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.exitToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.saveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.editToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.deleteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.newToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.anvae_morakhasi)
        Me.PanelEx1.Controls.Add(Me.estegrar)
        Me.PanelEx1.Controls.Add(Me.search1)
        Me.PanelEx1.Controls.Add(Me.search3)
        Me.PanelEx1.Controls.Add(Me.search2)
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.Controls.Add(Me.name_estekhdam)
        Me.PanelEx1.Controls.Add(Me.code_estekhdam)
        Me.PanelEx1.Controls.Add(Me.name_salgabl)
        Me.PanelEx1.Controls.Add(Me.code_sal_gabl)
        Me.PanelEx1.Controls.Add(Me.LabelX4)
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.Controls.Add(Me.entegal)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.DataGridView1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(626, 624)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 141
        '
        'anvae_morakhasi
        '
        Me.anvae_morakhasi.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.anvae_morakhasi.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.anvae_morakhasi.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.anvae_morakhasi.Image = CType(resources.GetObject("anvae_morakhasi.Image"), System.Drawing.Image)
        Me.anvae_morakhasi.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.anvae_morakhasi.Location = New System.Drawing.Point(88, 33)
        Me.anvae_morakhasi.Name = "anvae_morakhasi"
        Me.anvae_morakhasi.Size = New System.Drawing.Size(75, 49)
        Me.anvae_morakhasi.TabIndex = 242
        Me.anvae_morakhasi.Text = "انواع مرخصی"
        '
        'estegrar
        '
        Me.estegrar.AutoSendFocus = CheckBx.autoSendFocus.enter
        Me.estegrar.AutoSize = True
        Me.estegrar.BackColor = System.Drawing.Color.Transparent
        Me.estegrar.Enabled = False
        Me.estegrar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.estegrar.Location = New System.Drawing.Point(232, 36)
        Me.estegrar.Name = "estegrar"
        Me.estegrar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.estegrar.Size = New System.Drawing.Size(55, 15)
        Me.estegrar.TabIndex = 241
        Me.estegrar.Text = "استقرار"
        '
        'search1
        '
        Me.search1.BackColor = System.Drawing.Color.White
        Me.search1.Border.Class = "TextBoxBorder"
        Me.search1.Location = New System.Drawing.Point(402, 597)
        Me.search1.MaxLength = 20
        Me.search1.Name = "search1"
        Me.search1.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.search1.Size = New System.Drawing.Size(121, 20)
        Me.search1.TabIndex = 196
        Me.search1.TypeAll = fensaro.TypeAll.Code
        Me.search1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonTextOnFocus
        Me.search1.WatermarkText = "کد پرسنل"
        '
        'search3
        '
        Me.search3.BackColor = System.Drawing.Color.White
        Me.search3.Border.Class = "TextBoxBorder"
        Me.search3.Location = New System.Drawing.Point(61, 597)
        Me.search3.Name = "search3"
        Me.search3.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.search3.Size = New System.Drawing.Size(135, 20)
        Me.search3.TabIndex = 195
        Me.search3.TypeAll = fensaro.TypeAll.Text
        Me.search3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonTextOnFocus
        Me.search3.WatermarkText = "نوع مرخصی"
        '
        'search2
        '
        Me.search2.BackColor = System.Drawing.Color.White
        Me.search2.Border.Class = "TextBoxBorder"
        Me.search2.Location = New System.Drawing.Point(194, 597)
        Me.search2.Name = "search2"
        Me.search2.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.search2.Size = New System.Drawing.Size(209, 20)
        Me.search2.TabIndex = 193
        Me.search2.TypeAll = fensaro.TypeAll.Text
        Me.search2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonTextOnFocus
        Me.search2.WatermarkText = "نام و نام خانوادگی"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(529, 598)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(37, 15)
        Me.LabelX2.TabIndex = 192
        Me.LabelX2.Text = "جستجو"
        '
        'name_estekhdam
        '
        Me.name_estekhdam.BackColor = System.Drawing.Color.White
        Me.name_estekhdam.Border.Class = "TextBoxBorder"
        Me.name_estekhdam.Enabled = False
        Me.name_estekhdam.Location = New System.Drawing.Point(302, 60)
        Me.name_estekhdam.Name = "name_estekhdam"
        Me.name_estekhdam.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.name_estekhdam.Size = New System.Drawing.Size(178, 20)
        Me.name_estekhdam.TabIndex = 191
        Me.name_estekhdam.TypeAll = fensaro.TypeAll.Text
        '
        'code_estekhdam
        '
        Me.code_estekhdam.BackColor = System.Drawing.Color.White
        Me.code_estekhdam.Border.Class = "TextBoxBorder"
        Me.code_estekhdam.Location = New System.Drawing.Point(479, 60)
        Me.code_estekhdam.MaxLength = 3
        Me.code_estekhdam.Name = "code_estekhdam"
        Me.code_estekhdam.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.code_estekhdam.Size = New System.Drawing.Size(63, 20)
        Me.code_estekhdam.TabIndex = 190
        Me.code_estekhdam.TypeAll = fensaro.TypeAll.Code
        Me.code_estekhdam.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonTextOnFocus
        Me.code_estekhdam.WatermarkText = "انتخاب با F1"
        '
        'name_salgabl
        '
        Me.name_salgabl.BackColor = System.Drawing.Color.White
        Me.name_salgabl.Border.Class = "TextBoxBorder"
        Me.name_salgabl.Enabled = False
        Me.name_salgabl.Location = New System.Drawing.Point(302, 34)
        Me.name_salgabl.Name = "name_salgabl"
        Me.name_salgabl.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.name_salgabl.Size = New System.Drawing.Size(178, 20)
        Me.name_salgabl.TabIndex = 189
        Me.name_salgabl.TypeAll = fensaro.TypeAll.Text
        '
        'code_sal_gabl
        '
        Me.code_sal_gabl.BackColor = System.Drawing.Color.White
        Me.code_sal_gabl.Border.Class = "TextBoxBorder"
        Me.code_sal_gabl.Location = New System.Drawing.Point(479, 34)
        Me.code_sal_gabl.MaxLength = 6
        Me.code_sal_gabl.Name = "code_sal_gabl"
        Me.code_sal_gabl.NoeEjbariAll = fensaro.NoeEjbariAll.None
        Me.code_sal_gabl.Size = New System.Drawing.Size(63, 20)
        Me.code_sal_gabl.TabIndex = 188
        Me.code_sal_gabl.TypeAll = fensaro.TypeAll.Code
        Me.code_sal_gabl.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonTextOnFocus
        Me.code_sal_gabl.WatermarkText = "انتخاب با F1"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.Location = New System.Drawing.Point(566, 35)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(42, 15)
        Me.LabelX4.TabIndex = 182
        Me.LabelX4.Text = "سال قبل"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(543, 61)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(65, 15)
        Me.LabelX1.TabIndex = 179
        Me.LabelX1.Text = "نوع استخدام "
        '
        'entegal
        '
        Me.entegal.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.entegal.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.entegal.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.entegal.Image = CType(resources.GetObject("entegal.Image"), System.Drawing.Image)
        Me.entegal.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.entegal.Location = New System.Drawing.Point(10, 33)
        Me.entegal.Name = "entegal"
        Me.entegal.Size = New System.Drawing.Size(75, 49)
        Me.entegal.TabIndex = 4
        Me.entegal.Text = "انتقال"
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.exitToolStripButton, Me.saveToolStripButton, Me.editToolStripButton, Me.deleteToolStripButton, Me.newToolStripButton, Me.ToolStripButton7, Me.ToolStripSeparator2, Me.ToolStripButton12, Me.ToolStripSeparator4})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(626, 25)
        Me.BindingNavigator1.TabIndex = 149
        Me.BindingNavigator1.Text = "BindingNavigator1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'exitToolStripButton
        '
        Me.exitToolStripButton.BackColor = System.Drawing.Color.Transparent
        Me.exitToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.exitToolStripButton.Image = CType(resources.GetObject("exitToolStripButton.Image"), System.Drawing.Image)
        Me.exitToolStripButton.ImageTransparentColor = System.Drawing.SystemColors.Control
        Me.exitToolStripButton.Name = "exitToolStripButton"
        Me.exitToolStripButton.RightToLeftAutoMirrorImage = True
        Me.exitToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.exitToolStripButton.Text = "بازگشت -Esc"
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
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.Column6, Me.Column7, Me.Column9, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column8})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(10, 89)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(607, 503)
        Me.DataGridView1.TabIndex = 180
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn1.HeaderText = "کد پرسنل"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 84
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "نام و نام خانوادگی"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 187
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "نام مرخصی"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.Width = 135
        '
        'Column6
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column6.HeaderText = "روز"
        Me.Column6.MaxInputLength = 3
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 60
        '
        'Column7
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column7.HeaderText = "ساعت"
        Me.Column7.MaxInputLength = 3
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 60
        '
        'Column9
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column9.HeaderText = "دقیقه"
        Me.Column9.MaxInputLength = 2
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 60
        '
        'Column1
        '
        Me.Column1.HeaderText = "code_morakhasi"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "code_khososiat"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "megyas"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "estegrar"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column4.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "entegale_kol"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column5.Visible = False
        '
        'Column8
        '
        Me.Column8.HeaderText = "mande_sabet"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Visible = False
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'D_Frm_Av_Morakhasi_Entegal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(626, 624)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "D_Frm_Av_Morakhasi_Entegal"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                                  انتقا" & _
            "ل مرخصی"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents exitToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents saveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents editToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents deleteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents newToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents entegal As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name_estekhdam As fensaro.TextboxX_chekadAll
    Friend WithEvents code_estekhdam As fensaro.TextboxX_chekadAll
    Friend WithEvents name_salgabl As fensaro.TextboxX_chekadAll
    Friend WithEvents code_sal_gabl As fensaro.TextboxX_chekadAll
    Friend WithEvents search2 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents search1 As fensaro.TextboxX_chekadAll
    Friend WithEvents search3 As fensaro.TextboxX_chekadAll
    Friend WithEvents estegrar As CheckBx.CheckBx
    Friend WithEvents anvae_morakhasi As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
