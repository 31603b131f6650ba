<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Ep_Taviz_Cod_V2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Ep_Taviz_Cod_V2))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem5 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel7 = New DevComponents.DotNetBar.TabControlPanel
        Me.DataGridView6 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupPanel9 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TextboxX_chekadAll44 = New fensaro.TextboxX_chekadAll
        Me.TextboxX_chekadAll45 = New fensaro.TextboxX_chekadAll
        Me.LabelX43 = New DevComponents.DotNetBar.LabelX
        Me.LabelX44 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_chekadAll46 = New fensaro.TextboxX_chekadAll
        Me.LabelX45 = New DevComponents.DotNetBar.LabelX
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.t4 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n4 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t3 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n3 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.t1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.n1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.r2 = New System.Windows.Forms.RadioButton
        Me.r1 = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.r4 = New System.Windows.Forms.RadioButton
        Me.r3 = New System.Windows.Forms.RadioButton
        Me.TabItem7 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem6 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.BindingNavigator2 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TA4 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.TA3 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.TA2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.TA1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX5 = New calriro.chekadTexbox.TextboxX_chekad
        Me.TextBoxX6 = New calriro.chekadTexbox.TextboxX_chekad
        Me.TabItem9 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabItem8 = New DevComponents.DotNetBar.TabItem(Me.components)
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel7.SuspendLayout()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel9.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        CType(Me.BindingNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator2.SuspendLayout()
        Me.GroupPanel4.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.DocumentName = "                                                                              تعویض و  کپی کد حسابها"
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'TabItem3
        '
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "جدول مالیاتی"
        '
        'TabItem2
        '
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "گروه مالیاتی"
        '
        'TabItem5
        '
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.Text = "رسته"
        '
        'TabControlPanel7
        '
        Me.TabControlPanel7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.TabControlPanel7.Controls.Add(Me.DataGridView6)
        Me.TabControlPanel7.Controls.Add(Me.GroupPanel9)
        Me.TabControlPanel7.Controls.Add(Me.TextboxX_chekadAll46)
        Me.TabControlPanel7.Controls.Add(Me.LabelX45)
        Me.TabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel7.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel7.Name = "TabControlPanel7"
        Me.TabControlPanel7.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel7.Size = New System.Drawing.Size(582, 587)
        Me.TabControlPanel7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel7.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel7.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Bottom) _
                    Or DevComponents.DotNetBar.eBorderSide.Right), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel7.Style.GradientAngle = 90
        Me.TabControlPanel7.TabIndex = 2
        '
        'DataGridView6
        '
        Me.DataGridView6.AllowUserToAddRows = False
        Me.DataGridView6.AllowUserToDeleteRows = False
        Me.DataGridView6.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView6.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView6.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView6.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView6.EnableHeadersVisualStyles = False
        Me.DataGridView6.Location = New System.Drawing.Point(80, 0)
        Me.DataGridView6.Name = "DataGridView6"
        Me.DataGridView6.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView6.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView6.RowHeadersVisible = False
        Me.DataGridView6.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView6.Size = New System.Drawing.Size(422, 457)
        Me.DataGridView6.TabIndex = 0
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn13.HeaderText = "کد"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Width = 130
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "نام گروه"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 265
        '
        'GroupPanel9
        '
        Me.GroupPanel9.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel9.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel9.Controls.Add(Me.TextboxX_chekadAll44)
        Me.GroupPanel9.Controls.Add(Me.TextboxX_chekadAll45)
        Me.GroupPanel9.Controls.Add(Me.LabelX43)
        Me.GroupPanel9.Controls.Add(Me.LabelX44)
        Me.GroupPanel9.Location = New System.Drawing.Point(80, 494)
        Me.GroupPanel9.Name = "GroupPanel9"
        Me.GroupPanel9.Size = New System.Drawing.Size(422, 79)
        '
        '
        '
        Me.GroupPanel9.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel9.Style.BackColorGradientAngle = 90
        Me.GroupPanel9.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel9.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel9.Style.BorderBottomWidth = 1
        Me.GroupPanel9.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel9.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel9.Style.BorderLeftWidth = 1
        Me.GroupPanel9.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel9.Style.BorderRightWidth = 1
        Me.GroupPanel9.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel9.Style.BorderTopWidth = 1
        Me.GroupPanel9.Style.CornerDiameter = 4
        Me.GroupPanel9.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel9.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel9.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel9.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel9.TabIndex = 148
        '
        'TextboxX_chekadAll44
        '
        Me.TextboxX_chekadAll44.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_chekadAll44.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll44.Location = New System.Drawing.Point(40, 39)
        Me.TextboxX_chekadAll44.MaxLength = 150
        Me.TextboxX_chekadAll44.Name = "TextboxX_chekadAll44"
        Me.TextboxX_chekadAll44.NoeEjbariAll = Global.fensaro.NoeEjbariAll.Azad
        Me.TextboxX_chekadAll44.Size = New System.Drawing.Size(276, 20)
        Me.TextboxX_chekadAll44.TabIndex = 5
        Me.TextboxX_chekadAll44.TypeAll = Global.fensaro.TypeAll.Normal_Persian
        '
        'TextboxX_chekadAll45
        '
        Me.TextboxX_chekadAll45.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_chekadAll45.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll45.Location = New System.Drawing.Point(249, 13)
        Me.TextboxX_chekadAll45.MaxLength = 6
        Me.TextboxX_chekadAll45.Name = "TextboxX_chekadAll45"
        Me.TextboxX_chekadAll45.NoeEjbariAll = Global.fensaro.NoeEjbariAll.Azad
        Me.TextboxX_chekadAll45.ShortcutsEnabled = False
        Me.TextboxX_chekadAll45.Size = New System.Drawing.Size(67, 20)
        Me.TextboxX_chekadAll45.TabIndex = 4
        Me.TextboxX_chekadAll45.TypeAll = Global.fensaro.TypeAll.Numeric
        '
        'LabelX43
        '
        Me.LabelX43.AutoSize = True
        Me.LabelX43.BackColor = System.Drawing.Color.Transparent
        Me.LabelX43.Location = New System.Drawing.Point(364, 13)
        Me.LabelX43.Name = "LabelX43"
        Me.LabelX43.Size = New System.Drawing.Size(0, 0)
        Me.LabelX43.TabIndex = 3
        '
        'LabelX44
        '
        Me.LabelX44.AutoSize = True
        Me.LabelX44.BackColor = System.Drawing.Color.Transparent
        Me.LabelX44.Location = New System.Drawing.Point(340, 41)
        Me.LabelX44.Name = "LabelX44"
        Me.LabelX44.Size = New System.Drawing.Size(0, 0)
        Me.LabelX44.TabIndex = 2
        '
        'TextboxX_chekadAll46
        '
        Me.TextboxX_chekadAll46.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextboxX_chekadAll46.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll46.Location = New System.Drawing.Point(162, 467)
        Me.TextboxX_chekadAll46.MaxLength = 150
        Me.TextboxX_chekadAll46.Name = "TextboxX_chekadAll46"
        Me.TextboxX_chekadAll46.NoeEjbariAll = Global.fensaro.NoeEjbariAll.Azad
        Me.TextboxX_chekadAll46.Size = New System.Drawing.Size(206, 20)
        Me.TextboxX_chekadAll46.TabIndex = 2
        Me.TextboxX_chekadAll46.TypeAll = Global.fensaro.TypeAll.Normal_Persian
        Me.TextboxX_chekadAll46.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextboxX_chekadAll46.WatermarkText = "نام گروه"
        '
        'LabelX45
        '
        Me.LabelX45.AutoSize = True
        Me.LabelX45.BackColor = System.Drawing.Color.Transparent
        Me.LabelX45.Location = New System.Drawing.Point(383, 468)
        Me.LabelX45.Name = "LabelX45"
        Me.LabelX45.Size = New System.Drawing.Size(0, 0)
        Me.LabelX45.TabIndex = 149
        '
        'TabItem1
        '
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "حالت اول"
        '
        'TabItem4
        '
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "TabItem4"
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
        Me.GroupBox2.Location = New System.Drawing.Point(27, 92)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(327, 307)
        Me.GroupBox2.TabIndex = 46
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "حساب مقصد"
        '
        't14
        '
        Me.t14.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t14.Border.Class = "TextBoxBorder"
        Me.t14.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t14.Location = New System.Drawing.Point(248, 276)
        Me.t14.MaxLength = 6
        Me.t14.Name = "t14"
        Me.t14.Size = New System.Drawing.Size(71, 20)
        Me.t14.TabIndex = 63
        Me.t14.WatermarkText = "انتخاب با F1"
        '
        'n14
        '
        Me.n14.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.n14.Border.Class = "TextBoxBorder"
        Me.n14.Enabled = False
        Me.n14.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n14.Location = New System.Drawing.Point(7, 276)
        Me.n14.MaxLength = 30
        Me.n14.Name = "n14"
        Me.n14.Size = New System.Drawing.Size(242, 20)
        Me.n14.TabIndex = 64
        '
        't12
        '
        Me.t12.BackColor = System.Drawing.Color.White
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
        Me.n8.Border.Class = "TextBoxBorder"
        Me.n8.Enabled = False
        Me.n8.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n8.Location = New System.Drawing.Point(7, 27)
        Me.n8.MaxLength = 30
        Me.n8.Name = "n8"
        Me.n8.Size = New System.Drawing.Size(242, 20)
        Me.n8.TabIndex = 50
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.t4)
        Me.GroupBox3.Controls.Add(Me.n4)
        Me.GroupBox3.Controls.Add(Me.t2)
        Me.GroupBox3.Controls.Add(Me.n2)
        Me.GroupBox3.Controls.Add(Me.t3)
        Me.GroupBox3.Controls.Add(Me.n3)
        Me.GroupBox3.Controls.Add(Me.t1)
        Me.GroupBox3.Controls.Add(Me.n1)
        Me.GroupBox3.Location = New System.Drawing.Point(360, 92)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(327, 307)
        Me.GroupBox3.TabIndex = 47
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "حساب مبدا"
        '
        't4
        '
        Me.t4.BackColor = System.Drawing.Color.White
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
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
        '
        '
        '
        Me.n1.Border.Class = "TextBoxBorder"
        Me.n1.Enabled = False
        Me.n1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.n1.Location = New System.Drawing.Point(7, 27)
        Me.n1.MaxLength = 30
        Me.n1.Name = "n1"
        Me.n1.Size = New System.Drawing.Size(242, 20)
        Me.n1.TabIndex = 36
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Location = New System.Drawing.Point(692, 90)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(125, 309)
        Me.GroupBox4.TabIndex = 48
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "سطح"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 278)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "زیر گروه وابسته"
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
        Me.BindingNavigator1.Size = New System.Drawing.Size(845, 25)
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
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.r2)
        Me.GroupBox6.Controls.Add(Me.r1)
        Me.GroupBox6.Location = New System.Drawing.Point(448, 33)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(369, 57)
        Me.GroupBox6.TabIndex = 79
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "نحوه انتقال حساب"
        '
        'r2
        '
        Me.r2.AutoSize = True
        Me.r2.Location = New System.Drawing.Point(54, 19)
        Me.r2.Name = "r2"
        Me.r2.Size = New System.Drawing.Size(112, 17)
        Me.r2.TabIndex = 1
        Me.r2.TabStop = True
        Me.r2.Text = "زیر مجموعه حساب"
        Me.r2.UseVisualStyleBackColor = True
        '
        'r1
        '
        Me.r1.AutoSize = True
        Me.r1.Location = New System.Drawing.Point(256, 20)
        Me.r1.Name = "r1"
        Me.r1.Size = New System.Drawing.Size(59, 17)
        Me.r1.TabIndex = 0
        Me.r1.TabStop = True
        Me.r1.Text = "حساب "
        Me.r1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.r4)
        Me.GroupBox5.Controls.Add(Me.r3)
        Me.GroupBox5.Location = New System.Drawing.Point(27, 33)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(415, 57)
        Me.GroupBox5.TabIndex = 80
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "نحوه جایگزین حسابهای موجود در مقصد"
        '
        'r4
        '
        Me.r4.AutoSize = True
        Me.r4.Location = New System.Drawing.Point(5, 25)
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
        Me.r3.Location = New System.Drawing.Point(219, 25)
        Me.r3.Name = "r3"
        Me.r3.Size = New System.Drawing.Size(190, 17)
        Me.r3.TabIndex = 0
        Me.r3.TabStop = True
        Me.r3.Text = "به ادامه حسابهای موجود انتقال گردد"
        Me.r3.UseVisualStyleBackColor = True
        '
        'TabItem7
        '
        Me.TabItem7.Name = "TabItem7"
        Me.TabItem7.Text = "زیر گروه حساب وابسته"
        '
        'TabItem6
        '
        Me.TabItem6.Name = "TabItem6"
        Me.TabItem6.Text = "گروه حساب وابسته"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.GroupBox5)
        Me.PanelEx1.Controls.Add(Me.GroupBox6)
        Me.PanelEx1.Controls.Add(Me.ButtonX1)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.GroupBox4)
        Me.PanelEx1.Controls.Add(Me.GroupBox3)
        Me.PanelEx1.Controls.Add(Me.GroupBox2)
        Me.PanelEx1.Controls.Add(Me.Button1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(845, 472)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 3
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX1.Image = CType(resources.GetObject("ButtonX1.Image"), System.Drawing.Image)
        Me.ButtonX1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX1.Location = New System.Drawing.Point(27, 405)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(327, 34)
        Me.ButtonX1.TabIndex = 77
        Me.ButtonX1.Text = "شروع  عملیات     "
        '
        'TabControl1
        '
        Me.TabControl1.BackColor = System.Drawing.Color.Transparent
        Me.TabControl1.CanReorderTabs = True
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(847, 500)
        Me.TabControl1.TabIndex = 4
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.MultilineWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TabItem8)
        Me.TabControl1.Tabs.Add(Me.TabItem9)
        Me.TabControl1.Text = "TabControl1"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.BindingNavigator2)
        Me.TabControlPanel2.Controls.Add(Me.GroupPanel4)
        Me.TabControlPanel2.Controls.Add(Me.LabelX3)
        Me.TabControlPanel2.Controls.Add(Me.TextBoxX5)
        Me.TabControlPanel2.Controls.Add(Me.TextBoxX6)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(847, 474)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Bottom) _
                    Or DevComponents.DotNetBar.eBorderSide.Right), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.TabItem9
        '
        'BindingNavigator2
        '
        Me.BindingNavigator2.AddNewItem = Nothing
        Me.BindingNavigator2.CountItem = Nothing
        Me.BindingNavigator2.DeleteItem = Nothing
        Me.BindingNavigator2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripSeparator2, Me.ToolStripButton4, Me.ToolStripSeparator3})
        Me.BindingNavigator2.Location = New System.Drawing.Point(1, 1)
        Me.BindingNavigator2.MoveFirstItem = Nothing
        Me.BindingNavigator2.MoveLastItem = Nothing
        Me.BindingNavigator2.MoveNextItem = Nothing
        Me.BindingNavigator2.MovePreviousItem = Nothing
        Me.BindingNavigator2.Name = "BindingNavigator2"
        Me.BindingNavigator2.PositionItem = Nothing
        Me.BindingNavigator2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator2.Size = New System.Drawing.Size(845, 25)
        Me.BindingNavigator2.TabIndex = 67
        Me.BindingNavigator2.Text = "BindingNavigator2"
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
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "&جدید - F2"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "راهنما"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'GroupPanel4
        '
        Me.GroupPanel4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.TA4)
        Me.GroupPanel4.Controls.Add(Me.LabelX1)
        Me.GroupPanel4.Controls.Add(Me.TA3)
        Me.GroupPanel4.Controls.Add(Me.TA2)
        Me.GroupPanel4.Controls.Add(Me.LabelX13)
        Me.GroupPanel4.Controls.Add(Me.TA1)
        Me.GroupPanel4.Controls.Add(Me.ButtonX3)
        Me.GroupPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel4.Location = New System.Drawing.Point(1, 1)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(845, 472)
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
        Me.GroupPanel4.TabIndex = 66
        '
        'TA4
        '
        Me.TA4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TA4.Border.Class = "TextBoxBorder"
        Me.TA4.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TA4.Location = New System.Drawing.Point(114, 108)
        Me.TA4.MaxLength = 3
        Me.TA4.Name = "TA4"
        Me.TA4.ReadOnly = True
        Me.TA4.Size = New System.Drawing.Size(409, 20)
        Me.TA4.TabIndex = 292
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX1.Location = New System.Drawing.Point(692, 109)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(45, 15)
        Me.LabelX1.TabIndex = 291
        Me.LabelX1.Text = "به حساب"
        '
        'TA3
        '
        Me.TA3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TA3.Border.Class = "TextBoxBorder"
        Me.TA3.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TA3.Location = New System.Drawing.Point(520, 108)
        Me.TA3.MaxLength = 3
        Me.TA3.Name = "TA3"
        Me.TA3.ReadOnly = True
        Me.TA3.Size = New System.Drawing.Size(155, 20)
        Me.TA3.TabIndex = 290
        Me.TA3.WatermarkText = "انتخاب با F1"
        '
        'TA2
        '
        Me.TA2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TA2.Border.Class = "TextBoxBorder"
        Me.TA2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TA2.Location = New System.Drawing.Point(114, 82)
        Me.TA2.MaxLength = 3
        Me.TA2.Name = "TA2"
        Me.TA2.ReadOnly = True
        Me.TA2.Size = New System.Drawing.Size(409, 20)
        Me.TA2.TabIndex = 289
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX13.Location = New System.Drawing.Point(692, 83)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(42, 15)
        Me.LabelX13.TabIndex = 288
        Me.LabelX13.Text = "حساب از"
        '
        'TA1
        '
        Me.TA1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TA1.Border.Class = "TextBoxBorder"
        Me.TA1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TA1.Location = New System.Drawing.Point(520, 82)
        Me.TA1.MaxLength = 3
        Me.TA1.Name = "TA1"
        Me.TA1.ReadOnly = True
        Me.TA1.Size = New System.Drawing.Size(155, 20)
        Me.TA1.TabIndex = 287
        Me.TA1.WatermarkText = "انتخاب با F1"
        '
        'ButtonX3
        '
        Me.ButtonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX3.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX3.Image = CType(resources.GetObject("ButtonX3.Image"), System.Drawing.Image)
        Me.ButtonX3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX3.Location = New System.Drawing.Point(3, 402)
        Me.ButtonX3.Name = "ButtonX3"
        Me.ButtonX3.Size = New System.Drawing.Size(327, 43)
        Me.ButtonX3.TabIndex = 286
        Me.ButtonX3.Text = "انتقال"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.Location = New System.Drawing.Point(479, 465)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(47, 15)
        Me.LabelX3.TabIndex = 28
        Me.LabelX3.Text = "جستجو  :"
        '
        'TextBoxX5
        '
        Me.TextBoxX5.Border.Class = "TextBoxBorder"
        Me.TextBoxX5.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxX5.Location = New System.Drawing.Point(4, 464)
        Me.TextBoxX5.Name = "TextBoxX5"
        Me.TextBoxX5.Size = New System.Drawing.Size(344, 20)
        Me.TextBoxX5.TabIndex = 30
        Me.TextBoxX5.type = calriro.chekadTexbox.type.Normal
        '
        'TextBoxX6
        '
        Me.TextBoxX6.Border.Class = "TextBoxBorder"
        Me.TextBoxX6.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxX6.Location = New System.Drawing.Point(349, 464)
        Me.TextBoxX6.Name = "TextBoxX6"
        Me.TextBoxX6.Size = New System.Drawing.Size(124, 20)
        Me.TextBoxX6.TabIndex = 29
        Me.TextBoxX6.type = calriro.chekadTexbox.type.Normal
        '
        'TabItem9
        '
        Me.TabItem9.AttachedControl = Me.TabControlPanel2
        Me.TabItem9.Name = "TabItem9"
        Me.TabItem9.Text = "حالت دوم"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.PanelEx1)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(847, 474)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Bottom) _
                    Or DevComponents.DotNetBar.eBorderSide.Right), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TabItem8
        '
        'TabItem8
        '
        Me.TabItem8.AttachedControl = Me.TabControlPanel1
        Me.TabItem8.Name = "TabItem8"
        Me.TabItem8.Text = "حالت اول"
        '
        'Form_Ep_Taviz_Cod_V2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(847, 500)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Ep_Taviz_Cod_V2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تعویض و  کپی کد حسابها"
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel7.ResumeLayout(False)
        Me.TabControlPanel7.PerformLayout()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel9.ResumeLayout(False)
        Me.GroupPanel9.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        Me.TabControlPanel2.PerformLayout()
        CType(Me.BindingNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator2.ResumeLayout(False)
        Me.BindingNavigator2.PerformLayout()
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel4.PerformLayout()
        Me.TabControlPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TextboxX_chekadAll44 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll45 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll46 As fensaro.TextboxX_chekadAll
    Friend WithEvents n9 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents n10 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TabItem7 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem6 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents BindingNavigator2 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TA4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TA2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX5 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents TextBoxX6 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents TabItem9 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem8 As DevComponents.DotNetBar.TabItem
    Private DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
End Class
