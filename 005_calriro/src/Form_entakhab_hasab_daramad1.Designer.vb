<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_entakhab_hasab_daramad1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_entakhab_hasab_daramad1))
        OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        DataGridView1 = New System.Windows.Forms.DataGridView()
        Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn62 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn63 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridView2 = New System.Windows.Forms.DataGridView()
        DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        LabelX4 = New DevComponents.DotNetBar.LabelX()
        c1 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        ComboItem3 = New DevComponents.Editors.ComboItem()
        ComboItem4 = New DevComponents.Editors.ComboItem()
        t2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        LabelX5 = New DevComponents.DotNetBar.LabelX()
        t1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        CheckBox1 = New System.Windows.Forms.CheckBox()
        TextBoxX1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        TextBoxX2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        LabelX3 = New DevComponents.DotNetBar.LabelX()
        LabelX1 = New DevComponents.DotNetBar.LabelX()
        LabelX2 = New DevComponents.DotNetBar.LabelX()
        ComboBoxEx1 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        ComboItem1 = New DevComponents.Editors.ComboItem()
        ComboItem2 = New DevComponents.Editors.ComboItem()
        BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        TextBox2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        LabelX10 = New DevComponents.DotNetBar.LabelX()
        TextBox1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        CType(OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        PanelEx1.SuspendLayout()
        CType(DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        BindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        OfficeFormAdorner1.Form = Me
        OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'PanelEx1
        '
        PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        PanelEx1.Controls.Add(DataGridView1)
        PanelEx1.Controls.Add(DataGridView2)
        PanelEx1.Controls.Add(LabelX4)
        PanelEx1.Controls.Add(c1)
        PanelEx1.Controls.Add(t2)
        PanelEx1.Controls.Add(LabelX5)
        PanelEx1.Controls.Add(t1)
        PanelEx1.Controls.Add(CheckBox1)
        PanelEx1.Controls.Add(TextBoxX1)
        PanelEx1.Controls.Add(TextBoxX2)
        PanelEx1.Controls.Add(LabelX3)
        PanelEx1.Controls.Add(LabelX1)
        PanelEx1.Controls.Add(LabelX2)
        PanelEx1.Controls.Add(ComboBoxEx1)
        PanelEx1.Controls.Add(BindingNavigator1)
        PanelEx1.Controls.Add(TextBox2)
        PanelEx1.Controls.Add(LabelX10)
        PanelEx1.Controls.Add(TextBox1)
        PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        PanelEx1.Location = New System.Drawing.Point(0, 0)
        PanelEx1.Name = "PanelEx1"
        PanelEx1.Size = New System.Drawing.Size(962, 680)
        PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        PanelEx1.Style.GradientAngle = 90
        PanelEx1.TabIndex = 2
        '
        'DataGridView1
        '
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font(modPublic.FrmFont, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Column10, DataGridViewTextBoxColumn62, DataGridViewTextBoxColumn63, Column7, Column8, Column5, Column6, Column1, Column2, Column3, Column4, Column9})
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle45.Font = New System.Drawing.Font(modPublic.FrmFont, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridView1.DefaultCellStyle = DataGridViewCellStyle45
        DataGridView1.EnableHeadersVisualStyles = False
        DataGridView1.GridColor = System.Drawing.SystemColors.AppWorkspace
        DataGridView1.Location = New System.Drawing.Point(6, 55)
        DataGridView1.Name = "DataGridView1"
        DataGridView1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle46.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle46.Font = New System.Drawing.Font(modPublic.FrmFont, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle46
        DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle47.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle47.Padding = New System.Windows.Forms.Padding(1)
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle47
        DataGridView1.ShowCellToolTips = False
        DataGridView1.Size = New System.Drawing.Size(951, 311)
        DataGridView1.TabIndex = 46
        '
        'Column10
        '
        DataGridViewCellStyle48.Format = "N0"
        DataGridViewCellStyle48.NullValue = Nothing
        Column10.DefaultCellStyle = DataGridViewCellStyle48
        Column10.HeaderText = "مبلغ"
        Column10.MaxInputLength = 12
        Column10.Name = "Column10"
        Column10.Width = 120
        '
        'DataGridViewTextBoxColumn62
        '
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle49.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewTextBoxColumn62.DefaultCellStyle = DataGridViewCellStyle49
        DataGridViewTextBoxColumn62.HeaderText = "کد حساب"
        DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
        DataGridViewTextBoxColumn62.ReadOnly = True
        '
        'DataGridViewTextBoxColumn63
        '
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewTextBoxColumn63.DefaultCellStyle = DataGridViewCellStyle50
        DataGridViewTextBoxColumn63.HeaderText = "نام حساب"
        DataGridViewTextBoxColumn63.Name = "DataGridViewTextBoxColumn63"
        DataGridViewTextBoxColumn63.ReadOnly = True
        DataGridViewTextBoxColumn63.Width = 230
        '
        'Column7
        '
        Column7.HeaderText = "کدمعین"
        Column7.Name = "Column7"
        Column7.ReadOnly = True
        Column7.Width = 50
        '
        'Column8
        '
        Column8.HeaderText = "نام معین"
        Column8.Name = "Column8"
        Column8.ReadOnly = True
        Column8.Width = 195
        '
        'Column5
        '
        Column5.HeaderText = "کدکل"
        Column5.Name = "Column5"
        Column5.ReadOnly = True
        Column5.Width = 50
        '
        'Column6
        '
        Column6.HeaderText = "نام کل"
        Column6.Name = "Column6"
        Column6.ReadOnly = True
        Column6.Width = 180
        '
        'Column1
        '
        Column1.HeaderText = "code_g"
        Column1.Name = "Column1"
        Column1.Visible = False
        '
        'Column2
        '
        Column2.HeaderText = "code_k"
        Column2.Name = "Column2"
        Column2.Visible = False
        '
        'Column3
        '
        Column3.HeaderText = "code_m"
        Column3.Name = "Column3"
        Column3.Visible = False
        '
        'Column4
        '
        Column4.HeaderText = "code_t"
        Column4.Name = "Column4"
        Column4.Visible = False
        '
        'Column9
        '
        Column9.HeaderText = "code_t2"
        Column9.Name = "Column9"
        Column9.Visible = False
        '
        'DataGridView2
        '
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.AllowUserToDeleteRows = False
        DataGridView2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle51.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle51.Font = New System.Drawing.Font(modPublic.FrmFont, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle51.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle51
        DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewTextBoxColumn1, DataGridViewTextBoxColumn2, DataGridViewTextBoxColumn3, DataGridViewTextBoxColumn4, DataGridViewTextBoxColumn5})
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle52.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle52.Font = New System.Drawing.Font(modPublic.FrmFont, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle52.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridView2.DefaultCellStyle = DataGridViewCellStyle52
        DataGridView2.EnableHeadersVisualStyles = False
        DataGridView2.GridColor = System.Drawing.SystemColors.AppWorkspace
        DataGridView2.Location = New System.Drawing.Point(6, 400)
        DataGridView2.Name = "DataGridView2"
        DataGridView2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle53.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle53.Font = New System.Drawing.Font(modPublic.FrmFont, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle53.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle53.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle53.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle53
        DataGridView2.RowHeadersVisible = False
        DataGridViewCellStyle54.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle54.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle54.Padding = New System.Windows.Forms.Padding(1)
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle54.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridView2.RowsDefaultCellStyle = DataGridViewCellStyle54
        DataGridView2.ShowCellToolTips = False
        DataGridView2.Size = New System.Drawing.Size(951, 249)
        DataGridView2.TabIndex = 77
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle55.Format = "N0"
        DataGridViewCellStyle55.NullValue = Nothing
        DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle55
        DataGridViewTextBoxColumn1.HeaderText = "مبلغ"
        DataGridViewTextBoxColumn1.MaxInputLength = 12
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.Width = 120
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle56.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle56
        DataGridViewTextBoxColumn2.HeaderText = "کد زیر گروه"
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle57.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle57.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle57
        DataGridViewTextBoxColumn3.HeaderText = "نام زیر گروه"
        DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        DataGridViewTextBoxColumn3.ReadOnly = True
        DataGridViewTextBoxColumn3.Width = 330
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewTextBoxColumn4.HeaderText = "کدگروه"
        DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        DataGridViewTextBoxColumn4.ReadOnly = True
        DataGridViewTextBoxColumn4.Width = 50
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewTextBoxColumn5.HeaderText = "نام گروه"
        DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        DataGridViewTextBoxColumn5.ReadOnly = True
        DataGridViewTextBoxColumn5.Width = 330
        '
        'LabelX4
        '
        LabelX4.AutoSize = True
        LabelX4.BackColor = System.Drawing.Color.Transparent
        LabelX4.Location = New System.Drawing.Point(643, 376)
        LabelX4.Name = "LabelX4"
        LabelX4.Size = New System.Drawing.Size(108, 16)
        LabelX4.TabIndex = 76
        LabelX4.Text = "جستجو حساب وابسته"
        LabelX4.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'c1
        '
        c1.DisplayMember = "Text"
        c1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        c1.FormattingEnabled = True
        c1.ItemHeight = 15
        c1.Items.AddRange(New Object() {ComboItem3, ComboItem4})
        c1.Location = New System.Drawing.Point(541, 374)
        c1.Name = "c1"
        c1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        c1.Size = New System.Drawing.Size(96, 21)
        c1.TabIndex = 75
        '
        'ComboItem3
        '
        ComboItem3.Text = "زیرگروه"
        ComboItem3.TextAlignment = System.Drawing.StringAlignment.Far
        ComboItem3.TextLineAlignment = System.Drawing.StringAlignment.Far
        '
        'ComboItem4
        '
        ComboItem4.Text = "گروه"
        ComboItem4.TextAlignment = System.Drawing.StringAlignment.Far
        ComboItem4.TextLineAlignment = System.Drawing.StringAlignment.Far
        '
        't2
        '
        t2.Border.Class = "TextBoxBorder"
        t2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        t2.Location = New System.Drawing.Point(236, 374)
        t2.MaxLength = 50
        t2.Name = "t2"
        t2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        t2.Size = New System.Drawing.Size(201, 21)
        t2.TabIndex = 74
        t2.WatermarkText = "نام حساب"
        '
        'LabelX5
        '
        LabelX5.BackColor = System.Drawing.Color.Transparent
        LabelX5.Image = CType(resources.GetObject("LabelX5.Image"), System.Drawing.Image)
        LabelX5.Location = New System.Drawing.Point(211, 374)
        LabelX5.Name = "LabelX5"
        LabelX5.Size = New System.Drawing.Size(22, 20)
        LabelX5.TabIndex = 72
        '
        't1
        '
        t1.Border.Class = "TextBoxBorder"
        t1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        t1.Location = New System.Drawing.Point(436, 374)
        t1.MaxLength = 12
        t1.Name = "t1"
        t1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        t1.Size = New System.Drawing.Size(99, 21)
        t1.TabIndex = 73
        t1.WatermarkText = "کد حساب"
        '
        'CheckBox1
        '
        CheckBox1.AutoSize = True
        CheckBox1.Location = New System.Drawing.Point(909, 31)
        CheckBox1.Name = "CheckBox1"
        CheckBox1.Size = New System.Drawing.Size(50, 17)
        CheckBox1.TabIndex = 71
        CheckBox1.Text = "درآمد"
        CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBoxX1
        '
        TextBoxX1.BackColor = System.Drawing.Color.White
        TextBoxX1.Border.Class = "TextBoxBorder"
        TextBoxX1.Enabled = False
        TextBoxX1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBoxX1.Location = New System.Drawing.Point(197, 30)
        TextBoxX1.MaxLength = 100
        TextBoxX1.Name = "TextBoxX1"
        TextBoxX1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        TextBoxX1.Size = New System.Drawing.Size(121, 21)
        TextBoxX1.TabIndex = 70
        '
        'TextBoxX2
        '
        TextBoxX2.BackColor = System.Drawing.Color.White
        TextBoxX2.Border.Class = "TextBoxBorder"
        TextBoxX2.Enabled = False
        TextBoxX2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBoxX2.Location = New System.Drawing.Point(12, 30)
        TextBoxX2.MaxLength = 100
        TextBoxX2.Name = "TextBoxX2"
        TextBoxX2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        TextBoxX2.Size = New System.Drawing.Size(124, 21)
        TextBoxX2.TabIndex = 69
        '
        'LabelX3
        '
        LabelX3.AutoSize = True
        LabelX3.BackColor = System.Drawing.Color.Transparent
        LabelX3.Location = New System.Drawing.Point(142, 33)
        LabelX3.Name = "LabelX3"
        LabelX3.Size = New System.Drawing.Size(49, 16)
        LabelX3.TabIndex = 52
        LabelX3.Text = "مبلغ مانده"
        LabelX3.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'LabelX1
        '
        LabelX1.AutoSize = True
        LabelX1.BackColor = System.Drawing.Color.Transparent
        LabelX1.Location = New System.Drawing.Point(324, 32)
        LabelX1.Name = "LabelX1"
        LabelX1.Size = New System.Drawing.Size(46, 16)
        LabelX1.TabIndex = 50
        LabelX1.Text = "جمع مبلغ"
        LabelX1.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'LabelX2
        '
        LabelX2.AutoSize = True
        LabelX2.BackColor = System.Drawing.Color.Transparent
        LabelX2.Location = New System.Drawing.Point(819, 32)
        LabelX2.Name = "LabelX2"
        LabelX2.Size = New System.Drawing.Size(72, 16)
        LabelX2.TabIndex = 48
        LabelX2.Text = "جستجو حساب"
        LabelX2.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'ComboBoxEx1
        '
        ComboBoxEx1.DisplayMember = "Text"
        ComboBoxEx1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        ComboBoxEx1.FormattingEnabled = True
        ComboBoxEx1.ItemHeight = 15
        ComboBoxEx1.Items.AddRange(New Object() {ComboItem1, ComboItem2})
        ComboBoxEx1.Location = New System.Drawing.Point(717, 30)
        ComboBoxEx1.Name = "ComboBoxEx1"
        ComboBoxEx1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        ComboBoxEx1.Size = New System.Drawing.Size(96, 21)
        ComboBoxEx1.TabIndex = 47
        '
        'ComboItem1
        '
        ComboItem1.Text = "حساب"
        ComboItem1.TextAlignment = System.Drawing.StringAlignment.Far
        ComboItem1.TextLineAlignment = System.Drawing.StringAlignment.Far
        '
        'ComboItem2
        '
        ComboItem2.Text = "کل"
        ComboItem2.TextAlignment = System.Drawing.StringAlignment.Far
        ComboItem2.TextLineAlignment = System.Drawing.StringAlignment.Far
        '
        'BindingNavigator1
        '
        BindingNavigator1.AddNewItem = Nothing
        BindingNavigator1.CountItem = Nothing
        BindingNavigator1.DeleteItem = Nothing
        BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {BindingNavigatorSeparator, ToolStripButton2, ToolStripButton1, NewToolStripButton, ToolStripButton3, BindingNavigatorSeparator1, HelpToolStripButton, toolStripSeparator})
        BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        BindingNavigator1.MoveFirstItem = Nothing
        BindingNavigator1.MoveLastItem = Nothing
        BindingNavigator1.MoveNextItem = Nothing
        BindingNavigator1.MovePreviousItem = Nothing
        BindingNavigator1.Name = "BindingNavigator1"
        BindingNavigator1.PositionItem = Nothing
        BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        BindingNavigator1.Size = New System.Drawing.Size(962, 25)
        BindingNavigator1.TabIndex = 45
        BindingNavigator1.Text = "BindingNavigator1"
        '
        'BindingNavigatorSeparator
        '
        BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton2
        '
        ToolStripButton2.BackColor = System.Drawing.Color.Transparent
        ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        ToolStripButton2.ImageTransparentColor = System.Drawing.SystemColors.Control
        ToolStripButton2.Name = "ToolStripButton2"
        ToolStripButton2.RightToLeftAutoMirrorImage = True
        ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        ToolStripButton2.Text = "بازگشت -Esc"
        '
        'ToolStripButton1
        '
        ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton1.Name = "ToolStripButton1"
        ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        ToolStripButton1.Text = "انتخاب - F12"
        '
        'NewToolStripButton
        '
        NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        NewToolStripButton.Name = "NewToolStripButton"
        NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        NewToolStripButton.Text = "&جدید - F2"
        '
        'BindingNavigatorSeparator1
        '
        BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        HelpToolStripButton.Name = "HelpToolStripButton"
        HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        HelpToolStripButton.Text = "راهنما"
        '
        'toolStripSeparator
        '
        toolStripSeparator.Name = "toolStripSeparator"
        toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'TextBox2
        '
        TextBox2.Border.Class = "TextBoxBorder"
        TextBox2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox2.Location = New System.Drawing.Point(412, 30)
        TextBox2.MaxLength = 50
        TextBox2.Name = "TextBox2"
        TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        TextBox2.Size = New System.Drawing.Size(201, 21)
        TextBox2.TabIndex = 44
        TextBox2.WatermarkText = "نام حساب"
        '
        'LabelX10
        '
        LabelX10.BackColor = System.Drawing.Color.Transparent
        LabelX10.Image = CType(resources.GetObject("LabelX10.Image"), System.Drawing.Image)
        LabelX10.Location = New System.Drawing.Point(387, 30)
        LabelX10.Name = "LabelX10"
        LabelX10.Size = New System.Drawing.Size(22, 20)
        LabelX10.TabIndex = 42
        '
        'TextBox1
        '
        TextBox1.Border.Class = "TextBoxBorder"
        TextBox1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox1.Location = New System.Drawing.Point(612, 30)
        TextBox1.MaxLength = 12
        TextBox1.Name = "TextBox1"
        TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        TextBox1.Size = New System.Drawing.Size(99, 21)
        TextBox1.TabIndex = 43
        TextBox1.WatermarkText = "کد حساب"
        '
        'ToolStripButton3
        '
        ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton3.Name = "ToolStripButton3"
        ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        ToolStripButton3.Text = "نمایش حسابهای انتخابی"
        '
        'Form_entakhab_hasab_daramad
        '
        AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(962, 680)
        Controls.Add(PanelEx1)
        Font = New System.Drawing.Font(modPublic.FrmFont, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        KeyPreview = True
        MaximizeBox = False
        MaximumSize = New System.Drawing.Size(970, 714)
        MinimizeBox = False
        MinimumSize = New System.Drawing.Size(970, 714)
        Name = "Form_entakhab_hasab_daramad"
        RightToLeft = System.Windows.Forms.RightToLeft.No
        ShowIcon = False
        ShowInTaskbar = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Text = "                                                                                                          انتخاب حساب"
        CType(OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        PanelEx1.ResumeLayout(False)
        PanelEx1.PerformLayout()
        CType(DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        BindingNavigator1.ResumeLayout(False)
        BindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private components As System.ComponentModel.IContainer
End Class
