Partial Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridView1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Frm_Ev_Ahkam))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.DataGridView1 = New Janus.Windows.GridEX.GridEX
        Me.TDeh = New fensaro.TextboxX_fensaroAll
        Me.LDeh = New DevComponents.DotNetBar.LabelX
        Me.CheckBx3 = New CheckBx.CheckBx
        Me.CheckBx2 = New CheckBx.CheckBx
        Me.CheckBx1 = New CheckBx.CheckBx
        Me.t1 = New fensaro.TextboxX_fensaroAll
        Me.t3 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.sayer_btn = New DevComponents.DotNetBar.ButtonX
        Me.hogogMazaya_btn = New DevComponents.DotNetBar.ButtonX
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.c1 = New combobox_fensaro.combobox_fensaro
        Me.t2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.Button1 = New System.Windows.Forms.Button
        Me.moshakhasat_btn = New DevComponents.DotNetBar.ButtonX
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
        Me.فرمت1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ناظرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.فرمتسایر2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.فرمتمسئولمالیتماموقتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.کارکنانآتشنشانیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.کارکناندهیاریفرمت2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.فرمتدهیارومسئولمالی2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.فرمتمسئولمالیدائمی2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.تعریفپرسنلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.جایگذاریخصوصیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSplitButton3 = New System.Windows.Forms.ToolStripSplitButton
        Me.فرمت1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.فرمت2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.خدماتکشوریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.قانونخاصToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.قانونکارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.کارمعینمشخصToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.نظامهماهنگپرداختToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Default
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.DataGridView1)
        Me.PanelEx1.Controls.Add(Me.TDeh)
        Me.PanelEx1.Controls.Add(Me.LDeh)
        Me.PanelEx1.Controls.Add(Me.CheckBx3)
        Me.PanelEx1.Controls.Add(Me.CheckBx2)
        Me.PanelEx1.Controls.Add(Me.CheckBx1)
        Me.PanelEx1.Controls.Add(Me.t1)
        Me.PanelEx1.Controls.Add(Me.t3)
        Me.PanelEx1.Controls.Add(Me.sayer_btn)
        Me.PanelEx1.Controls.Add(Me.hogogMazaya_btn)
        Me.PanelEx1.Controls.Add(Me.LabelX9)
        Me.PanelEx1.Controls.Add(Me.c1)
        Me.PanelEx1.Controls.Add(Me.t2)
        Me.PanelEx1.Controls.Add(Me.LabelX10)
        Me.PanelEx1.Controls.Add(Me.Button1)
        Me.PanelEx1.Controls.Add(Me.moshakhasat_btn)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.GroupBox1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(581, 692)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.DataGridView1.AlternatingColors = True
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridView1_DesignTimeLayout.LayoutString = resources.GetString("DataGridView1_DesignTimeLayout.LayoutString")
        Me.DataGridView1.DesignTimeLayout = DataGridView1_DesignTimeLayout
        Me.DataGridView1.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.DataGridView1.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.DataGridView1.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.DataGridView1.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.DataGridView1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.DataGridView1.GroupByBoxVisible = False
        Me.DataGridView1.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.DataGridView1.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.DataGridView1.Location = New System.Drawing.Point(6, 57)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DataGridView1.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.ScrollBarWidth = 17
        Me.DataGridView1.Size = New System.Drawing.Size(569, 432)
        Me.DataGridView1.TabIndex = 252
        Me.DataGridView1.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
        Me.DataGridView1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'TDeh
        '
        Me.TDeh.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TDeh.Border.Class = "TextBoxBorder"
        Me.TDeh.Location = New System.Drawing.Point(185, 1)
        Me.TDeh.MaxLength = 200
        Me.TDeh.Name = "TDeh"
        Me.TDeh.NoeEjbariAll = fensaro.NoeEjbariAll.Azad
        Me.TDeh.ReadOnly = True
        Me.TDeh.ShortcutsEnabled = False
        Me.TDeh.Size = New System.Drawing.Size(357, 20)
        Me.TDeh.TabIndex = 250
        Me.TDeh.TypeAll = fensaro.TypeAll.String
        Me.TDeh.WatermarkText = "انتخاب با F1"
        '
        'LDeh
        '
        Me.LDeh.AutoSize = True
        Me.LDeh.BackColor = System.Drawing.Color.Transparent
        Me.LDeh.Location = New System.Drawing.Point(542, 3)
        Me.LDeh.Name = "LDeh"
        Me.LDeh.Size = New System.Drawing.Size(35, 15)
        Me.LDeh.TabIndex = 249
        Me.LDeh.Text = "دهیاری"
        '
        'CheckBx3
        '
        Me.CheckBx3.AutoSendFocus = CheckBx.autoSendFocus.فوکوس_میشود
        Me.CheckBx3.AutoSize = True
        Me.CheckBx3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBx3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBx3.Location = New System.Drawing.Point(496, 36)
        Me.CheckBx3.Name = "CheckBx3"
        Me.CheckBx3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBx3.Size = New System.Drawing.Size(73, 15)
        Me.CheckBx3.TabIndex = 220
        Me.CheckBx3.Text = "انتخاب همه"
        Me.CheckBx3.Visible = False
        '
        'CheckBx2
        '
        Me.CheckBx2.AutoSendFocus = CheckBx.autoSendFocus.فوکوس_میشود
        Me.CheckBx2.AutoSize = True
        Me.CheckBx2.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.CheckBx2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBx2.Location = New System.Drawing.Point(542, 59)
        Me.CheckBx2.Name = "CheckBx2"
        Me.CheckBx2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBx2.Size = New System.Drawing.Size(0, 0)
        Me.CheckBx2.TabIndex = 219
        '
        'CheckBx1
        '
        Me.CheckBx1.AutoSendFocus = CheckBx.autoSendFocus.فوکوس_میشود
        Me.CheckBx1.AutoSize = True
        Me.CheckBx1.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBx1.Location = New System.Drawing.Point(542, 60)
        Me.CheckBx1.Name = "CheckBx1"
        Me.CheckBx1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBx1.Size = New System.Drawing.Size(0, 0)
        Me.CheckBx1.TabIndex = 218
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Location = New System.Drawing.Point(386, 469)
        Me.t1.MaxLength = 10
        Me.t1.Name = "t1"
        Me.t1.NoeEjbariAll = fensaro.NoeEjbariAll.Azad
        Me.t1.ShortcutsEnabled = False
        Me.t1.Size = New System.Drawing.Size(89, 20)
        Me.t1.TabIndex = 209
        Me.t1.TypeAll = fensaro.TypeAll.IntegerNumeric
        Me.t1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t1.WatermarkText = "کد"
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.Location = New System.Drawing.Point(64, 469)
        Me.t3.MaxLength = 50
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(199, 20)
        Me.t3.TabIndex = 217
        Me.t3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t3.WatermarkText = "نام خانوادگی"
        '
        'sayer_btn
        '
        Me.sayer_btn.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.sayer_btn.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.sayer_btn.Location = New System.Drawing.Point(165, 657)
        Me.sayer_btn.Name = "sayer_btn"
        Me.sayer_btn.Size = New System.Drawing.Size(75, 35)
        Me.sayer_btn.TabIndex = 113
        Me.sayer_btn.Text = "سایر عوامل"
        '
        'hogogMazaya_btn
        '
        Me.hogogMazaya_btn.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.hogogMazaya_btn.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.hogogMazaya_btn.Location = New System.Drawing.Point(86, 657)
        Me.hogogMazaya_btn.Name = "hogogMazaya_btn"
        Me.hogogMazaya_btn.Size = New System.Drawing.Size(75, 35)
        Me.hogogMazaya_btn.TabIndex = 112
        Me.hogogMazaya_btn.Text = "حقوق و مزایا"
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.Location = New System.Drawing.Point(326, 31)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(32, 15)
        Me.LabelX9.TabIndex = 213
        Me.LabelX9.Text = "پرسنل"
        '
        'c1
        '
        Me.c1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c1.FormattingEnabled = True
        Me.c1.Items.AddRange(New Object() {"فعال", "غیر فعال"})
        Me.c1.Location = New System.Drawing.Point(222, 30)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(98, 21)
        Me.c1.TabIndex = 212
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Location = New System.Drawing.Point(262, 469)
        Me.t2.MaxLength = 50
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(125, 20)
        Me.t2.TabIndex = 211
        Me.t2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.t2.WatermarkText = "نام"
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.Location = New System.Drawing.Point(479, 471)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(37, 15)
        Me.LabelX10.TabIndex = 210
        Me.LabelX10.Text = "جستجو"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-84, 582)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'moshakhasat_btn
        '
        Me.moshakhasat_btn.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.moshakhasat_btn.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.moshakhasat_btn.Location = New System.Drawing.Point(8, 657)
        Me.moshakhasat_btn.Name = "moshakhasat_btn"
        Me.moshakhasat_btn.Size = New System.Drawing.Size(75, 35)
        Me.moshakhasat_btn.TabIndex = 111
        Me.moshakhasat_btn.Text = "مشخصات حکم"
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripButton1, Me.ToolStripButton5, Me.ToolStripSplitButton1, Me.ToolStripSplitButton2, Me.ToolStripButton3, Me.ToolStripButton2, Me.ToolStripSplitButton3, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripSeparator2, Me.ToolStripButton12, Me.ToolStripSeparator4})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(581, 25)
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
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "حذف - F5"
        Me.ToolStripButton5.Visible = False
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.فرمت1ToolStripMenuItem, Me.ناظرToolStripMenuItem, Me.فرمتسایر2ToolStripMenuItem, Me.فرمتمسئولمالیتماموقتToolStripMenuItem, Me.کارکنانآتشنشانیToolStripMenuItem, Me.کارکناندهیاریفرمت2ToolStripMenuItem, Me.فرمتدهیارومسئولمالی2ToolStripMenuItem, Me.فرمتمسئولمالیدائمی2ToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton1.Text = "ToolStripSplitButton1"
        '
        'فرمت1ToolStripMenuItem
        '
        Me.فرمت1ToolStripMenuItem.Name = "فرمت1ToolStripMenuItem"
        Me.فرمت1ToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.فرمت1ToolStripMenuItem.Text = "فرمت دهیار و مسئول مالی"
        '
        'ناظرToolStripMenuItem
        '
        Me.ناظرToolStripMenuItem.Name = "ناظرToolStripMenuItem"
        Me.ناظرToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.ناظرToolStripMenuItem.Text = "فرمت سایر1"
        Me.ناظرToolStripMenuItem.Visible = False
        '
        'فرمتسایر2ToolStripMenuItem
        '
        Me.فرمتسایر2ToolStripMenuItem.Name = "فرمتسایر2ToolStripMenuItem"
        Me.فرمتسایر2ToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.فرمتسایر2ToolStripMenuItem.Text = "فرمت سایر2"
        Me.فرمتسایر2ToolStripMenuItem.Visible = False
        '
        'فرمتمسئولمالیتماموقتToolStripMenuItem
        '
        Me.فرمتمسئولمالیتماموقتToolStripMenuItem.Name = "فرمتمسئولمالیتماموقتToolStripMenuItem"
        Me.فرمتمسئولمالیتماموقتToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.فرمتمسئولمالیتماموقتToolStripMenuItem.Text = "فرمت مسئول مالی دائمی"
        Me.فرمتمسئولمالیتماموقتToolStripMenuItem.Visible = False
        '
        'کارکنانآتشنشانیToolStripMenuItem
        '
        Me.کارکنانآتشنشانیToolStripMenuItem.Name = "کارکنانآتشنشانیToolStripMenuItem"
        Me.کارکنانآتشنشانیToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.کارکنانآتشنشانیToolStripMenuItem.Text = "کارکنان دهیاری"
        '
        'کارکناندهیاریفرمت2ToolStripMenuItem
        '
        Me.کارکناندهیاریفرمت2ToolStripMenuItem.Name = "کارکناندهیاریفرمت2ToolStripMenuItem"
        Me.کارکناندهیاریفرمت2ToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.کارکناندهیاریفرمت2ToolStripMenuItem.Text = "کارکنان دهیاری فرمت2"
        '
        'فرمتدهیارومسئولمالی2ToolStripMenuItem
        '
        Me.فرمتدهیارومسئولمالی2ToolStripMenuItem.Name = "فرمتدهیارومسئولمالی2ToolStripMenuItem"
        Me.فرمتدهیارومسئولمالی2ToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.فرمتدهیارومسئولمالی2ToolStripMenuItem.Text = "فرمت دهیار و مسئول مالی2"
        Me.فرمتدهیارومسئولمالی2ToolStripMenuItem.Visible = False
        '
        'فرمتمسئولمالیدائمی2ToolStripMenuItem
        '
        Me.فرمتمسئولمالیدائمی2ToolStripMenuItem.Name = "فرمتمسئولمالیدائمی2ToolStripMenuItem"
        Me.فرمتمسئولمالیدائمی2ToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.فرمتمسئولمالیدائمی2ToolStripMenuItem.Text = "فرمت مسئول مالی دائمی2"
        Me.فرمتمسئولمالیدائمی2ToolStripMenuItem.Visible = False
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.ToolStripSplitButton2.Image = CType(resources.GetObject("ToolStripSplitButton2.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton2.Text = "ToolStripSplitButton1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem2.Text = "چاپ حکم"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ارسال به اکسل فرمت 1"
        Me.ToolStripButton3.Visible = False
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ارسال به اکسل فرمت 2"
        Me.ToolStripButton2.Visible = False
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "&جدید - F2"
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridView2)
        Me.GroupBox1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.GroupBox1.Location = New System.Drawing.Point(4, 491)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(573, 160)
        Me.GroupBox1.TabIndex = 214
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "احکام پرسنل"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn8, Me.Column1})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.MidnightBlue
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.Location = New System.Drawing.Point(4, 21)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(564, 134)
        Me.DataGridView2.TabIndex = 208
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn11.HeaderText = "نوع حکم"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 130
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn4.HeaderText = "شماره حکم"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn5.HeaderText = "تاریخ صدور"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn10.HeaderText = "تاریخ اجرا"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 80
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn8.HeaderText = "نوع استخدام"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 153
        '
        'Column1
        '
        Me.Column1.HeaderText = "کد استخدام"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تعریفپرسنلToolStripMenuItem, Me.جایگذاریخصوصیاتToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(149, 48)
        '
        'تعریفپرسنلToolStripMenuItem
        '
        Me.تعریفپرسنلToolStripMenuItem.Name = "تعریفپرسنلToolStripMenuItem"
        Me.تعریفپرسنلToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.تعریفپرسنلToolStripMenuItem.Text = "اطلاعات پرسنل"
        '
        'جایگذاریخصوصیاتToolStripMenuItem
        '
        Me.جایگذاریخصوصیاتToolStripMenuItem.Name = "جایگذاریخصوصیاتToolStripMenuItem"
        Me.جایگذاریخصوصیاتToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.جایگذاریخصوصیاتToolStripMenuItem.Text = "جایگذاری حکم"
        Me.جایگذاریخصوصیاتToolStripMenuItem.Visible = False
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(118, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(117, 22)
        Me.ToolStripMenuItem1.Text = "کپی حکم"
        '
        'ToolStripSplitButton3
        '
        Me.ToolStripSplitButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.فرمت1ToolStripMenuItem1, Me.فرمت2ToolStripMenuItem, Me.ToolStripSeparator3, Me.خدماتکشوریToolStripMenuItem, Me.قانونخاصToolStripMenuItem, Me.قانونکارToolStripMenuItem, Me.کارمعینمشخصToolStripMenuItem, Me.نظامهماهنگپرداختToolStripMenuItem})
        Me.ToolStripSplitButton3.Image = CType(resources.GetObject("ToolStripSplitButton3.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton3.Name = "ToolStripSplitButton3"
        Me.ToolStripSplitButton3.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton3.Text = "ارسال به اکسل"
        '
        'فرمت1ToolStripMenuItem1
        '
        Me.فرمت1ToolStripMenuItem1.Name = "فرمت1ToolStripMenuItem1"
        Me.فرمت1ToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.فرمت1ToolStripMenuItem1.Text = "فرمت1"
        '
        'فرمت2ToolStripMenuItem
        '
        Me.فرمت2ToolStripMenuItem.Name = "فرمت2ToolStripMenuItem"
        Me.فرمت2ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.فرمت2ToolStripMenuItem.Text = "فرمت2"
        '
        'خدماتکشوریToolStripMenuItem
        '
        Me.خدماتکشوریToolStripMenuItem.Name = "خدماتکشوریToolStripMenuItem"
        Me.خدماتکشوریToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.خدماتکشوریToolStripMenuItem.Text = "خدمات کشوری"
        '
        'قانونخاصToolStripMenuItem
        '
        Me.قانونخاصToolStripMenuItem.Name = "قانونخاصToolStripMenuItem"
        Me.قانونخاصToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.قانونخاصToolStripMenuItem.Text = "قانون خاص"
        '
        'قانونکارToolStripMenuItem
        '
        Me.قانونکارToolStripMenuItem.Name = "قانونکارToolStripMenuItem"
        Me.قانونکارToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.قانونکارToolStripMenuItem.Text = "قانون کار"
        '
        'کارمعینمشخصToolStripMenuItem
        '
        Me.کارمعینمشخصToolStripMenuItem.Name = "کارمعینمشخصToolStripMenuItem"
        Me.کارمعینمشخصToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.کارمعینمشخصToolStripMenuItem.Text = "کار معین مشخص"
        '
        'نظامهماهنگپرداختToolStripMenuItem
        '
        Me.نظامهماهنگپرداختToolStripMenuItem.Name = "نظامهماهنگپرداختToolStripMenuItem"
        Me.نظامهماهنگپرداختToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.نظامهماهنگپرداختToolStripMenuItem.Text = "نظام هماهنگ پرداخت"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(177, 6)
        '
        'F_Frm_Ev_Ahkam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(581, 692)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(589, 726)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(589, 718)
        Me.Name = "F_Frm_Ev_Ahkam"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                      حکم کارگزینی انفرادی"
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
