Partial Class Frm_ListMostariyan
  Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridView1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ListMostariyan))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.TextboxX_fensaroAll2 = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.DataGridView1 = New Janus.Windows.GridEX.GridEX()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.C1 = New System.Windows.Forms.ComboBox()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.cc1 = New System.Windows.Forms.ComboBox()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.tt7 = New Fensaro.TextboxX_fensaroAll()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.tt1 = New Fensaro.TextboxX_fensaroAll()
        Me.tt10 = New System.Windows.Forms.TextBox()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.tt12 = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.tt19 = New System.Windows.Forms.TextBox()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.tt13 = New System.Windows.Forms.TextBox()
        Me.tt18 = New System.Windows.Forms.TextBox()
        Me.ch9 = New System.Windows.Forms.CheckBox()
        Me.tt15 = New System.Windows.Forms.TextBox()
        Me.tt16 = New System.Windows.Forms.TextBox()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.tt17 = New System.Windows.Forms.TextBox()
        Me.tt14 = New System.Windows.Forms.TextBox()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.tt5 = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.tt9 = New System.Windows.Forms.TextBox()
        Me.tt8 = New System.Windows.Forms.TextBox()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.tt11 = New Fensaro.TextboxX_fensaroAll()
        Me.tt6 = New Fensaro.TextboxX_fensaroAll()
        Me.tt4 = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.tt3 = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.tt2 = New Fensaro.TextboxX_fensaroAll()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.ch8 = New System.Windows.Forms.CheckBox()
        Me.TId = New Fensaro.TextboxX_fensaroAll()
        Me.ch3 = New System.Windows.Forms.CheckBox()
        Me.ch1 = New System.Windows.Forms.CheckBox()
        Me.ch2 = New System.Windows.Forms.CheckBox()
        Me.ch4 = New System.Windows.Forms.CheckBox()
        Me.ch5 = New System.Windows.Forms.CheckBox()
        Me.ch6 = New System.Windows.Forms.CheckBox()
        Me.ch7 = New System.Windows.Forms.CheckBox()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = CType(3, Janus.Windows.Ribbon.Office2007ColorScheme)
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.ComboBox1)
        Me.PanelEx1.Controls.Add(Me.LabelX22)
        Me.PanelEx1.Controls.Add(Me.TextboxX_fensaroAll2)
        Me.PanelEx1.Controls.Add(Me.LabelX21)
        Me.PanelEx1.Controls.Add(Me.DataGridView1)
        Me.PanelEx1.Controls.Add(Me.Button1)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.GroupPanel2)
        Me.PanelEx1.Controls.Add(Me.LabelX18)
        Me.PanelEx1.Controls.Add(Me.ch8)
        Me.PanelEx1.Controls.Add(Me.TId)
        Me.PanelEx1.Controls.Add(Me.ch3)
        Me.PanelEx1.Controls.Add(Me.ch1)
        Me.PanelEx1.Controls.Add(Me.ch2)
        Me.PanelEx1.Controls.Add(Me.ch4)
        Me.PanelEx1.Controls.Add(Me.ch5)
        Me.PanelEx1.Controls.Add(Me.ch6)
        Me.PanelEx1.Controls.Add(Me.ch7)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1011, 692)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"همه", "فعال", "غیرفعال"})
        Me.ComboBox1.Location = New System.Drawing.Point(834, 3)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(126, 21)
        Me.ComboBox1.TabIndex = 358
        '
        'LabelX22
        '
        Me.LabelX22.AutoSize = True
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        Me.LabelX22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX22.Location = New System.Drawing.Point(966, 5)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(41, 16)
        Me.LabelX22.TabIndex = 357
        Me.LabelX22.Text = "نوع فعال"
        '
        'TextboxX_fensaroAll2
        '
        Me.TextboxX_fensaroAll2.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaroAll2.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaroAll2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxX_fensaroAll2.Location = New System.Drawing.Point(548, 4)
        Me.TextboxX_fensaroAll2.MaxLength = 15
        Me.TextboxX_fensaroAll2.Name = "TextboxX_fensaroAll2"
        Me.TextboxX_fensaroAll2.NoeEjbariAll = Fensaro.NoeEjbariAll.None
        Me.TextboxX_fensaroAll2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextboxX_fensaroAll2.ShortcutsEnabled = False
        Me.TextboxX_fensaroAll2.Size = New System.Drawing.Size(205, 21)
        Me.TextboxX_fensaroAll2.TabIndex = 355
        Me.TextboxX_fensaroAll2.TypeAll = Fensaro.TypeAll.Money
        '
        'LabelX21
        '
        Me.LabelX21.AutoSize = True
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX21.Location = New System.Drawing.Point(759, 6)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(57, 16)
        Me.LabelX21.TabIndex = 356
        Me.LabelX21.Text = " جمع بدهی"
        '
        'DataGridView1
        '
        Me.DataGridView1.AlternatingColors = True
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridView1_DesignTimeLayout.LayoutString = resources.GetString("DataGridView1_DesignTimeLayout.LayoutString")
        Me.DataGridView1.DesignTimeLayout = DataGridView1_DesignTimeLayout
        Me.DataGridView1.FilterMode = CType(2, Janus.Windows.GridEX.FilterMode)
        Me.DataGridView1.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.DataGridView1.FilterRowUpdateMode = CType(2, Janus.Windows.GridEX.FilterRowUpdateMode)
        Me.DataGridView1.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.DataGridView1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.DataGridView1.FrozenColumns = 3
        Me.DataGridView1.GroupByBoxVisible = False
        Me.DataGridView1.HeaderFormatStyle.LineAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.DataGridView1.HeaderFormatStyle.TextAlignment = CType(2, Janus.Windows.GridEX.TextAlignment)
        Me.DataGridView1.Location = New System.Drawing.Point(4, 28)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        Me.DataGridView1.ScrollBarWidth = 17
        Me.DataGridView1.Size = New System.Drawing.Size(1001, 469)
        Me.DataGridView1.TabIndex = 288
        Me.DataGridView1.VisualStyle = CType(4, Janus.Windows.GridEX.VisualStyle)
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-78, 310)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 40
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.SaveToolStripButton, Me.ToolStripButton1, Me.NewToolStripButton, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripButton10, Me.ToolStripButton12, Me.ToolStripButton11, Me.ToolStripButton13, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(1011, 25)
        Me.BindingNavigator1.TabIndex = 34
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
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "&حذف - F5"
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
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "تعداد دهیاری ها"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "پشتیبانی مشتریان"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "لیست آپدیت مشتریان از وب"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "لیست پشتیبانی ها"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "آپدیت های تاریخ پشتیبانی"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "دفتر تلفن"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "ارسال به اکسل فرمت1"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "ارسال به اکسل فرمت2"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton12.Text = "ارسال اکسل دهیاری"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "Sms"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton13.Text = "لیست دهیاری های واریز شده"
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
        'GroupPanel2
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.C1)
        Me.GroupPanel2.Controls.Add(Me.LabelX24)
        Me.GroupPanel2.Controls.Add(Me.cc1)
        Me.GroupPanel2.Controls.Add(Me.LabelX23)
        Me.GroupPanel2.Controls.Add(Me.tt7)
        Me.GroupPanel2.Controls.Add(Me.CheckBox4)
        Me.GroupPanel2.Controls.Add(Me.CheckBox2)
        Me.GroupPanel2.Controls.Add(Me.CheckBox3)
        Me.GroupPanel2.Controls.Add(Me.LabelX20)
        Me.GroupPanel2.Controls.Add(Me.tt1)
        Me.GroupPanel2.Controls.Add(Me.tt10)
        Me.GroupPanel2.Controls.Add(Me.LabelX17)
        Me.GroupPanel2.Controls.Add(Me.LabelX19)
        Me.GroupPanel2.Controls.Add(Me.CheckBox1)
        Me.GroupPanel2.Controls.Add(Me.tt12)
        Me.GroupPanel2.Controls.Add(Me.LabelX16)
        Me.GroupPanel2.Controls.Add(Me.tt19)
        Me.GroupPanel2.Controls.Add(Me.LabelX15)
        Me.GroupPanel2.Controls.Add(Me.LabelX14)
        Me.GroupPanel2.Controls.Add(Me.LabelX13)
        Me.GroupPanel2.Controls.Add(Me.tt13)
        Me.GroupPanel2.Controls.Add(Me.tt18)
        Me.GroupPanel2.Controls.Add(Me.ch9)
        Me.GroupPanel2.Controls.Add(Me.tt15)
        Me.GroupPanel2.Controls.Add(Me.tt16)
        Me.GroupPanel2.Controls.Add(Me.LabelX12)
        Me.GroupPanel2.Controls.Add(Me.LabelX11)
        Me.GroupPanel2.Controls.Add(Me.LabelX10)
        Me.GroupPanel2.Controls.Add(Me.tt17)
        Me.GroupPanel2.Controls.Add(Me.tt14)
        Me.GroupPanel2.Controls.Add(Me.LabelX9)
        Me.GroupPanel2.Controls.Add(Me.tt5)
        Me.GroupPanel2.Controls.Add(Me.LabelX8)
        Me.GroupPanel2.Controls.Add(Me.LabelX7)
        Me.GroupPanel2.Controls.Add(Me.tt9)
        Me.GroupPanel2.Controls.Add(Me.tt8)
        Me.GroupPanel2.Controls.Add(Me.LabelX6)
        Me.GroupPanel2.Controls.Add(Me.LabelX5)
        Me.GroupPanel2.Controls.Add(Me.LabelX4)
        Me.GroupPanel2.Controls.Add(Me.tt11)
        Me.GroupPanel2.Controls.Add(Me.tt6)
        Me.GroupPanel2.Controls.Add(Me.tt4)
        Me.GroupPanel2.Controls.Add(Me.LabelX3)
        Me.GroupPanel2.Controls.Add(Me.LabelX1)
        Me.GroupPanel2.Controls.Add(Me.tt3)
        Me.GroupPanel2.Controls.Add(Me.LabelX2)
        Me.GroupPanel2.Controls.Add(Me.tt2)
        Me.GroupPanel2.Location = New System.Drawing.Point(4, 503)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(1002, 182)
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
        Me.GroupPanel2.TabIndex = 33
        '
        'C1
        '
        Me.C1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C1.FormattingEnabled = True
        Me.C1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.C1.Location = New System.Drawing.Point(5, 37)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(66, 21)
        Me.C1.TabIndex = 365
        '
        'LabelX24
        '
        Me.LabelX24.AutoSize = True
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.Location = New System.Drawing.Point(74, 38)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(25, 16)
        Me.LabelX24.TabIndex = 364
        Me.LabelX24.Text = "درجه"
        Me.LabelX24.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'cc1
        '
        Me.cc1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cc1.FormattingEnabled = True
        Me.cc1.Items.AddRange(New Object() {"هیچکدام", "تادرجه7", "درجه8"})
        Me.cc1.Location = New System.Drawing.Point(3, 148)
        Me.cc1.Name = "cc1"
        Me.cc1.Size = New System.Drawing.Size(220, 21)
        Me.cc1.TabIndex = 363
        Me.cc1.Visible = False
        '
        'LabelX23
        '
        Me.LabelX23.AutoSize = True
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX23.Location = New System.Drawing.Point(232, 149)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(92, 16)
        Me.LabelX23.TabIndex = 362
        Me.LabelX23.Text = "سیستم خزانه داری"
        Me.LabelX23.Visible = False
        '
        'tt7
        '
        Me.tt7.BackColor = System.Drawing.Color.White
        Me.tt7.Border.Class = "TextBoxBorder"
        Me.tt7.Enabled = False
        Me.tt7.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tt7.Location = New System.Drawing.Point(102, 37)
        Me.tt7.MaxLength = 3
        Me.tt7.Name = "tt7"
        Me.tt7.NoeEjbariAll = Fensaro.NoeEjbariAll.None
        Me.tt7.Size = New System.Drawing.Size(54, 21)
        Me.tt7.TabIndex = 358
        Me.tt7.TypeAll = Fensaro.TypeAll.Int
        Me.tt7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox4.Location = New System.Drawing.Point(934, 124)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox4.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox4.TabIndex = 361
        Me.CheckBox4.Text = "غیر فعال"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox2.Location = New System.Drawing.Point(754, 96)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox2.Size = New System.Drawing.Size(52, 17)
        Me.CheckBox2.TabIndex = 359
        Me.CheckBox2.Text = "وصول"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox3.Location = New System.Drawing.Point(933, 151)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox3.Size = New System.Drawing.Size(68, 17)
        Me.CheckBox3.TabIndex = 360
        Me.CheckBox3.Text = "آزمایشی"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'LabelX20
        '
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LabelX20.Location = New System.Drawing.Point(158, 37)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(79, 20)
        Me.LabelX20.TabIndex = 357
        Me.LabelX20.Text = "تعداد کل دهیاری"
        '
        'tt1
        '
        Me.tt1.BackColor = System.Drawing.Color.White
        Me.tt1.Border.Class = "TextBoxBorder"
        Me.tt1.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tt1.Location = New System.Drawing.Point(713, 10)
        Me.tt1.MaxLength = 150
        Me.tt1.Name = "tt1"
        Me.tt1.NoeEjbariAll = Fensaro.NoeEjbariAll.None
        Me.tt1.ReadOnly = True
        Me.tt1.Size = New System.Drawing.Size(217, 21)
        Me.tt1.TabIndex = 356
        Me.tt1.TypeAll = Fensaro.TypeAll.Str
        Me.tt1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        Me.tt1.WatermarkText = "انتخاب با F1"
        '
        'tt10
        '
        Me.tt10.Location = New System.Drawing.Point(241, 66)
        Me.tt10.MaxLength = 10
        Me.tt10.Name = "tt10"
        Me.tt10.Size = New System.Drawing.Size(167, 21)
        Me.tt10.TabIndex = 354
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX17.Location = New System.Drawing.Point(434, 68)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(37, 16)
        Me.LabelX17.TabIndex = 353
        Me.LabelX17.Text = "ت نصب"
        '
        'LabelX19
        '
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.Location = New System.Drawing.Point(935, 11)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(58, 20)
        Me.LabelX19.TabIndex = 355
        Me.LabelX19.Text = "نام نرم افزار"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox1.Location = New System.Drawing.Point(759, 67)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox1.Size = New System.Drawing.Size(47, 17)
        Me.CheckBox1.TabIndex = 352
        Me.CheckBox1.Text = "ایجاد"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'tt12
        '
        Me.tt12.BackColor = System.Drawing.Color.White
        Me.tt12.Border.Class = "TextBoxBorder"
        Me.tt12.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tt12.Location = New System.Drawing.Point(812, 93)
        Me.tt12.MaxLength = 15
        Me.tt12.Name = "tt12"
        Me.tt12.NoeEjbariAll = Fensaro.NoeEjbariAll.None
        Me.tt12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tt12.ShortcutsEnabled = False
        Me.tt12.Size = New System.Drawing.Size(116, 21)
        Me.tt12.TabIndex = 350
        Me.tt12.TypeAll = Fensaro.TypeAll.Str
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX16.Location = New System.Drawing.Point(963, 93)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(30, 16)
        Me.LabelX16.TabIndex = 351
        Me.LabelX16.Text = "بدهی"
        '
        'tt19
        '
        Me.tt19.Location = New System.Drawing.Point(3, 120)
        Me.tt19.MaxLength = 15
        Me.tt19.Name = "tt19"
        Me.tt19.Size = New System.Drawing.Size(120, 21)
        Me.tt19.TabIndex = 349
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX15.Location = New System.Drawing.Point(129, 125)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(27, 16)
        Me.LabelX15.TabIndex = 348
        Me.LabelX15.Text = "فکس"
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX14.Location = New System.Drawing.Point(527, 149)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(30, 16)
        Me.LabelX14.TabIndex = 347
        Me.LabelX14.Text = "موبایل"
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX13.Location = New System.Drawing.Point(714, 95)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(25, 16)
        Me.LabelX13.TabIndex = 346
        Me.LabelX13.Text = "شرح"
        '
        'tt13
        '
        Me.tt13.Location = New System.Drawing.Point(3, 93)
        Me.tt13.MaxLength = 300
        Me.tt13.Name = "tt13"
        Me.tt13.Size = New System.Drawing.Size(673, 21)
        Me.tt13.TabIndex = 345
        '
        'tt18
        '
        Me.tt18.Location = New System.Drawing.Point(330, 148)
        Me.tt18.MaxLength = 15
        Me.tt18.Name = "tt18"
        Me.tt18.Size = New System.Drawing.Size(191, 21)
        Me.tt18.TabIndex = 344
        '
        'ch9
        '
        Me.ch9.AutoSize = True
        Me.ch9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ch9.Location = New System.Drawing.Point(615, 10)
        Me.ch9.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.ch9.Name = "ch9"
        Me.ch9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ch9.Size = New System.Drawing.Size(76, 17)
        Me.ch9.TabIndex = 333
        Me.ch9.Text = "اجازه آپدیت"
        Me.ch9.UseVisualStyleBackColor = True
        '
        'tt15
        '
        Me.tt15.Location = New System.Drawing.Point(330, 120)
        Me.tt15.MaxLength = 15
        Me.tt15.Name = "tt15"
        Me.tt15.Size = New System.Drawing.Size(191, 21)
        Me.tt15.TabIndex = 343
        '
        'tt16
        '
        Me.tt16.Location = New System.Drawing.Point(175, 120)
        Me.tt16.MaxLength = 15
        Me.tt16.Name = "tt16"
        Me.tt16.Size = New System.Drawing.Size(123, 21)
        Me.tt16.TabIndex = 342
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX12.Location = New System.Drawing.Point(527, 125)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(30, 16)
        Me.LabelX12.TabIndex = 341
        Me.LabelX12.Text = "موبایل"
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX11.Location = New System.Drawing.Point(304, 125)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(23, 16)
        Me.LabelX11.TabIndex = 340
        Me.LabelX11.Text = "تلفن"
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX10.Location = New System.Drawing.Point(823, 149)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(23, 16)
        Me.LabelX10.TabIndex = 339
        Me.LabelX10.Text = "تلفن"
        '
        'tt17
        '
        Me.tt17.Location = New System.Drawing.Point(576, 148)
        Me.tt17.MaxLength = 150
        Me.tt17.Name = "tt17"
        Me.tt17.Size = New System.Drawing.Size(228, 21)
        Me.tt17.TabIndex = 338
        '
        'tt14
        '
        Me.tt14.Location = New System.Drawing.Point(576, 120)
        Me.tt14.MaxLength = 150
        Me.tt14.Name = "tt14"
        Me.tt14.Size = New System.Drawing.Size(228, 21)
        Me.tt14.TabIndex = 337
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX9.Location = New System.Drawing.Point(812, 125)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(34, 16)
        Me.LabelX9.TabIndex = 336
        Me.LabelX9.Text = "شخص"
        '
        'tt5
        '
        Me.tt5.BackColor = System.Drawing.Color.White
        Me.tt5.Border.Class = "TextBoxBorder"
        Me.tt5.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tt5.Location = New System.Drawing.Point(477, 37)
        Me.tt5.MaxLength = 150
        Me.tt5.Name = "tt5"
        Me.tt5.NoeEjbariAll = Fensaro.NoeEjbariAll.None
        Me.tt5.Size = New System.Drawing.Size(199, 21)
        Me.tt5.TabIndex = 14
        Me.tt5.TypeAll = Fensaro.TypeAll.Str
        Me.tt5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        Me.tt5.WatermarkText = "انتخاب با F1"
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.Location = New System.Drawing.Point(413, 37)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(58, 20)
        Me.LabelX8.TabIndex = 335
        Me.LabelX8.Text = "شهر/ بخش"
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(680, 37)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(59, 20)
        Me.LabelX7.TabIndex = 334
        Me.LabelX7.Text = "شهرستان"
        '
        'tt9
        '
        Me.tt9.Location = New System.Drawing.Point(477, 66)
        Me.tt9.MaxLength = 10
        Me.tt9.Name = "tt9"
        Me.tt9.Size = New System.Drawing.Size(199, 21)
        Me.tt9.TabIndex = 332
        '
        'tt8
        '
        Me.tt8.Location = New System.Drawing.Point(811, 66)
        Me.tt8.MaxLength = 10
        Me.tt8.Name = "tt8"
        Me.tt8.Size = New System.Drawing.Size(117, 21)
        Me.tt8.TabIndex = 331
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX6.Location = New System.Drawing.Point(685, 66)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(54, 16)
        Me.LabelX6.TabIndex = 330
        Me.LabelX6.Text = "تاریخ بستن"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX5.Location = New System.Drawing.Point(935, 66)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(58, 16)
        Me.LabelX5.TabIndex = 329
        Me.LabelX5.Text = "ت پشتیبانی"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX4.Location = New System.Drawing.Point(187, 69)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(48, 16)
        Me.LabelX4.TabIndex = 324
        Me.LabelX4.Text = "تعداد کاربر"
        '
        'tt11
        '
        Me.tt11.BackColor = System.Drawing.Color.White
        Me.tt11.Border.Class = "TextBoxBorder"
        Me.tt11.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tt11.Location = New System.Drawing.Point(3, 66)
        Me.tt11.MaxLength = 2
        Me.tt11.Name = "tt11"
        Me.tt11.NoeEjbariAll = Fensaro.NoeEjbariAll.None
        Me.tt11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tt11.ShortcutsEnabled = False
        Me.tt11.Size = New System.Drawing.Size(153, 21)
        Me.tt11.TabIndex = 323
        Me.tt11.TypeAll = Fensaro.TypeAll.Int
        '
        'tt6
        '
        Me.tt6.BackColor = System.Drawing.Color.White
        Me.tt6.Border.Class = "TextBoxBorder"
        Me.tt6.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tt6.Location = New System.Drawing.Point(241, 37)
        Me.tt6.MaxLength = 150
        Me.tt6.Name = "tt6"
        Me.tt6.NoeEjbariAll = Fensaro.NoeEjbariAll.None
        Me.tt6.Size = New System.Drawing.Size(166, 21)
        Me.tt6.TabIndex = 15
        Me.tt6.TypeAll = Fensaro.TypeAll.Str
        Me.tt6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        Me.tt6.WatermarkText = "انتخاب با F1"
        '
        'tt4
        '
        Me.tt4.BackColor = System.Drawing.Color.White
        Me.tt4.Border.Class = "TextBoxBorder"
        Me.tt4.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tt4.Location = New System.Drawing.Point(778, 37)
        Me.tt4.MaxLength = 150
        Me.tt4.Name = "tt4"
        Me.tt4.NoeEjbariAll = Fensaro.NoeEjbariAll.None
        Me.tt4.Size = New System.Drawing.Size(152, 21)
        Me.tt4.TabIndex = 13
        Me.tt4.TypeAll = Fensaro.TypeAll.Str
        Me.tt4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        Me.tt4.WatermarkText = "انتخاب با F1"
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.Location = New System.Drawing.Point(964, 35)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(29, 20)
        Me.LabelX3.TabIndex = 12
        Me.LabelX3.Text = "استان"
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(563, 10)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(17, 20)
        Me.LabelX1.TabIndex = 8
        Me.LabelX1.Text = "کد"
        '
        'tt3
        '
        Me.tt3.BackColor = System.Drawing.Color.White
        Me.tt3.Border.Class = "TextBoxBorder"
        Me.tt3.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tt3.Location = New System.Drawing.Point(4, 10)
        Me.tt3.MaxLength = 150
        Me.tt3.Name = "tt3"
        Me.tt3.NoeEjbariAll = Fensaro.NoeEjbariAll.None
        Me.tt3.Size = New System.Drawing.Size(403, 21)
        Me.tt3.TabIndex = 11
        Me.tt3.TypeAll = Fensaro.TypeAll.Str
        Me.tt3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        Me.tt3.WatermarkText = "انتخاب دهیاری با F1"
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(413, 10)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(58, 20)
        Me.LabelX2.TabIndex = 10
        Me.LabelX2.Text = "نام مشتری"
        '
        'tt2
        '
        Me.tt2.BackColor = System.Drawing.Color.White
        Me.tt2.Border.Class = "TextBoxBorder"
        Me.tt2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tt2.Location = New System.Drawing.Point(477, 10)
        Me.tt2.MaxLength = 6
        Me.tt2.Name = "tt2"
        Me.tt2.NoeEjbariAll = Fensaro.NoeEjbariAll.None
        Me.tt2.Size = New System.Drawing.Size(80, 21)
        Me.tt2.TabIndex = 9
        Me.tt2.TypeAll = Fensaro.TypeAll.Num
        Me.tt2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        '
        'LabelX18
        '
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.Location = New System.Drawing.Point(941, 286)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(31, 20)
        Me.LabelX18.TabIndex = 353
        Me.LabelX18.Text = "ردیف"
        '
        'ch8
        '
        Me.ch8.AutoSize = True
        Me.ch8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ch8.Location = New System.Drawing.Point(220, 286)
        Me.ch8.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.ch8.Name = "ch8"
        Me.ch8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ch8.Size = New System.Drawing.Size(97, 17)
        Me.ch8.TabIndex = 322
        Me.ch8.Text = "گزارش تجمیعی"
        Me.ch8.UseVisualStyleBackColor = True
        '
        'TId
        '
        Me.TId.BackColor = System.Drawing.Color.White
        Me.TId.Border.Class = "TextBoxBorder"
        Me.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TId.Location = New System.Drawing.Point(867, 286)
        Me.TId.MaxLength = 6
        Me.TId.Name = "TId"
        Me.TId.NoeEjbariAll = Fensaro.NoeEjbariAll.None
        Me.TId.ReadOnly = True
        Me.TId.Size = New System.Drawing.Size(68, 21)
        Me.TId.TabIndex = 354
        Me.TId.TypeAll = Fensaro.TypeAll.Num
        Me.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        '
        'ch3
        '
        Me.ch3.AutoSize = True
        Me.ch3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ch3.Location = New System.Drawing.Point(704, 285)
        Me.ch3.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.ch3.Name = "ch3"
        Me.ch3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ch3.Size = New System.Drawing.Size(56, 17)
        Me.ch3.TabIndex = 315
        Me.ch3.Text = "دریافت"
        Me.ch3.UseVisualStyleBackColor = True
        '
        'ch1
        '
        Me.ch1.AutoSize = True
        Me.ch1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ch1.Location = New System.Drawing.Point(866, 285)
        Me.ch1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.ch1.Name = "ch1"
        Me.ch1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ch1.Size = New System.Drawing.Size(62, 17)
        Me.ch1.TabIndex = 316
        Me.ch1.Text = "دبیرخانه"
        Me.ch1.UseVisualStyleBackColor = True
        '
        'ch2
        '
        Me.ch2.AutoSize = True
        Me.ch2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ch2.Location = New System.Drawing.Point(766, 285)
        Me.ch2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.ch2.Name = "ch2"
        Me.ch2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ch2.Size = New System.Drawing.Size(94, 17)
        Me.ch2.TabIndex = 317
        Me.ch2.Text = "حقوق دستمزد"
        Me.ch2.UseVisualStyleBackColor = True
        '
        'ch4
        '
        Me.ch4.AutoSize = True
        Me.ch4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ch4.Location = New System.Drawing.Point(648, 285)
        Me.ch4.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.ch4.Name = "ch4"
        Me.ch4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ch4.Size = New System.Drawing.Size(50, 17)
        Me.ch4.TabIndex = 318
        Me.ch4.Text = "درآمد"
        Me.ch4.UseVisualStyleBackColor = True
        '
        'ch5
        '
        Me.ch5.AutoSize = True
        Me.ch5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ch5.Location = New System.Drawing.Point(548, 286)
        Me.ch5.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.ch5.Name = "ch5"
        Me.ch5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ch5.Size = New System.Drawing.Size(100, 17)
        Me.ch5.TabIndex = 319
        Me.ch5.Text = "اطلاعات دهیاری"
        Me.ch5.UseVisualStyleBackColor = True
        '
        'ch6
        '
        Me.ch6.AutoSize = True
        Me.ch6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ch6.Location = New System.Drawing.Point(394, 286)
        Me.ch6.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.ch6.Name = "ch6"
        Me.ch6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ch6.Size = New System.Drawing.Size(148, 17)
        Me.ch6.TabIndex = 320
        Me.ch6.Text = "بودجه نویسی در شهرداری"
        Me.ch6.UseVisualStyleBackColor = True
        '
        'ch7
        '
        Me.ch7.AutoSize = True
        Me.ch7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ch7.Location = New System.Drawing.Point(323, 286)
        Me.ch7.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.ch7.Name = "ch7"
        Me.ch7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ch7.Size = New System.Drawing.Size(65, 17)
        Me.ch7.TabIndex = 321
        Me.ch7.Text = "انبارداری"
        Me.ch7.UseVisualStyleBackColor = True
        '
        'Frm_ListMostariyan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(1011, 692)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(382, 469)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1019, 726)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1019, 718)
        Me.Name = "Frm_ListMostariyan"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تعریف مشتریان"
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
