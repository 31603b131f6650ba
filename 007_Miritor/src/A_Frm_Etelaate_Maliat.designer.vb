Partial Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(A_Frm_Etelaate_Maliat))
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.LDeh = New DevComponents.DotNetBar.LabelX
        Me.TDeh = New fensaro.TextboxX_fensaroAll
        Me.Button1 = New System.Windows.Forms.Button
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.editToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.deleteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TextboxX_fensaroAll24 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll23 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll22 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll21 = New fensaro.TextboxX_fensaroAll
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.t2 = New fensaro.TextboxX_fensaroAll
        Me.t1 = New fensaro.TextboxX_fensaroAll
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX5 = New DevComponents.DotNetBar.ButtonX
        Me.LabelX_tin = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_fensaroAll25 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll16 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll15 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll14 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll13 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll12 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll11 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll10 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll9 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll8 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll7 = New fensaro.TextboxX_fensaroAll
        Me.CheckBox1 = New CheckBx.CheckBx
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX5 = New fensaro.TextboxX_fensaroAll
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.ComboBox1 = New combobox_fensaro.combobox_fensaro
        Me.ComboBox2 = New combobox_fensaro.combobox_fensaro
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.LabelXcode_meli = New DevComponents.DotNetBar.LabelX
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TextboxX_fensaroAll20 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll19 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll18 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll17 = New fensaro.TextboxX_fensaroAll
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel
        Me.TextboxX_fensaroAll4 = New fensaro.TextboxX_fensaroAll
        Me.TextBoxX20 = New fensaro.TextboxX_fensaroAll
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupPanel5 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TextboxX_fensaroAll27 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll26 = New fensaro.TextboxX_fensaroAll
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_fensaroAll3 = New fensaro.TextboxX_fensaroAll
        Me.TextBoxX26 = New fensaro.TextboxX_fensaroAll
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX21 = New fensaro.TextboxX_fensaroAll
        Me.TextBoxX27 = New fensaro.TextboxX_fensaroAll
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX22 = New fensaro.TextboxX_fensaroAll
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX25 = New fensaro.TextboxX_fensaroAll
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TextboxX_fensaroAll2 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll1 = New fensaro.TextboxX_fensaroAll
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.TextBox1 = New fensaro.TextboxX_fensaroAll
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX
        Me.TextBox5 = New fensaro.TextboxX_fensaroAll
        Me.TextBox6 = New fensaro.TextboxX_fensaroAll
        Me.GroupPanel7 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.TextboxX_fensaroAll6 = New fensaro.TextboxX_fensaroAll
        Me.TextboxX_fensaroAll5 = New fensaro.TextboxX_fensaroAll
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX
        Me.DataGridView5 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabItem5 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel4.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.TabControlPanel3.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel5.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.TabControlPanel5.SuspendLayout()
        Me.GroupPanel7.SuspendLayout()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(5, -1)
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
        Me.DataGridView1.Size = New System.Drawing.Size(572, 457)
        Me.DataGridView1.TabIndex = 0
        '
        'Column1
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column1.HeaderText = "کد"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 130
        '
        'Column2
        '
        Me.Column2.HeaderText = "نام گروه"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 410
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.LDeh)
        Me.PanelEx1.Controls.Add(Me.TDeh)
        Me.PanelEx1.Controls.Add(Me.Button1)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.TabControl1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(591, 647)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 128
        '
        'LDeh
        '
        Me.LDeh.AutoSize = True
        Me.LDeh.BackColor = System.Drawing.Color.Transparent
        Me.LDeh.Location = New System.Drawing.Point(548, 5)
        Me.LDeh.Name = "LDeh"
        Me.LDeh.Size = New System.Drawing.Size(35, 15)
        Me.LDeh.TabIndex = 249
        Me.LDeh.Text = "دهیاری"
        '
        'TDeh
        '
        Me.TDeh.BackColor = System.Drawing.Color.White
        Me.TDeh.Border.Class = "TextBoxBorder"
        Me.TDeh.Location = New System.Drawing.Point(205, 3)
        Me.TDeh.MaxLength = 200
        Me.TDeh.Name = "TDeh"
        Me.TDeh.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TDeh.ReadOnly = True
        Me.TDeh.ShortcutsEnabled = False
        Me.TDeh.Size = New System.Drawing.Size(339, 20)
        Me.TDeh.TabIndex = 248
        Me.TDeh.TypeAll = fensaro.TypeAll.AllChars
        Me.TDeh.WatermarkText = "انتخاب با F1"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-36, 29)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 23)
        Me.Button1.TabIndex = 151
        Me.Button1.TabStop = False
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.SaveToolStripButton, Me.editToolStripButton, Me.deleteToolStripButton, Me.NewToolStripButton, Me.PrintToolStripButton, Me.ToolStripButton1, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(591, 25)
        Me.BindingNavigator1.TabIndex = 1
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
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "&ثبت - F4"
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
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "&جدید - F2"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "&چاپ - F6"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "آپدیت مالیات و بیمه"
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
        Me.HelpToolStripButton.Text = "He&lpراهنما"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'TabControl1
        '
        Me.TabControl1.BackColor = System.Drawing.Color.Transparent
        Me.TabControl1.CanReorderTabs = False
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Controls.Add(Me.TabControlPanel3)
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Controls.Add(Me.TabControlPanel5)
        Me.TabControl1.Location = New System.Drawing.Point(4, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(582, 613)
        Me.TabControl1.TabIndex = 150
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TabItem1)
        Me.TabControl1.Tabs.Add(Me.TabItem2)
        Me.TabControl1.Tabs.Add(Me.TabItem3)
        Me.TabControl1.Tabs.Add(Me.TabItem5)
        Me.TabControl1.Text = "TabControl1"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.DataGridView3)
        Me.TabControlPanel1.Controls.Add(Me.GroupPanel4)
        Me.TabControlPanel1.Controls.Add(Me.GroupPanel3)
        Me.TabControlPanel1.Controls.Add(Me.GroupPanel2)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(582, 587)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TabItem1
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn5, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column9})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView3.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView3.EnableHeadersVisualStyles = False
        Me.DataGridView3.Location = New System.Drawing.Point(5, 0)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView3.Size = New System.Drawing.Size(572, 212)
        Me.DataGridView3.TabIndex = 178
        Me.DataGridView3.TabStop = False
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn1.HeaderText = "کد"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 40
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle19.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn5.HeaderText = "شماره پرونده"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 95
        '
        'Column3
        '
        Me.Column3.HeaderText = "کدشعبه"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 45
        '
        'Column4
        '
        Me.Column4.HeaderText = "نام مودی"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 120
        '
        'Column5
        '
        Me.Column5.HeaderText = "شماره اقتصادی/ملی"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 130
        '
        'Column6
        '
        Me.Column6.HeaderText = "کدواحدمالیاتی"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 70
        '
        'Column7
        '
        Me.Column7.HeaderText = "نام خانوادگی اول"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 110
        '
        'Column9
        '
        Me.Column9.HeaderText = "غیرفعال"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 40
        '
        'GroupPanel4
        '
        Me.GroupPanel4.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel4.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.TextboxX_fensaroAll24)
        Me.GroupPanel4.Controls.Add(Me.TextboxX_fensaroAll23)
        Me.GroupPanel4.Controls.Add(Me.TextboxX_fensaroAll22)
        Me.GroupPanel4.Controls.Add(Me.TextboxX_fensaroAll21)
        Me.GroupPanel4.Controls.Add(Me.LabelX2)
        Me.GroupPanel4.Controls.Add(Me.LabelX17)
        Me.GroupPanel4.Controls.Add(Me.LabelX19)
        Me.GroupPanel4.Controls.Add(Me.LabelX23)
        Me.GroupPanel4.Location = New System.Drawing.Point(5, 447)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(286, 131)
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
        Me.GroupPanel4.TabIndex = 22
        Me.GroupPanel4.Text = "مشخصات صاحبان امضاء مجاز - نفر دوم"
        '
        'TextboxX_fensaroAll24
        '
        Me.TextboxX_fensaroAll24.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll24.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll24.Location = New System.Drawing.Point(21, 86)
        Me.TextboxX_fensaroAll24.MaxLength = 30
        Me.TextboxX_fensaroAll24.Name = "TextboxX_fensaroAll24"
        Me.TextboxX_fensaroAll24.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll24.Size = New System.Drawing.Size(164, 20)
        Me.TextboxX_fensaroAll24.TabIndex = 23
        Me.TextboxX_fensaroAll24.TypeAll = fensaro.TypeAll.AllChars
        '
        'TextboxX_fensaroAll23
        '
        Me.TextboxX_fensaroAll23.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll23.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll23.Location = New System.Drawing.Point(21, 59)
        Me.TextboxX_fensaroAll23.MaxLength = 50
        Me.TextboxX_fensaroAll23.Name = "TextboxX_fensaroAll23"
        Me.TextboxX_fensaroAll23.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll23.Size = New System.Drawing.Size(164, 20)
        Me.TextboxX_fensaroAll23.TabIndex = 22
        Me.TextboxX_fensaroAll23.TypeAll = fensaro.TypeAll.AllChars
        '
        'TextboxX_fensaroAll22
        '
        Me.TextboxX_fensaroAll22.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll22.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll22.Location = New System.Drawing.Point(21, 32)
        Me.TextboxX_fensaroAll22.MaxLength = 15
        Me.TextboxX_fensaroAll22.Name = "TextboxX_fensaroAll22"
        Me.TextboxX_fensaroAll22.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll22.Size = New System.Drawing.Size(164, 20)
        Me.TextboxX_fensaroAll22.TabIndex = 21
        Me.TextboxX_fensaroAll22.TypeAll = fensaro.TypeAll.AllChars
        '
        'TextboxX_fensaroAll21
        '
        Me.TextboxX_fensaroAll21.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll21.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll21.Location = New System.Drawing.Point(65, 5)
        Me.TextboxX_fensaroAll21.MaxLength = 10
        Me.TextboxX_fensaroAll21.Name = "TextboxX_fensaroAll21"
        Me.TextboxX_fensaroAll21.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll21.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll21.Size = New System.Drawing.Size(120, 20)
        Me.TextboxX_fensaroAll21.TabIndex = 20
        Me.TextboxX_fensaroAll21.TypeAll = fensaro.TypeAll.IntegerOnly
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(193, 59)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(59, 15)
        Me.LabelX2.TabIndex = 169
        Me.LabelX2.Text = "نام خانوادگی"
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.Location = New System.Drawing.Point(223, 86)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(29, 15)
        Me.LabelX17.TabIndex = 174
        Me.LabelX17.Text = "سمت"
        '
        'LabelX19
        '
        Me.LabelX19.AutoSize = True
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.Location = New System.Drawing.Point(237, 32)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(15, 15)
        Me.LabelX19.TabIndex = 161
        Me.LabelX19.Text = "نام"
        '
        'LabelX23
        '
        Me.LabelX23.AutoSize = True
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.Location = New System.Drawing.Point(191, 5)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(61, 15)
        Me.LabelX23.TabIndex = 3
        Me.LabelX23.Text = "شماره ملی "
        '
        'GroupPanel3
        '
        Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.t2)
        Me.GroupPanel3.Controls.Add(Me.t1)
        Me.GroupPanel3.Controls.Add(Me.LabelX10)
        Me.GroupPanel3.Controls.Add(Me.LabelX28)
        Me.GroupPanel3.Controls.Add(Me.ButtonX5)
        Me.GroupPanel3.Controls.Add(Me.LabelX_tin)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_fensaroAll25)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_fensaroAll16)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_fensaroAll15)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_fensaroAll14)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_fensaroAll13)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_fensaroAll12)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_fensaroAll11)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_fensaroAll10)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_fensaroAll9)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_fensaroAll8)
        Me.GroupPanel3.Controls.Add(Me.TextboxX_fensaroAll7)
        Me.GroupPanel3.Controls.Add(Me.CheckBox1)
        Me.GroupPanel3.Controls.Add(Me.LabelX27)
        Me.GroupPanel3.Controls.Add(Me.LabelX26)
        Me.GroupPanel3.Controls.Add(Me.LabelX12)
        Me.GroupPanel3.Controls.Add(Me.LabelX25)
        Me.GroupPanel3.Controls.Add(Me.LabelX5)
        Me.GroupPanel3.Controls.Add(Me.LabelX16)
        Me.GroupPanel3.Controls.Add(Me.LabelX15)
        Me.GroupPanel3.Controls.Add(Me.TextBoxX5)
        Me.GroupPanel3.Controls.Add(Me.LabelX14)
        Me.GroupPanel3.Controls.Add(Me.LabelX11)
        Me.GroupPanel3.Controls.Add(Me.LabelX9)
        Me.GroupPanel3.Controls.Add(Me.ComboBox1)
        Me.GroupPanel3.Controls.Add(Me.ComboBox2)
        Me.GroupPanel3.Controls.Add(Me.LabelX8)
        Me.GroupPanel3.Controls.Add(Me.LabelX13)
        Me.GroupPanel3.Controls.Add(Me.LabelXcode_meli)
        Me.GroupPanel3.Location = New System.Drawing.Point(5, 218)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(572, 223)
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
        Me.GroupPanel3.TabIndex = 1
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Location = New System.Drawing.Point(13, 111)
        Me.t2.MaxLength = 15
        Me.t2.Name = "t2"
        Me.t2.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.t2.Size = New System.Drawing.Size(181, 20)
        Me.t2.TabIndex = 244
        Me.t2.TypeAll = fensaro.TypeAll.AllChars
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Location = New System.Drawing.Point(336, 111)
        Me.t1.MaxLength = 15
        Me.t1.Name = "t1"
        Me.t1.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.t1.ShortcutsEnabled = False
        Me.t1.Size = New System.Drawing.Size(146, 20)
        Me.t1.TabIndex = 243
        Me.t1.TypeAll = fensaro.TypeAll.eghtesadi
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.Location = New System.Drawing.Point(244, 110)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(60, 15)
        Me.LabelX10.TabIndex = 246
        Me.LabelX10.Text = "شناسه ملی"
        '
        'LabelX28
        '
        Me.LabelX28.AutoSize = True
        Me.LabelX28.BackColor = System.Drawing.Color.Transparent
        Me.LabelX28.Location = New System.Drawing.Point(493, 112)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(61, 15)
        Me.LabelX28.TabIndex = 245
        Me.LabelX28.Text = "شعبه شرکت"
        '
        'ButtonX5
        '
        Me.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonX5.Image = CType(resources.GetObject("ButtonX5.Image"), System.Drawing.Image)
        Me.ButtonX5.Location = New System.Drawing.Point(13, 31)
        Me.ButtonX5.Name = "ButtonX5"
        Me.ButtonX5.Size = New System.Drawing.Size(20, 20)
        Me.ButtonX5.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ButtonX5.TabIndex = 242
        Me.ButtonX5.TabStop = False
        Me.ButtonX5.Tooltip = "جدید"
        '
        'LabelX_tin
        '
        Me.LabelX_tin.AutoSize = True
        Me.LabelX_tin.BackColor = System.Drawing.Color.Transparent
        Me.LabelX_tin.Location = New System.Drawing.Point(204, 86)
        Me.LabelX_tin.Name = "LabelX_tin"
        Me.LabelX_tin.Size = New System.Drawing.Size(100, 15)
        Me.LabelX_tin.TabIndex = 152
        Me.LabelX_tin.Text = "شماره اقتصادی (TIN)"
        '
        'TextboxX_fensaroAll25
        '
        Me.TextboxX_fensaroAll25.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll25.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll25.Location = New System.Drawing.Point(33, 31)
        Me.TextboxX_fensaroAll25.Name = "TextboxX_fensaroAll25"
        Me.TextboxX_fensaroAll25.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll25.ReadOnly = True
        Me.TextboxX_fensaroAll25.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll25.Size = New System.Drawing.Size(115, 20)
        Me.TextboxX_fensaroAll25.TabIndex = 6
        Me.TextboxX_fensaroAll25.TypeAll = fensaro.TypeAll.AllChars
        Me.TextboxX_fensaroAll25.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextboxX_fensaroAll25.WatermarkText = "انتخاب با F1"
        '
        'TextboxX_fensaroAll16
        '
        Me.TextboxX_fensaroAll16.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll16.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll16.Location = New System.Drawing.Point(13, 189)
        Me.TextboxX_fensaroAll16.MaxLength = 150
        Me.TextboxX_fensaroAll16.Name = "TextboxX_fensaroAll16"
        Me.TextboxX_fensaroAll16.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll16.Size = New System.Drawing.Size(469, 20)
        Me.TextboxX_fensaroAll16.TabIndex = 15
        Me.TextboxX_fensaroAll16.TypeAll = fensaro.TypeAll.AllChars
        '
        'TextboxX_fensaroAll15
        '
        Me.TextboxX_fensaroAll15.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll15.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll15.Location = New System.Drawing.Point(13, 163)
        Me.TextboxX_fensaroAll15.MaxLength = 20
        Me.TextboxX_fensaroAll15.Name = "TextboxX_fensaroAll15"
        Me.TextboxX_fensaroAll15.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll15.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll15.Size = New System.Drawing.Size(180, 20)
        Me.TextboxX_fensaroAll15.TabIndex = 14
        Me.TextboxX_fensaroAll15.TypeAll = fensaro.TypeAll.IntegerOnly
        '
        'TextboxX_fensaroAll14
        '
        Me.TextboxX_fensaroAll14.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll14.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll14.Location = New System.Drawing.Point(336, 164)
        Me.TextboxX_fensaroAll14.MaxLength = 10
        Me.TextboxX_fensaroAll14.Name = "TextboxX_fensaroAll14"
        Me.TextboxX_fensaroAll14.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll14.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll14.Size = New System.Drawing.Size(146, 20)
        Me.TextboxX_fensaroAll14.TabIndex = 13
        Me.TextboxX_fensaroAll14.TypeAll = fensaro.TypeAll.IntegerOnly
        '
        'TextboxX_fensaroAll13
        '
        Me.TextboxX_fensaroAll13.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll13.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll13.Location = New System.Drawing.Point(13, 137)
        Me.TextboxX_fensaroAll13.MaxLength = 150
        Me.TextboxX_fensaroAll13.Name = "TextboxX_fensaroAll13"
        Me.TextboxX_fensaroAll13.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll13.Size = New System.Drawing.Size(181, 20)
        Me.TextboxX_fensaroAll13.TabIndex = 12
        Me.TextboxX_fensaroAll13.TypeAll = fensaro.TypeAll.AllChars
        '
        'TextboxX_fensaroAll12
        '
        Me.TextboxX_fensaroAll12.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll12.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll12.Location = New System.Drawing.Point(336, 138)
        Me.TextboxX_fensaroAll12.MaxLength = 6
        Me.TextboxX_fensaroAll12.Name = "TextboxX_fensaroAll12"
        Me.TextboxX_fensaroAll12.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll12.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll12.Size = New System.Drawing.Size(146, 20)
        Me.TextboxX_fensaroAll12.TabIndex = 11
        Me.TextboxX_fensaroAll12.TypeAll = fensaro.TypeAll.IntegerOnly
        '
        'TextboxX_fensaroAll11
        '
        Me.TextboxX_fensaroAll11.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll11.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll11.Location = New System.Drawing.Point(13, 85)
        Me.TextboxX_fensaroAll11.MaxLength = 12
        Me.TextboxX_fensaroAll11.Name = "TextboxX_fensaroAll11"
        Me.TextboxX_fensaroAll11.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll11.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll11.Size = New System.Drawing.Size(181, 20)
        Me.TextboxX_fensaroAll11.TabIndex = 10
        Me.TextboxX_fensaroAll11.TypeAll = fensaro.TypeAll.IntegerOnly
        '
        'TextboxX_fensaroAll10
        '
        Me.TextboxX_fensaroAll10.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll10.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll10.Location = New System.Drawing.Point(13, 58)
        Me.TextboxX_fensaroAll10.MaxLength = 50
        Me.TextboxX_fensaroAll10.Name = "TextboxX_fensaroAll10"
        Me.TextboxX_fensaroAll10.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll10.Size = New System.Drawing.Size(181, 20)
        Me.TextboxX_fensaroAll10.TabIndex = 8
        Me.TextboxX_fensaroAll10.TypeAll = fensaro.TypeAll.AllChars
        '
        'TextboxX_fensaroAll9
        '
        Me.TextboxX_fensaroAll9.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll9.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll9.Location = New System.Drawing.Point(336, 58)
        Me.TextboxX_fensaroAll9.MaxLength = 15
        Me.TextboxX_fensaroAll9.Name = "TextboxX_fensaroAll9"
        Me.TextboxX_fensaroAll9.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll9.Size = New System.Drawing.Size(146, 20)
        Me.TextboxX_fensaroAll9.TabIndex = 7
        Me.TextboxX_fensaroAll9.TypeAll = fensaro.TypeAll.AllChars
        '
        'TextboxX_fensaroAll8
        '
        Me.TextboxX_fensaroAll8.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll8.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll8.Location = New System.Drawing.Point(115, 3)
        Me.TextboxX_fensaroAll8.MaxLength = 12
        Me.TextboxX_fensaroAll8.Name = "TextboxX_fensaroAll8"
        Me.TextboxX_fensaroAll8.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll8.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll8.Size = New System.Drawing.Size(120, 20)
        Me.TextboxX_fensaroAll8.TabIndex = 2
        Me.TextboxX_fensaroAll8.TypeAll = fensaro.TypeAll.IntegerOnly
        '
        'TextboxX_fensaroAll7
        '
        Me.TextboxX_fensaroAll7.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll7.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll7.Location = New System.Drawing.Point(406, 3)
        Me.TextboxX_fensaroAll7.MaxLength = 4
        Me.TextboxX_fensaroAll7.Name = "TextboxX_fensaroAll7"
        Me.TextboxX_fensaroAll7.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll7.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll7.Size = New System.Drawing.Size(76, 20)
        Me.TextboxX_fensaroAll7.TabIndex = 1
        Me.TextboxX_fensaroAll7.TypeAll = fensaro.TypeAll.IntegerOnly
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSendFocus = CheckBx.autoSendFocus.Disable
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox1.Location = New System.Drawing.Point(13, 4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox1.Size = New System.Drawing.Size(59, 15)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "غیر فعال"
        '
        'LabelX27
        '
        Me.LabelX27.AutoSize = True
        Me.LabelX27.BackColor = System.Drawing.Color.Transparent
        Me.LabelX27.Location = New System.Drawing.Point(541, 5)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(13, 15)
        Me.LabelX27.TabIndex = 204
        Me.LabelX27.Text = "کد"
        '
        'LabelX26
        '
        Me.LabelX26.AutoSize = True
        Me.LabelX26.BackColor = System.Drawing.Color.Transparent
        Me.LabelX26.Location = New System.Drawing.Point(520, 189)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(34, 15)
        Me.LabelX26.TabIndex = 201
        Me.LabelX26.Text = "نشانی"
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.Location = New System.Drawing.Point(249, 164)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(55, 15)
        Me.LabelX12.TabIndex = 200
        Me.LabelX12.Text = "شماره تلفن"
        '
        'LabelX25
        '
        Me.LabelX25.AutoSize = True
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        Me.LabelX25.Location = New System.Drawing.Point(509, 162)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(45, 15)
        Me.LabelX25.TabIndex = 197
        Me.LabelX25.Text = "کد پستی"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.Location = New System.Drawing.Point(241, 3)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(91, 15)
        Me.LabelX5.TabIndex = 5
        Me.LabelX5.Text = "شماره پرونده (TFN)"
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.Location = New System.Drawing.Point(251, 138)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(53, 15)
        Me.LabelX16.TabIndex = 170
        Me.LabelX16.Text = "نام اداره کل"
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.Location = New System.Drawing.Point(207, 59)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(97, 15)
        Me.LabelX15.TabIndex = 168
        Me.LabelX15.Text = "نام خانوادگی/ شرکت"
        '
        'TextBoxX5
        '
        Me.TextBoxX5.BackColor = System.Drawing.Color.White
        Me.TextBoxX5.Border.Class = "TextBoxBorder"
        Me.TextBoxX5.Enabled = False
        Me.TextBoxX5.Location = New System.Drawing.Point(336, 85)
        Me.TextBoxX5.MaxLength = 30
        Me.TextBoxX5.Name = "TextBoxX5"
        Me.TextBoxX5.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextBoxX5.Size = New System.Drawing.Size(146, 20)
        Me.TextBoxX5.TabIndex = 9
        Me.TextBoxX5.TypeAll = fensaro.TypeAll.AllChars
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.Location = New System.Drawing.Point(154, 31)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(39, 15)
        Me.LabelX14.TabIndex = 166
        Me.LabelX14.Text = "کدشعبه"
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.Location = New System.Drawing.Point(510, 32)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(44, 15)
        Me.LabelX11.TabIndex = 155
        Me.LabelX11.Text = "نوع مودی"
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.Location = New System.Drawing.Point(510, 86)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(44, 15)
        Me.LabelX9.TabIndex = 164
        Me.LabelX9.Text = "نام شعبه"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.White
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"حقوقی", "حقیقی"})
        Me.ComboBox1.Location = New System.Drawing.Point(397, 31)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(85, 21)
        Me.ComboBox1.TabIndex = 4
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.Color.White
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"وزارت خانه", "موسسه دولتی", "شرکت دولتی", "سایر دستگاههای دولتی", "نهادهای عمومی غیر دولتی", "بخش خصوصی", "سایر پرداخت کنندگان حقوق"})
        Me.ComboBox2.Location = New System.Drawing.Point(237, 31)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox2.TabIndex = 5
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.Location = New System.Drawing.Point(487, 138)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(72, 15)
        Me.LabelX8.TabIndex = 162
        Me.LabelX8.Text = "کد واحد مالیاتی"
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.Location = New System.Drawing.Point(539, 59)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(15, 15)
        Me.LabelX13.TabIndex = 160
        Me.LabelX13.Text = "نام"
        '
        'LabelXcode_meli
        '
        Me.LabelXcode_meli.AutoSize = True
        Me.LabelXcode_meli.BackColor = System.Drawing.Color.Transparent
        Me.LabelXcode_meli.Location = New System.Drawing.Point(260, 87)
        Me.LabelXcode_meli.Name = "LabelXcode_meli"
        Me.LabelXcode_meli.Size = New System.Drawing.Size(37, 15)
        Me.LabelXcode_meli.TabIndex = 154
        Me.LabelXcode_meli.Text = "کد ملی"
        '
        'GroupPanel2
        '
        Me.GroupPanel2.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel2.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.TextboxX_fensaroAll20)
        Me.GroupPanel2.Controls.Add(Me.TextboxX_fensaroAll19)
        Me.GroupPanel2.Controls.Add(Me.TextboxX_fensaroAll18)
        Me.GroupPanel2.Controls.Add(Me.TextboxX_fensaroAll17)
        Me.GroupPanel2.Controls.Add(Me.LabelX22)
        Me.GroupPanel2.Controls.Add(Me.LabelX18)
        Me.GroupPanel2.Controls.Add(Me.LabelX21)
        Me.GroupPanel2.Controls.Add(Me.LabelX20)
        Me.GroupPanel2.Location = New System.Drawing.Point(297, 447)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(280, 131)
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
        Me.GroupPanel2.TabIndex = 17
        Me.GroupPanel2.Text = "مشخصات صاحبان امضاء مجاز - نفر اول"
        '
        'TextboxX_fensaroAll20
        '
        Me.TextboxX_fensaroAll20.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll20.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll20.Location = New System.Drawing.Point(21, 86)
        Me.TextboxX_fensaroAll20.MaxLength = 30
        Me.TextboxX_fensaroAll20.Name = "TextboxX_fensaroAll20"
        Me.TextboxX_fensaroAll20.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll20.Size = New System.Drawing.Size(164, 20)
        Me.TextboxX_fensaroAll20.TabIndex = 19
        Me.TextboxX_fensaroAll20.TypeAll = fensaro.TypeAll.AllChars
        '
        'TextboxX_fensaroAll19
        '
        Me.TextboxX_fensaroAll19.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll19.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll19.Location = New System.Drawing.Point(21, 59)
        Me.TextboxX_fensaroAll19.MaxLength = 50
        Me.TextboxX_fensaroAll19.Name = "TextboxX_fensaroAll19"
        Me.TextboxX_fensaroAll19.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll19.Size = New System.Drawing.Size(164, 20)
        Me.TextboxX_fensaroAll19.TabIndex = 18
        Me.TextboxX_fensaroAll19.TypeAll = fensaro.TypeAll.AllChars
        '
        'TextboxX_fensaroAll18
        '
        Me.TextboxX_fensaroAll18.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll18.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll18.Location = New System.Drawing.Point(21, 32)
        Me.TextboxX_fensaroAll18.MaxLength = 15
        Me.TextboxX_fensaroAll18.Name = "TextboxX_fensaroAll18"
        Me.TextboxX_fensaroAll18.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll18.Size = New System.Drawing.Size(164, 20)
        Me.TextboxX_fensaroAll18.TabIndex = 17
        Me.TextboxX_fensaroAll18.TypeAll = fensaro.TypeAll.AllChars
        '
        'TextboxX_fensaroAll17
        '
        Me.TextboxX_fensaroAll17.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll17.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll17.Location = New System.Drawing.Point(65, 5)
        Me.TextboxX_fensaroAll17.MaxLength = 10
        Me.TextboxX_fensaroAll17.Name = "TextboxX_fensaroAll17"
        Me.TextboxX_fensaroAll17.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll17.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll17.Size = New System.Drawing.Size(120, 20)
        Me.TextboxX_fensaroAll17.TabIndex = 16
        Me.TextboxX_fensaroAll17.TypeAll = fensaro.TypeAll.IntegerOnly
        '
        'LabelX22
        '
        Me.LabelX22.AutoSize = True
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        Me.LabelX22.Location = New System.Drawing.Point(195, 59)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(59, 15)
        Me.LabelX22.TabIndex = 169
        Me.LabelX22.Text = "نام خانوادگی"
        '
        'LabelX18
        '
        Me.LabelX18.AutoSize = True
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.Location = New System.Drawing.Point(225, 86)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(29, 15)
        Me.LabelX18.TabIndex = 174
        Me.LabelX18.Text = "سمت"
        '
        'LabelX21
        '
        Me.LabelX21.AutoSize = True
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.Location = New System.Drawing.Point(239, 32)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(15, 15)
        Me.LabelX21.TabIndex = 161
        Me.LabelX21.Text = "نام"
        '
        'LabelX20
        '
        Me.LabelX20.AutoSize = True
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.Location = New System.Drawing.Point(193, 5)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(61, 15)
        Me.LabelX20.TabIndex = 3
        Me.LabelX20.Text = "شماره ملی "
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "اطلاعات مالیاتی"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.TabControlPanel3.Controls.Add(Me.TextboxX_fensaroAll4)
        Me.TabControlPanel3.Controls.Add(Me.TextBoxX20)
        Me.TabControlPanel3.Controls.Add(Me.DataGridView2)
        Me.TabControlPanel3.Controls.Add(Me.GroupPanel5)
        Me.TabControlPanel3.Controls.Add(Me.TextBoxX25)
        Me.TabControlPanel3.Controls.Add(Me.LabelX31)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(582, 587)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 3
        Me.TabControlPanel3.TabItem = Me.TabItem3
        '
        'TextboxX_fensaroAll4
        '
        Me.TextboxX_fensaroAll4.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll4.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll4.Location = New System.Drawing.Point(383, 436)
        Me.TextboxX_fensaroAll4.MaxLength = 10
        Me.TextboxX_fensaroAll4.Name = "TextboxX_fensaroAll4"
        Me.TextboxX_fensaroAll4.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll4.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll4.Size = New System.Drawing.Size(70, 20)
        Me.TextboxX_fensaroAll4.TabIndex = 164
        Me.TextboxX_fensaroAll4.TypeAll = fensaro.TypeAll.AllChars
        Me.TextboxX_fensaroAll4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextboxX_fensaroAll4.WatermarkText = "تاریخ اجرا"
        '
        'TextBoxX20
        '
        Me.TextBoxX20.BackColor = System.Drawing.Color.White
        Me.TextBoxX20.Border.Class = "TextBoxBorder"
        Me.TextBoxX20.Location = New System.Drawing.Point(75, 436)
        Me.TextBoxX20.MaxLength = 150
        Me.TextBoxX20.Name = "TextBoxX20"
        Me.TextBoxX20.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextBoxX20.Size = New System.Drawing.Size(176, 20)
        Me.TextBoxX20.TabIndex = 158
        Me.TextBoxX20.TypeAll = fensaro.TypeAll.AllChars
        Me.TextBoxX20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX20.WatermarkText = "گروه مالیاتی"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column8, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn4, Me.Column10})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.Location = New System.Drawing.Point(5, 0)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(572, 431)
        Me.DataGridView2.TabIndex = 151
        '
        'Column8
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column8.HeaderText = "تاریخ صدور"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 80
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn3.HeaderText = "تاریخ اجرا"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "نام جدول"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 190
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "گروه مالیاتی"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 180
        '
        'Column10
        '
        Me.Column10.HeaderText = "ردیف"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Visible = False
        '
        'GroupPanel5
        '
        Me.GroupPanel5.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel5.Controls.Add(Me.TextboxX_fensaroAll27)
        Me.GroupPanel5.Controls.Add(Me.TextboxX_fensaroAll26)
        Me.GroupPanel5.Controls.Add(Me.LabelX7)
        Me.GroupPanel5.Controls.Add(Me.TextboxX_fensaroAll3)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX26)
        Me.GroupPanel5.Controls.Add(Me.LabelX24)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX21)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX27)
        Me.GroupPanel5.Controls.Add(Me.ButtonX1)
        Me.GroupPanel5.Controls.Add(Me.LabelX1)
        Me.GroupPanel5.Controls.Add(Me.TextBoxX22)
        Me.GroupPanel5.Controls.Add(Me.LabelX29)
        Me.GroupPanel5.Location = New System.Drawing.Point(5, 463)
        Me.GroupPanel5.Name = "GroupPanel5"
        Me.GroupPanel5.Size = New System.Drawing.Size(572, 115)
        Me.GroupPanel5.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel5.Style.BackColorGradientAngle = 90
        Me.GroupPanel5.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel5.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderBottomWidth = 1
        Me.GroupPanel5.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel5.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderLeftWidth = 1
        Me.GroupPanel5.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderRightWidth = 1
        Me.GroupPanel5.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderTopWidth = 1
        Me.GroupPanel5.Style.CornerDiameter = 4
        Me.GroupPanel5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel5.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel5.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel5.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel5.TabIndex = 153
        '
        'TextboxX_fensaroAll27
        '
        Me.TextboxX_fensaroAll27.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll27.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll27.Location = New System.Drawing.Point(391, 18)
        Me.TextboxX_fensaroAll27.MaxLength = 10
        Me.TextboxX_fensaroAll27.Name = "TextboxX_fensaroAll27"
        Me.TextboxX_fensaroAll27.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll27.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll27.Size = New System.Drawing.Size(70, 20)
        Me.TextboxX_fensaroAll27.TabIndex = 167
        Me.TextboxX_fensaroAll27.TypeAll = fensaro.TypeAll.تاریخ
        '
        'TextboxX_fensaroAll26
        '
        Me.TextboxX_fensaroAll26.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll26.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll26.Location = New System.Drawing.Point(180, 13)
        Me.TextboxX_fensaroAll26.MaxLength = 150
        Me.TextboxX_fensaroAll26.Name = "TextboxX_fensaroAll26"
        Me.TextboxX_fensaroAll26.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll26.Size = New System.Drawing.Size(28, 20)
        Me.TextboxX_fensaroAll26.TabIndex = 166
        Me.TextboxX_fensaroAll26.TypeAll = fensaro.TypeAll.AllChars
        Me.TextboxX_fensaroAll26.Visible = False
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(490, 19)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(48, 15)
        Me.LabelX7.TabIndex = 165
        Me.LabelX7.Text = "تاریخ صدور"
        '
        'TextboxX_fensaroAll3
        '
        Me.TextboxX_fensaroAll3.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll3.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll3.Enabled = False
        Me.TextboxX_fensaroAll3.Location = New System.Drawing.Point(180, 40)
        Me.TextboxX_fensaroAll3.MaxLength = 150
        Me.TextboxX_fensaroAll3.Name = "TextboxX_fensaroAll3"
        Me.TextboxX_fensaroAll3.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll3.Size = New System.Drawing.Size(28, 20)
        Me.TextboxX_fensaroAll3.TabIndex = 164
        Me.TextboxX_fensaroAll3.TypeAll = fensaro.TypeAll.AllChars
        Me.TextboxX_fensaroAll3.Visible = False
        '
        'TextBoxX26
        '
        Me.TextBoxX26.BackColor = System.Drawing.Color.White
        Me.TextBoxX26.Border.Class = "TextBoxBorder"
        Me.TextBoxX26.Enabled = False
        Me.TextBoxX26.Location = New System.Drawing.Point(256, 73)
        Me.TextBoxX26.MaxLength = 200
        Me.TextBoxX26.Name = "TextBoxX26"
        Me.TextBoxX26.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextBoxX26.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxX26.TabIndex = 161
        Me.TextBoxX26.TypeAll = fensaro.TypeAll.AllChars
        '
        'LabelX24
        '
        Me.LabelX24.AutoSize = True
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.Location = New System.Drawing.Point(341, 18)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(43, 15)
        Me.LabelX24.TabIndex = 162
        Me.LabelX24.Text = "تاریخ اجرا"
        '
        'TextBoxX21
        '
        Me.TextBoxX21.BackColor = System.Drawing.Color.White
        Me.TextBoxX21.Border.Class = "TextBoxBorder"
        Me.TextBoxX21.Location = New System.Drawing.Point(394, 73)
        Me.TextBoxX21.MaxLength = 6
        Me.TextBoxX21.Name = "TextBoxX21"
        Me.TextBoxX21.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextBoxX21.ShortcutsEnabled = False
        Me.TextBoxX21.Size = New System.Drawing.Size(67, 20)
        Me.TextBoxX21.TabIndex = 160
        Me.TextBoxX21.TypeAll = fensaro.TypeAll.IntegerOnly
        Me.TextBoxX21.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX21.WatermarkText = "انتخاب با F1"
        '
        'TextBoxX27
        '
        Me.TextBoxX27.BackColor = System.Drawing.Color.White
        Me.TextBoxX27.Border.Class = "TextBoxBorder"
        Me.TextBoxX27.Location = New System.Drawing.Point(256, 18)
        Me.TextBoxX27.MaxLength = 10
        Me.TextBoxX27.Name = "TextBoxX27"
        Me.TextBoxX27.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextBoxX27.ShortcutsEnabled = False
        Me.TextBoxX27.Size = New System.Drawing.Size(70, 20)
        Me.TextBoxX27.TabIndex = 163
        Me.TextBoxX27.TypeAll = fensaro.TypeAll.تاریخ
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonX1.Image = CType(resources.GetObject("ButtonX1.Image"), System.Drawing.Image)
        Me.ButtonX1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX1.Location = New System.Drawing.Point(39, 17)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(108, 76)
        Me.ButtonX1.TabIndex = 159
        Me.ButtonX1.Text = "جدول پیوست"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(481, 74)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(57, 15)
        Me.LabelX1.TabIndex = 159
        Me.LabelX1.Text = "گروه مالیاتی"
        '
        'TextBoxX22
        '
        Me.TextBoxX22.BackColor = System.Drawing.Color.White
        Me.TextBoxX22.Border.Class = "TextBoxBorder"
        Me.TextBoxX22.Location = New System.Drawing.Point(256, 45)
        Me.TextBoxX22.MaxLength = 150
        Me.TextBoxX22.Name = "TextBoxX22"
        Me.TextBoxX22.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextBoxX22.Size = New System.Drawing.Size(205, 20)
        Me.TextBoxX22.TabIndex = 1
        Me.TextBoxX22.TypeAll = fensaro.TypeAll.AllChars
        '
        'LabelX29
        '
        Me.LabelX29.AutoSize = True
        Me.LabelX29.BackColor = System.Drawing.Color.Transparent
        Me.LabelX29.Location = New System.Drawing.Point(496, 46)
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.Size = New System.Drawing.Size(42, 15)
        Me.LabelX29.TabIndex = 2
        Me.LabelX29.Text = "نام جدول"
        '
        'TextBoxX25
        '
        Me.TextBoxX25.BackColor = System.Drawing.Color.White
        Me.TextBoxX25.Border.Class = "TextBoxBorder"
        Me.TextBoxX25.Location = New System.Drawing.Point(250, 436)
        Me.TextBoxX25.MaxLength = 150
        Me.TextBoxX25.Name = "TextBoxX25"
        Me.TextBoxX25.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextBoxX25.Size = New System.Drawing.Size(134, 20)
        Me.TextBoxX25.TabIndex = 152
        Me.TextBoxX25.TypeAll = fensaro.TypeAll.AllChars
        Me.TextBoxX25.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBoxX25.WatermarkText = "نام جدول"
        '
        'LabelX31
        '
        Me.LabelX31.AutoSize = True
        Me.LabelX31.BackColor = System.Drawing.Color.Transparent
        Me.LabelX31.Location = New System.Drawing.Point(470, 436)
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.Size = New System.Drawing.Size(37, 15)
        Me.LabelX31.TabIndex = 154
        Me.LabelX31.Text = "جستجو"
        '
        'TabItem3
        '
        Me.TabItem3.AttachedControl = Me.TabControlPanel3
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "جدول مالیاتی"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.TabControlPanel2.Controls.Add(Me.DataGridView1)
        Me.TabControlPanel2.Controls.Add(Me.GroupPanel1)
        Me.TabControlPanel2.Controls.Add(Me.TextBox1)
        Me.TabControlPanel2.Controls.Add(Me.LabelX6)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(582, 587)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.TabItem2
        '
        'GroupPanel1
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.TextboxX_fensaroAll2)
        Me.GroupPanel1.Controls.Add(Me.TextboxX_fensaroAll1)
        Me.GroupPanel1.Controls.Add(Me.LabelX4)
        Me.GroupPanel1.Controls.Add(Me.LabelX3)
        Me.GroupPanel1.Location = New System.Drawing.Point(6, 500)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(572, 79)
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
        Me.GroupPanel1.TabIndex = 148
        '
        'TextboxX_fensaroAll2
        '
        Me.TextboxX_fensaroAll2.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll2.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll2.Location = New System.Drawing.Point(5, 41)
        Me.TextboxX_fensaroAll2.MaxLength = 150
        Me.TextboxX_fensaroAll2.Name = "TextboxX_fensaroAll2"
        Me.TextboxX_fensaroAll2.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll2.Size = New System.Drawing.Size(485, 20)
        Me.TextboxX_fensaroAll2.TabIndex = 5
        Me.TextboxX_fensaroAll2.TypeAll = fensaro.TypeAll.AllChars
        '
        'TextboxX_fensaroAll1
        '
        Me.TextboxX_fensaroAll1.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll1.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll1.Location = New System.Drawing.Point(423, 15)
        Me.TextboxX_fensaroAll1.MaxLength = 6
        Me.TextboxX_fensaroAll1.Name = "TextboxX_fensaroAll1"
        Me.TextboxX_fensaroAll1.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll1.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll1.Size = New System.Drawing.Size(67, 20)
        Me.TextboxX_fensaroAll1.TabIndex = 4
        Me.TextboxX_fensaroAll1.TypeAll = fensaro.TypeAll.IntegerOnly
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.Location = New System.Drawing.Point(538, 15)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(13, 15)
        Me.LabelX4.TabIndex = 3
        Me.LabelX4.Text = "کد"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.Location = New System.Drawing.Point(514, 43)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(37, 15)
        Me.LabelX3.TabIndex = 2
        Me.LabelX3.Text = "نام گروه"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Border.Class = "TextBoxBorder"
        Me.TextBox1.Location = New System.Drawing.Point(119, 467)
        Me.TextBox1.MaxLength = 150
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextBox1.Size = New System.Drawing.Size(293, 20)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.TypeAll = fensaro.TypeAll.AllChars
        Me.TextBox1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox1.WatermarkText = "نام گروه"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.Location = New System.Drawing.Point(427, 468)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(37, 15)
        Me.LabelX6.TabIndex = 149
        Me.LabelX6.Text = "جستجو"
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "گروه مالیاتی"
        '
        'TabControlPanel5
        '
        Me.TabControlPanel5.Controls.Add(Me.LabelX35)
        Me.TabControlPanel5.Controls.Add(Me.TextBox5)
        Me.TabControlPanel5.Controls.Add(Me.TextBox6)
        Me.TabControlPanel5.Controls.Add(Me.GroupPanel7)
        Me.TabControlPanel5.Controls.Add(Me.DataGridView5)
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel5.Size = New System.Drawing.Size(582, 587)
        Me.TabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel5.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel5.Style.GradientAngle = 90
        Me.TabControlPanel5.TabIndex = 5
        Me.TabControlPanel5.TabItem = Me.TabItem5
        '
        'LabelX35
        '
        Me.LabelX35.AutoSize = True
        Me.LabelX35.BackColor = System.Drawing.Color.Transparent
        Me.LabelX35.Location = New System.Drawing.Point(462, 472)
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.Size = New System.Drawing.Size(37, 15)
        Me.LabelX35.TabIndex = 169
        Me.LabelX35.Text = "جستجو"
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.Border.Class = "TextBoxBorder"
        Me.TextBox5.Location = New System.Drawing.Point(379, 471)
        Me.TextBox5.MaxLength = 6
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextBox5.ShortcutsEnabled = False
        Me.TextBox5.Size = New System.Drawing.Size(73, 20)
        Me.TextBox5.TabIndex = 167
        Me.TextBox5.TypeAll = fensaro.TypeAll.IntegerOnly
        Me.TextBox5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox5.WatermarkText = "کد"
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.Border.Class = "TextBoxBorder"
        Me.TextBox6.Location = New System.Drawing.Point(84, 471)
        Me.TextBox6.MaxLength = 50
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextBox6.Size = New System.Drawing.Size(297, 20)
        Me.TextBox6.TabIndex = 168
        Me.TextBox6.TypeAll = fensaro.TypeAll.AllChars
        Me.TextBox6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox6.WatermarkText = "رسته"
        '
        'GroupPanel7
        '
        Me.GroupPanel7.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel7.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel7.Controls.Add(Me.TextboxX_fensaroAll6)
        Me.GroupPanel7.Controls.Add(Me.TextboxX_fensaroAll5)
        Me.GroupPanel7.Controls.Add(Me.LabelX33)
        Me.GroupPanel7.Controls.Add(Me.LabelX34)
        Me.GroupPanel7.Location = New System.Drawing.Point(5, 502)
        Me.GroupPanel7.Name = "GroupPanel7"
        Me.GroupPanel7.Size = New System.Drawing.Size(570, 79)
        Me.GroupPanel7.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel7.Style.BackColorGradientAngle = 90
        Me.GroupPanel7.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel7.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderBottomWidth = 1
        Me.GroupPanel7.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel7.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderLeftWidth = 1
        Me.GroupPanel7.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderRightWidth = 1
        Me.GroupPanel7.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderTopWidth = 1
        Me.GroupPanel7.Style.CornerDiameter = 4
        Me.GroupPanel7.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel7.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel7.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel7.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel7.TabIndex = 151
        '
        'TextboxX_fensaroAll6
        '
        Me.TextboxX_fensaroAll6.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll6.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll6.Location = New System.Drawing.Point(3, 38)
        Me.TextboxX_fensaroAll6.MaxLength = 50
        Me.TextboxX_fensaroAll6.Name = "TextboxX_fensaroAll6"
        Me.TextboxX_fensaroAll6.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll6.Size = New System.Drawing.Size(506, 20)
        Me.TextboxX_fensaroAll6.TabIndex = 5
        Me.TextboxX_fensaroAll6.TypeAll = fensaro.TypeAll.AllChars
        '
        'TextboxX_fensaroAll5
        '
        Me.TextboxX_fensaroAll5.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll5.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll5.Location = New System.Drawing.Point(436, 12)
        Me.TextboxX_fensaroAll5.MaxLength = 6
        Me.TextboxX_fensaroAll5.Name = "TextboxX_fensaroAll5"
        Me.TextboxX_fensaroAll5.NoeEjbariAll = fensaro.NoeEjbariAll.Default_
        Me.TextboxX_fensaroAll5.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll5.Size = New System.Drawing.Size(73, 20)
        Me.TextboxX_fensaroAll5.TabIndex = 4
        Me.TextboxX_fensaroAll5.TypeAll = fensaro.TypeAll.IntegerOnly
        '
        'LabelX33
        '
        Me.LabelX33.AutoSize = True
        Me.LabelX33.Location = New System.Drawing.Point(518, 14)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(41, 15)
        Me.LabelX33.TabIndex = 3
        Me.LabelX33.Text = "کد رسته"
        '
        'LabelX34
        '
        Me.LabelX34.AutoSize = True
        Me.LabelX34.Location = New System.Drawing.Point(516, 40)
        Me.LabelX34.Name = "LabelX34"
        Me.LabelX34.Size = New System.Drawing.Size(42, 15)
        Me.LabelX34.TabIndex = 2
        Me.LabelX34.Text = "نام رسته"
        '
        'DataGridView5
        '
        Me.DataGridView5.AllowUserToAddRows = False
        Me.DataGridView5.AllowUserToDeleteRows = False
        Me.DataGridView5.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView5.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView5.EnableHeadersVisualStyles = False
        Me.DataGridView5.Location = New System.Drawing.Point(3, 1)
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView5.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView5.RowHeadersVisible = False
        Me.DataGridView5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView5.Size = New System.Drawing.Size(572, 461)
        Me.DataGridView5.TabIndex = 1
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn8.HeaderText = "کد رسته"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 130
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "نام رسته"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 410
        '
        'TabItem5
        '
        Me.TabItem5.AttachedControl = Me.TabControlPanel5
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.Text = "رسته"
        '
        'TabItem4
        '
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "شغل"
        Me.TabItem4.Visible = False
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'A_Frm_Etelaate_Maliat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(591, 647)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(599, 681)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(599, 681)
        Me.Name = "A_Frm_Etelaate_Maliat"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                              اطلاعات مالیات"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel4.PerformLayout()
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel3.PerformLayout()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        Me.TabControlPanel3.ResumeLayout(False)
        Me.TabControlPanel3.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel5.ResumeLayout(False)
        Me.GroupPanel5.PerformLayout()
        Me.TabControlPanel2.ResumeLayout(False)
        Me.TabControlPanel2.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.TabControlPanel5.ResumeLayout(False)
        Me.TabControlPanel5.PerformLayout()
        Me.GroupPanel7.ResumeLayout(False)
        Me.GroupPanel7.PerformLayout()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
