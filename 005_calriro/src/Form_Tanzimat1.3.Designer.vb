Partial Class Form_Tanzimat1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Tanzimat1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LabelX5.Location = New System.Drawing.Point(581, 37)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(36, 15)
        Me.LabelX5.TabIndex = 42
        Me.LabelX5.Text = "سمت "
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Center
        'LabelX6
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.Location = New System.Drawing.Point(316, 12)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(53, 15)
        Me.LabelX6.TabIndex = 43
        Me.LabelX6.Text = "امضاء کننده"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Center
        'BindingNavigator2
        Me.BindingNavigator2.AddNewItem = Nothing
        Me.BindingNavigator2.CountItem = Nothing
        Me.BindingNavigator2.DeleteItem = Nothing
        Me.BindingNavigator2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.SaveToolStripButton, Me.ToolStripButton4, Me.NewToolStripButton, Me.ToolStripSeparator2})
        Me.BindingNavigator2.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator2.MoveFirstItem = Nothing
        Me.BindingNavigator2.MoveLastItem = Nothing
        Me.BindingNavigator2.MoveNextItem = Nothing
        Me.BindingNavigator2.MovePreviousItem = Nothing
        Me.BindingNavigator2.Name = "BindingNavigator2"
        Me.BindingNavigator2.PositionItem = Nothing
        Me.BindingNavigator2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator2.Size = New System.Drawing.Size(764, 25)
        Me.BindingNavigator2.TabIndex = 2
        Me.BindingNavigator2.Text = "BindingNavigator2"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'SaveToolStripButton
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "&ثبت - F4"
        'ToolStripButton4
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "&حذف - F5"
        'NewToolStripButton
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "&جدید - F2"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        'DataGridView2
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7})
        Me.DataGridView2.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.GridColor = System.Drawing.SystemColors.AppWorkspace
        Me.DataGridView2.Location = New System.Drawing.Point(1, 28)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView2.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(1)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView2.ShowCellToolTips = False
        Me.DataGridView2.Size = New System.Drawing.Size(763, 252)
        Me.DataGridView2.TabIndex = 40
        'DataGridViewTextBoxColumn1
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "کد"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 30
        'DataGridViewTextBoxColumn2
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn2.Frozen = True
        Me.DataGridViewTextBoxColumn2.HeaderText = "امضاء کننده"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 85
        'DataGridViewTextBoxColumn4
        Me.DataGridViewTextBoxColumn4.Frozen = True
        Me.DataGridViewTextBoxColumn4.HeaderText = "سمت"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 150
        'DataGridViewTextBoxColumn5
        Me.DataGridViewTextBoxColumn5.HeaderText = "نام"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 300
        'DataGridViewTextBoxColumn6
        Me.DataGridViewTextBoxColumn6.HeaderText = "از تاریخ"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 80
        'DataGridViewTextBoxColumn7
        Me.DataGridViewTextBoxColumn7.HeaderText = "تا تاریخ"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 80
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تعریفحسابToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(142, 26)
        'تعریفحسابToolStripMenuItem
        Me.تعریفحسابToolStripMenuItem.Name = "تعریفحسابToolStripMenuItem"
        Me.تعریفحسابToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.تعریفحسابToolStripMenuItem.Text = "تعریف حساب"
        'TabItem2
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "امضا کنندگان"
        'TabControlPanel4
        Me.TabControlPanel4.Controls.Add(Me.GroupPanel6)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(778, 513)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.TabItem4
        'GroupPanel6
        Me.GroupPanel6.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel6.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel6.Controls.Add(Me.Button6)
        Me.GroupPanel6.Controls.Add(Me.DataGridView3)
        Me.GroupPanel6.Controls.Add(Me.Button3)
        Me.GroupPanel6.Controls.Add(Me.LabelX13)
        Me.GroupPanel6.Controls.Add(Me.LabelX12)
        Me.GroupPanel6.Controls.Add(Me.LabelX11)
        Me.GroupPanel6.Controls.Add(Me.LabelX10)
        Me.GroupPanel6.Controls.Add(Me.LabelX9)
        Me.GroupPanel6.Controls.Add(Me.Button2)
        Me.GroupPanel6.Controls.Add(Me.Label9)
        Me.GroupPanel6.Controls.Add(Me.c9)
        Me.GroupPanel6.Controls.Add(Me.LabelX2)
        Me.GroupPanel6.Controls.Add(Me.t_d_t)
        Me.GroupPanel6.Controls.Add(Me.t_d_s)
        Me.GroupPanel6.Controls.Add(Me.c4)
        Me.GroupPanel6.Controls.Add(Me.c5)
        Me.GroupPanel6.Controls.Add(Me.c1)
        Me.GroupPanel6.Controls.Add(Me.c3)
        Me.GroupPanel6.Controls.Add(Me.c2)
        Me.GroupPanel6.Controls.Add(Me.TDa)
        Me.GroupPanel6.Controls.Add(Me.TextboxX_fensaro8)
        Me.GroupPanel6.Controls.Add(Me.TextboxX_fensaro7)
        Me.GroupPanel6.Controls.Add(Me.TextboxX_fensaro6)
        Me.GroupPanel6.Controls.Add(Me.TextboxX_fensaro5)
        Me.GroupPanel6.Controls.Add(Me.TextboxX_fensaro4)
        Me.GroupPanel6.Controls.Add(Me.TGT)
        Me.GroupPanel6.Controls.Add(Me.TextboxX_fensaro3)
        Me.GroupPanel6.Controls.Add(Me.TextboxX_fensaro2)
        Me.GroupPanel6.Controls.Add(Me.TextboxX_fensaro1)
        Me.GroupPanel6.Controls.Add(Me.t11)
        Me.GroupPanel6.Location = New System.Drawing.Point(3, 3)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(772, 506)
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
        Me.GroupPanel6.TabIndex = 3
        'Button6
        Me.Button6.Location = New System.Drawing.Point(299, 171)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(155, 23)
        Me.Button6.TabIndex = 91
        Me.Button6.Text = "آپدیت کد حساب"
        Me.Button6.UseVisualStyleBackColor = True
        'DataGridView3
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn59, Me.Column6, Me.Column8, Me.Column9, Me.Column10})
        Me.DataGridView3.ContextMenuStrip = Me.ContextMenuStrip2
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView3.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridView3.EnableHeadersVisualStyles = False
        Me.DataGridView3.GridColor = System.Drawing.SystemColors.AppWorkspace
        Me.DataGridView3.Location = New System.Drawing.Point(129, 249)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView3.RowHeadersVisible = False
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.Padding = New System.Windows.Forms.Padding(1)
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView3.ShowCellToolTips = False
        Me.DataGridView3.Size = New System.Drawing.Size(508, 249)
        Me.DataGridView3.TabIndex = 55
        'DataGridViewTextBoxColumn3
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn3.HeaderText = "سال"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 4
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 80
        'DataGridViewTextBoxColumn59
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn59.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn59.HeaderText = "تعداد شرکت"
        Me.DataGridViewTextBoxColumn59.MaxInputLength = 4
        Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        Me.DataGridViewTextBoxColumn59.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'Column6
        Me.Column6.HeaderText = "id"
        Me.Column6.Name = "Column6"
        Me.Column6.Visible = False
        'Column8
        Me.Column8.HeaderText = "تعداد دریافت"
        Me.Column8.MaxInputLength = 4
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 90
        'Column9
        Me.Column9.HeaderText = "گزارشات"
        Me.Column9.Name = "Column9"
        Me.Column9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        'Column10
        Me.Column10.HeaderText = "تعداد دبیرخانه"
        Me.Column10.Name = "Column10"
        'ContextMenuStrip2
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.حذفToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(100, 48)
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(99, 22)
        Me.ToolStripMenuItem1.Text = "ایجاد"
        'حذفToolStripMenuItem
        Me.حذفToolStripMenuItem.Name = "حذفToolStripMenuItem"
        Me.حذفToolStripMenuItem.Size = New System.Drawing.Size(99, 22)
        Me.حذفToolStripMenuItem.Text = "حذف"
        'Button3
        Me.Button3.Location = New System.Drawing.Point(129, 171)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(155, 23)
        Me.Button3.TabIndex = 90
        Me.Button3.Text = "آپدیت کد حساب"
        Me.Button3.UseVisualStyleBackColor = True
        'LabelX13
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.Location = New System.Drawing.Point(213, 145)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(64, 15)
        Me.LabelX13.TabIndex = 89
        Me.LabelX13.Text = "تعداد وابسته2"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Center
        'LabelX12
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.Location = New System.Drawing.Point(209, 118)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(68, 15)
        Me.LabelX12.TabIndex = 87
        Me.LabelX12.Text = "تعداد تفصیلی2"
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Center
        'LabelX11
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.Location = New System.Drawing.Point(209, 92)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(68, 15)
        Me.LabelX11.TabIndex = 85
        Me.LabelX11.Text = "تعداد تفصیلی1"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Center
        'LabelX10
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.Location = New System.Drawing.Point(227, 66)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(50, 15)
        Me.LabelX10.TabIndex = 83
        Me.LabelX10.Text = "تعداد معین"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Center
        'LabelX9
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.Location = New System.Drawing.Point(237, 40)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(40, 15)
        Me.LabelX9.TabIndex = 81
        Me.LabelX9.Text = "تعداد کل"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Center
        'Button2
        Me.Button2.Location = New System.Drawing.Point(130, 223)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(83, 23)
        Me.Button2.TabIndex = 79
        Me.Button2.Text = "آپدیت از وب"
        Me.Button2.UseVisualStyleBackColor = True
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(193, 199)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 13)
        Me.Label9.TabIndex = 75
        Me.Label9.Text = "روز کنترل"
        Me.Label9.Visible = False
        'c9
        Me.c9.AutoSize = True
        Me.c9.Location = New System.Drawing.Point(515, 190)
        Me.c9.Name = "c9"
        Me.c9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c9.Size = New System.Drawing.Size(122, 17)
        Me.c9.TabIndex = 74
        Me.c9.TabStop = False
        Me.c9.Text = "امکان ارسال اطلاعات"
        Me.c9.UseVisualStyleBackColor = True
        'LabelX2
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(559, 223)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(78, 15)
        Me.LabelX2.TabIndex = 72
        Me.LabelX2.Text = "استان پیش فرض"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        't_d_t
        Me.t_d_t.Location = New System.Drawing.Point(471, 355)
        Me.t_d_t.Name = "t_d_t"
        Me.t_d_t.Size = New System.Drawing.Size(94, 20)
        Me.t_d_t.TabIndex = 70
        't_d_s
        Me.t_d_s.Location = New System.Drawing.Point(471, 325)
        Me.t_d_s.Name = "t_d_s"
        Me.t_d_s.Size = New System.Drawing.Size(95, 20)
        Me.t_d_s.TabIndex = 69
        'c4
        Me.c4.AutoSize = True
        Me.c4.Location = New System.Drawing.Point(465, 124)
        Me.c4.Name = "c4"
        Me.c4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c4.Size = New System.Drawing.Size(172, 17)
        Me.c4.TabIndex = 35
        Me.c4.Text = "امکان استفاده از سیستم بودجه"
        Me.c4.UseVisualStyleBackColor = True
        'c5
        Me.c5.AutoSize = True
        Me.c5.Location = New System.Drawing.Point(457, 157)
        Me.c5.Name = "c5"
        Me.c5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c5.Size = New System.Drawing.Size(180, 17)
        Me.c5.TabIndex = 34
        Me.c5.TabStop = False
        Me.c5.Text = "امکان استفاده از کنترل و چاپ چک"
        Me.c5.UseVisualStyleBackColor = True
        'c1
        Me.c1.AutoSize = True
        Me.c1.Location = New System.Drawing.Point(453, 25)
        Me.c1.Name = "c1"
        Me.c1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c1.Size = New System.Drawing.Size(184, 17)
        Me.c1.TabIndex = 33
        Me.c1.TabStop = False
        Me.c1.Text = "امکان استفاده از حسابهای وابسته"
        Me.c1.UseVisualStyleBackColor = True
        'c3
        Me.c3.AutoSize = True
        Me.c3.Location = New System.Drawing.Point(511, 91)
        Me.c3.Name = "c3"
        Me.c3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c3.Size = New System.Drawing.Size(126, 17)
        Me.c3.TabIndex = 32
        Me.c3.TabStop = False
        Me.c3.Text = "امکان استفاده از پروژه"
        Me.c3.UseVisualStyleBackColor = True
        'c2
        Me.c2.AutoSize = True
        Me.c2.Location = New System.Drawing.Point(480, 58)
        Me.c2.Name = "c2"
        Me.c2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c2.Size = New System.Drawing.Size(157, 17)
        Me.c2.TabIndex = 31
        Me.c2.TabStop = False
        Me.c2.Text = "امکان استفاده از مراکز هزینه"
        Me.c2.UseVisualStyleBackColor = True
        'TDa
        Me.TDa.Location = New System.Drawing.Point(444, 378)
        Me.TDa.Name = "TDa"
        Me.TDa.Size = New System.Drawing.Size(100, 20)
        Me.TDa.TabIndex = 78
        'TextboxX_fensaro8
        Me.TextboxX_fensaro8.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextboxX_fensaro8.Location = New System.Drawing.Point(129, 145)
        Me.TextboxX_fensaro8.MaxLength = 1
        Me.TextboxX_fensaro8.Name = "TextboxX_fensaro8"
        Me.TextboxX_fensaro8.Size = New System.Drawing.Size(78, 20)
        Me.TextboxX_fensaro8.TabIndex = 88
        Me.TextboxX_fensaro8.type = calriro.fensaroTexbox.type.Numeric
        Me.TextboxX_fensaro8.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        'TextboxX_fensaro7
        Me.TextboxX_fensaro7.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextboxX_fensaro7.Location = New System.Drawing.Point(129, 117)
        Me.TextboxX_fensaro7.MaxLength = 1
        Me.TextboxX_fensaro7.Name = "TextboxX_fensaro7"
        Me.TextboxX_fensaro7.Size = New System.Drawing.Size(78, 20)
        Me.TextboxX_fensaro7.TabIndex = 86
        Me.TextboxX_fensaro7.type = calriro.fensaroTexbox.type.Numeric
        Me.TextboxX_fensaro7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        'TextboxX_fensaro6
        Me.TextboxX_fensaro6.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextboxX_fensaro6.Location = New System.Drawing.Point(129, 91)
        Me.TextboxX_fensaro6.MaxLength = 1
        Me.TextboxX_fensaro6.Name = "TextboxX_fensaro6"
        Me.TextboxX_fensaro6.Size = New System.Drawing.Size(78, 20)
        Me.TextboxX_fensaro6.TabIndex = 84
        Me.TextboxX_fensaro6.type = calriro.fensaroTexbox.type.Numeric
        Me.TextboxX_fensaro6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        'TextboxX_fensaro5
        Me.TextboxX_fensaro5.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextboxX_fensaro5.Location = New System.Drawing.Point(129, 65)
        Me.TextboxX_fensaro5.MaxLength = 1
        Me.TextboxX_fensaro5.Name = "TextboxX_fensaro5"
        Me.TextboxX_fensaro5.Size = New System.Drawing.Size(78, 20)
        Me.TextboxX_fensaro5.TabIndex = 82
        Me.TextboxX_fensaro5.type = calriro.fensaroTexbox.type.Numeric
        Me.TextboxX_fensaro5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        'TextboxX_fensaro4
        Me.TextboxX_fensaro4.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextboxX_fensaro4.Location = New System.Drawing.Point(129, 39)
        Me.TextboxX_fensaro4.MaxLength = 1
        Me.TextboxX_fensaro4.Name = "TextboxX_fensaro4"
        Me.TextboxX_fensaro4.Size = New System.Drawing.Size(78, 20)
        Me.TextboxX_fensaro4.TabIndex = 80
        Me.TextboxX_fensaro4.type = calriro.fensaroTexbox.type.Numeric
        Me.TextboxX_fensaro4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        'TGT
        Me.TGT.BackColor = System.Drawing.Color.White
        Me.TGT.Border.Class = "TextBoxBorder"
        Me.TGT.Enabled = False
        Me.TGT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TGT.Location = New System.Drawing.Point(517, 434)
        Me.TGT.MaxLength = 4
        Me.TGT.Name = "TGT"
        Me.TGT.Size = New System.Drawing.Size(19, 20)
        Me.TGT.TabIndex = 77
        Me.TGT.type = calriro.fensaroTexbox.type.Normal
        Me.TGT.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        'TextboxX_fensaro3
        Me.TextboxX_fensaro3.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextboxX_fensaro3.Location = New System.Drawing.Point(130, 197)
        Me.TextboxX_fensaro3.MaxLength = 2
        Me.TextboxX_fensaro3.Name = "TextboxX_fensaro3"
        Me.TextboxX_fensaro3.Size = New System.Drawing.Size(45, 20)
        Me.TextboxX_fensaro3.TabIndex = 76
        Me.TextboxX_fensaro3.type = calriro.fensaroTexbox.type.Numeric
        Me.TextboxX_fensaro3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        'TextboxX_fensaro2
        Me.TextboxX_fensaro2.BackColor = System.Drawing.Color.White
        Me.TextboxX_fensaro2.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro2.Enabled = False
        Me.TextboxX_fensaro2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextboxX_fensaro2.Location = New System.Drawing.Point(219, 223)
        Me.TextboxX_fensaro2.MaxLength = 4
        Me.TextboxX_fensaro2.Name = "TextboxX_fensaro2"
        Me.TextboxX_fensaro2.Size = New System.Drawing.Size(274, 20)
        Me.TextboxX_fensaro2.TabIndex = 73
        Me.TextboxX_fensaro2.type = calriro.fensaroTexbox.type.Normal
        Me.TextboxX_fensaro2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        'TextboxX_fensaro1
        Me.TextboxX_fensaro1.Border.Class = "TextBoxBorder"
        Me.TextboxX_fensaro1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextboxX_fensaro1.Location = New System.Drawing.Point(491, 223)
        Me.TextboxX_fensaro1.MaxLength = 4
        Me.TextboxX_fensaro1.Name = "TextboxX_fensaro1"
        Me.TextboxX_fensaro1.ShortcutsEnabled = False
        Me.TextboxX_fensaro1.Size = New System.Drawing.Size(62, 20)
        Me.TextboxX_fensaro1.TabIndex = 71
        Me.TextboxX_fensaro1.type = calriro.fensaroTexbox.type.Normal
        Me.TextboxX_fensaro1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextboxX_fensaro1.WatermarkText = "انتخاب با F1 یا با F2"
        't11
        Me.t11.Border.Class = "TextBoxBorder"
        Me.t11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.t11.Location = New System.Drawing.Point(-53, 19)
        Me.t11.MaxLength = 2
        Me.t11.Name = "t11"
        Me.t11.Size = New System.Drawing.Size(45, 20)
        Me.t11.TabIndex = 46
        Me.t11.type = calriro.fensaroTexbox.type.Normal
        Me.t11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        'TabItem4
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "تنظیمات چکاد"
        'TabControlPanel3
        Me.TabControlPanel3.Controls.Add(Me.StatusStrip1)
        Me.TabControlPanel3.Controls.Add(Me.DataGridView1)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(778, 513)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 3
        Me.TabControlPanel3.TabItem = Me.TabItem3
        'StatusStrip1
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(1, 490)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(776, 22)
        Me.StatusStrip1.TabIndex = 58
        Me.StatusStrip1.Text = "StatusStrip1"
        'ToolStripStatusLabel1
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(116, 17)
        Me.ToolStripStatusLabel1.Text = "انتخاب  کد حساب با F1"
        'DataGridView1
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn58, Me.DataGridViewTextBoxColumn61, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column7, Me.Column1})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.SystemColors.AppWorkspace
        Me.DataGridView1.Location = New System.Drawing.Point(5, 4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.Padding = New System.Windows.Forms.Padding(1)
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridView1.ShowCellToolTips = False
        Me.DataGridView1.Size = New System.Drawing.Size(768, 483)
        Me.DataGridView1.TabIndex = 39
        'DataGridViewTextBoxColumn58
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn58.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn58.HeaderText = "ردیف"
        Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        Me.DataGridViewTextBoxColumn58.ReadOnly = True
        Me.DataGridViewTextBoxColumn58.Width = 50
        'DataGridViewTextBoxColumn61
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn61.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn61.HeaderText = "نام حساب"
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        Me.DataGridViewTextBoxColumn61.ReadOnly = True
        Me.DataGridViewTextBoxColumn61.Width = 550
        'Column2
        Me.Column2.HeaderText = "کد حساب"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 140
        'Column3
        Me.Column3.HeaderText = "c_g"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        'Column4
        Me.Column4.HeaderText = "c_k"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        'Column5
        Me.Column5.HeaderText = "c_m"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        'Column7
        Me.Column7.HeaderText = "c_t"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        'Column1
        Me.Column1.HeaderText = "c_t2"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        'TabItem3
        Me.TabItem3.AttachedControl = Me.TabControlPanel3
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "کدینگ"
        'TabControlPanel6
        Me.TabControlPanel6.Controls.Add(Me.TabControlPanel7)
        Me.TabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel6.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel6.Name = "TabControlPanel6"
        Me.TabControlPanel6.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel6.Size = New System.Drawing.Size(778, 513)
        Me.TabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel6.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel6.Style.GradientAngle = 90
        Me.TabControlPanel6.TabIndex = 6
        Me.TabControlPanel6.TabItem = Me.TabItem7
        'TabControlPanel7
        Me.TabControlPanel7.Controls.Add(Me.GroupPanel10)
        Me.TabControlPanel7.Controls.Add(Me.GroupPanel8)
        Me.TabControlPanel7.Controls.Add(Me.DataGridView4)
        Me.TabControlPanel7.Controls.Add(Me.BindingNavigator3)
        Me.TabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel7.Location = New System.Drawing.Point(1, 1)
        Me.TabControlPanel7.Name = "TabControlPanel7"
        Me.TabControlPanel7.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel7.Size = New System.Drawing.Size(776, 511)
        Me.TabControlPanel7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel7.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel7.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel7.Style.GradientAngle = 90
        Me.TabControlPanel7.TabIndex = 7
        Me.TabControlPanel7.TabItem = Me.TabItem7
        'GroupPanel10
        Me.GroupPanel10.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel10.CanvasColor = System.Drawing.SystemColors.Control
    End Sub

End Class
