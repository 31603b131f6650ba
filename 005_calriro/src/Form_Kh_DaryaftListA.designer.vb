<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Kh_DaryaftListA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Kh_DaryaftListA))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_fensaro2 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TextboxX_fensaro1 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.t2 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.t1 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.t12 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.t11 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t10 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.t9 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.GridEX1 = New Janus.Windows.GridEX.GridEX
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.چاپمستقیمباسربرکToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.چاپمستقیمبدونسربرگToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.چاپقراردادباجریمهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.چاپقراردادبدونجریمهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.چاپقراردادباجریمهفرمت2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.چاپقراردادبدونجریمهفرمت2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Silver
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.LabelX28)
        Me.PanelEx1.Controls.Add(Me.TextboxX_fensaro2)
        Me.PanelEx1.Controls.Add(Me.GroupPanel1)
        Me.PanelEx1.Controls.Add(Me.LabelX29)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1001, 665)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'LabelX28
        '
        Me.LabelX28.AutoSize = True
        Me.LabelX28.BackColor = System.Drawing.Color.Transparent
        Me.LabelX28.Location = New System.Drawing.Point(625, 6)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(117, 15)
        Me.LabelX28.TabIndex = 304
        Me.LabelX28.Text = "روز از تاریخ های واریز شده"
        Me.LabelX28.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'TextboxX_fensaro2
        '
        '
        '
        '
        Me.TextboxX_fensaro2.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro2.Location = New System.Drawing.Point(752, 4)
        Me.TextboxX_fensaro2.MaxLength = 5
        Me.TextboxX_fensaro2.Name = "TextboxX_fensaro2"
        Me.TextboxX_fensaro2.Size = New System.Drawing.Size(38, 20)
        Me.TextboxX_fensaro2.TabIndex = 303
        Me.TextboxX_fensaro2.type = calriro.fensaroTexbox.type.Numeric
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.TextboxX_fensaro1)
        Me.GroupPanel1.Controls.Add(Me.LabelX12)
        Me.GroupPanel1.Controls.Add(Me.t2)
        Me.GroupPanel1.Controls.Add(Me.LabelX9)
        Me.GroupPanel1.Controls.Add(Me.t1)
        Me.GroupPanel1.Controls.Add(Me.LabelX1)
        Me.GroupPanel1.Controls.Add(Me.t12)
        Me.GroupPanel1.Controls.Add(Me.LabelX13)
        Me.GroupPanel1.Controls.Add(Me.t11)
        Me.GroupPanel1.Controls.Add(Me.t10)
        Me.GroupPanel1.Controls.Add(Me.LabelX14)
        Me.GroupPanel1.Controls.Add(Me.t9)
        Me.GroupPanel1.Controls.Add(Me.GridEX1)
        Me.GroupPanel1.Controls.Add(Me.TextBox1)
        Me.GroupPanel1.Controls.Add(Me.Label1)
        Me.GroupPanel1.Location = New System.Drawing.Point(5, 28)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(995, 639)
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
        Me.GroupPanel1.TabIndex = 252
        '
        'TextboxX_fensaro1
        '
        '
        '
        '
        Me.TextboxX_fensaro1.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro1.Location = New System.Drawing.Point(378, 1)
        Me.TextboxX_fensaro1.MaxLength = 50
        Me.TextboxX_fensaro1.Name = "TextboxX_fensaro1"
        Me.TextboxX_fensaro1.Size = New System.Drawing.Size(104, 20)
        Me.TextboxX_fensaro1.TabIndex = 292
        Me.TextboxX_fensaro1.type = calriro.fensaroTexbox.type.Numeric
        Me.TextboxX_fensaro1.Visible = False
        Me.TextboxX_fensaro1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.Location = New System.Drawing.Point(490, 5)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(54, 15)
        Me.LabelX12.TabIndex = 291
        Me.LabelX12.Text = "شماره گروه"
        Me.LabelX12.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelX12.Visible = False
        '
        't2
        '
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Location = New System.Drawing.Point(73, 3)
        Me.t2.MaxLength = 10
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(98, 20)
        Me.t2.TabIndex = 290
        Me.t2.type = calriro.fensaroTexbox.type.shamsi_date
        Me.t2.Visible = False
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.Location = New System.Drawing.Point(177, 6)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(9, 15)
        Me.LabelX9.TabIndex = 289
        Me.LabelX9.Text = "تا"
        Me.LabelX9.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelX9.Visible = False
        '
        't1
        '
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Location = New System.Drawing.Point(209, 3)
        Me.t1.MaxLength = 10
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(95, 20)
        Me.t1.TabIndex = 288
        Me.t1.type = calriro.fensaroTexbox.type.shamsi_date
        Me.t1.Visible = False
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(310, 4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(39, 15)
        Me.LabelX1.TabIndex = 287
        Me.LabelX1.Text = "تاریخ از "
        Me.LabelX1.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelX1.Visible = False
        '
        't12
        '
        Me.t12.BackColor = System.Drawing.Color.White
        Me.t12.Border.Class = "TextBoxBorder"
        Me.t12.Enabled = False
        Me.t12.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t12.Location = New System.Drawing.Point(106, 81)
        Me.t12.MaxLength = 100
        Me.t12.Name = "t12"
        Me.t12.Size = New System.Drawing.Size(206, 20)
        Me.t12.TabIndex = 286
        Me.t12.Visible = False
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.Location = New System.Drawing.Point(405, 82)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(34, 15)
        Me.LabelX13.TabIndex = 285
        Me.LabelX13.Text = "وابسته"
        Me.LabelX13.Visible = False
        '
        't11
        '
        Me.t11.BackColor = System.Drawing.Color.White
        Me.t11.Border.Class = "TextBoxBorder"
        Me.t11.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t11.Location = New System.Drawing.Point(309, 81)
        Me.t11.MaxLength = 9
        Me.t11.Name = "t11"
        Me.t11.ReadOnly = True
        Me.t11.Size = New System.Drawing.Size(91, 20)
        Me.t11.TabIndex = 284
        Me.t11.Visible = False
        Me.t11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t11.WatermarkText = "انتخاب با F1"
        '
        't10
        '
        Me.t10.BackColor = System.Drawing.Color.White
        Me.t10.Border.Class = "TextBoxBorder"
        Me.t10.Enabled = False
        Me.t10.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t10.Location = New System.Drawing.Point(555, 3)
        Me.t10.MaxLength = 100
        Me.t10.Name = "t10"
        Me.t10.Size = New System.Drawing.Size(206, 20)
        Me.t10.TabIndex = 283
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.Location = New System.Drawing.Point(855, 5)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(61, 15)
        Me.LabelX14.TabIndex = 282
        Me.LabelX14.Text = "پرداخت کننده"
        '
        't9
        '
        Me.t9.BackColor = System.Drawing.Color.White
        Me.t9.Border.Class = "TextBoxBorder"
        Me.t9.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t9.Location = New System.Drawing.Point(758, 3)
        Me.t9.MaxLength = 12
        Me.t9.Name = "t9"
        Me.t9.ReadOnly = True
        Me.t9.Size = New System.Drawing.Size(91, 20)
        Me.t9.TabIndex = 281
        Me.t9.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t9.WatermarkText = "انتخاب با F1"
        '
        'GridEX1
        '
        Me.GridEX1.AlternatingColors = True
        Me.GridEX1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GridEX1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX1.CellSelectionMode = Janus.Windows.GridEX.CellSelectionMode.EntireRow
        Me.GridEX1.DefaultFilterRowComparison = Janus.Windows.GridEX.FilterConditionOperator.Contains
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("GridEX1_DesignTimeLayout.LayoutString")
        Me.GridEX1.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.GridEX1.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEX1.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.GridEX1.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhileTyping
        Me.GridEX1.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.GridEX1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX1.GroupByBoxVisible = False
        Me.GridEX1.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.GridEX1.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX1.Location = New System.Drawing.Point(5, 25)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX1.RowHeaderContent = Janus.Windows.GridEX.RowHeaderContent.SelectorAndMarker
        Me.GridEX1.RowHeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.GridEX1.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridEX1.ScrollBarWidth = 17
        Me.GridEX1.Size = New System.Drawing.Size(979, 602)
        Me.GridEX1.TabIndex = 280
        Me.GridEX1.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridEX1.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
        Me.GridEX1.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(28, 537)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(115, 20)
        Me.TextBox1.TabIndex = 279
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(149, 540)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 278
        Me.Label1.Text = "تعداد"
        '
        'LabelX29
        '
        Me.LabelX29.AutoSize = True
        Me.LabelX29.BackColor = System.Drawing.Color.Transparent
        Me.LabelX29.Location = New System.Drawing.Point(796, 6)
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.Size = New System.Drawing.Size(52, 15)
        Me.LabelX29.TabIndex = 302
        Me.LabelX29.Text = "صرف نظر از"
        Me.LabelX29.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripButton1, Me.ToolStripButton9, Me.PrintToolStripButton, Me.ToolStripSplitButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator2, Me.ToolStripButton12, Me.ToolStripSeparator4})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(1001, 25)
        Me.BindingNavigator1.TabIndex = 205
        Me.BindingNavigator1.Tag = "              "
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
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "بارگذاری"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "& چاپ - F7"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.چاپمستقیمباسربرکToolStripMenuItem, Me.چاپمستقیمبدونسربرگToolStripMenuItem, Me.چاپقراردادباجریمهToolStripMenuItem, Me.چاپقراردادبدونجریمهToolStripMenuItem, Me.چاپقراردادباجریمهفرمت2ToolStripMenuItem, Me.چاپقراردادبدونجریمهفرمت2ToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton1.Text = "ToolStripSplitButton1"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(210, 22)
        Me.ToolStripMenuItem12.Text = "چاپ فرمت2 با سربرگ"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(210, 22)
        Me.ToolStripMenuItem13.Text = "چاپ فرمت2 بدون سربرگ"
        '
        'چاپمستقیمباسربرکToolStripMenuItem
        '
        Me.چاپمستقیمباسربرکToolStripMenuItem.Name = "چاپمستقیمباسربرکToolStripMenuItem"
        Me.چاپمستقیمباسربرکToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.چاپمستقیمباسربرکToolStripMenuItem.Text = "چاپ مستقیم با سربرک"
        '
        'چاپمستقیمبدونسربرگToolStripMenuItem
        '
        Me.چاپمستقیمبدونسربرگToolStripMenuItem.Name = "چاپمستقیمبدونسربرگToolStripMenuItem"
        Me.چاپمستقیمبدونسربرگToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.چاپمستقیمبدونسربرگToolStripMenuItem.Text = "چاپ مستقیم بدون سربرگ"
        '
        'چاپقراردادباجریمهToolStripMenuItem
        '
        Me.چاپقراردادباجریمهToolStripMenuItem.Name = "چاپقراردادباجریمهToolStripMenuItem"
        Me.چاپقراردادباجریمهToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.چاپقراردادباجریمهToolStripMenuItem.Text = "چاپ قرارداد با جریمه"
        '
        'چاپقراردادبدونجریمهToolStripMenuItem
        '
        Me.چاپقراردادبدونجریمهToolStripMenuItem.Name = "چاپقراردادبدونجریمهToolStripMenuItem"
        Me.چاپقراردادبدونجریمهToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.چاپقراردادبدونجریمهToolStripMenuItem.Text = "چاپ قرارداد بدون جریمه"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "حذف فیلتر"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ارسال به اکسل فرمت1"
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
        'چاپقراردادباجریمهفرمت2ToolStripMenuItem
        '
        Me.چاپقراردادباجریمهفرمت2ToolStripMenuItem.Name = "چاپقراردادباجریمهفرمت2ToolStripMenuItem"
        Me.چاپقراردادباجریمهفرمت2ToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.چاپقراردادباجریمهفرمت2ToolStripMenuItem.Text = "چاپ قرارداد با جریمه فرمت2"
        '
        'چاپقراردادبدونجریمهفرمت2ToolStripMenuItem
        '
        Me.چاپقراردادبدونجریمهفرمت2ToolStripMenuItem.Name = "چاپقراردادبدونجریمهفرمت2ToolStripMenuItem"
        Me.چاپقراردادبدونجریمهفرمت2ToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.چاپقراردادبدونجریمهفرمت2ToolStripMenuItem.Text = "چاپ قرارداد بدون جریمه فرمت2"
        '
        'Form_Kh_DaryaftListA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1001, 665)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1009, 699)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1009, 699)
        Me.Name = "Form_Kh_DaryaftList"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                                                                                                    لیست دریافت"
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private components As System.ComponentModel.IContainer
End Class
