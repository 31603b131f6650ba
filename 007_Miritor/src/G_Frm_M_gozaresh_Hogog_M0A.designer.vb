Partial Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    'اين رويه براي ويرايشگر فرم ويندوز لازم است.
    'وضعيت ويرايشگر فرم ويندوز مرتبطست.
    'با استفاده از آن ميتوانيد آنرا اصلاح كنيد.
    'از ويرايشگر كد براي تغيير دادن آن استفاده نكنيد.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(G_Frm_M_gozaresh_Hogog_M0A))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.editToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSplitButton3 = New System.Windows.Forms.ToolStripSplitButton
        Me.چاپخالیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.پایانکارفردیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.چاپپایانکارکلیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعرفهانجامکارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.پایانکارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.فوقالعادهکاراییToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.چاپلستمابهالتفاوتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton
        Me.فرمت1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.فرمت2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.یکپرسنلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.همهپرسنلبدوناضافهکاریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تسهیمبههمهدهیاریهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.یکپرسنلکارکناندائمیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.همهپرسنلفرمت2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
        Me.فرمت1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.فرمت2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.نحوهمحاسبهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.یکپرسنلA5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelEx2.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx2.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx2.Controls.Add(Me.DataGridView1)
        Me.PanelEx2.Controls.Add(Me.LabelX1)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1011, 661)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 246
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.SaveToolStripButton, Me.editToolStripButton, Me.ToolStripSplitButton3, Me.ToolStripButton4, Me.ToolStripSplitButton2, Me.ToolStripSplitButton1, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton11, Me.ToolStripButton1, Me.ToolStripButton9, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripLabel1, Me.ToolStripLabel2, Me.ToolStripButton3, Me.ToolStripLabel3, Me.ToolStripLabel4, Me.ToolStripButton10, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(1011, 25)
        Me.BindingNavigator1.TabIndex = 217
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
        Me.SaveToolStripButton.Visible = False
        '
        'editToolStripButton
        '
        Me.editToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.editToolStripButton.Image = CType(resources.GetObject("editToolStripButton.Image"), System.Drawing.Image)
        Me.editToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.editToolStripButton.Name = "editToolStripButton"
        Me.editToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.editToolStripButton.Text = "&اصلاح - F8"
        Me.editToolStripButton.Visible = False
        '
        'ToolStripSplitButton3
        '
        Me.ToolStripSplitButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.چاپخالیToolStripMenuItem, Me.پایانکارفردیToolStripMenuItem, Me.چاپپایانکارکلیToolStripMenuItem, Me.تعرفهانجامکارToolStripMenuItem, Me.پایانکارToolStripMenuItem, Me.فوقالعادهکاراییToolStripMenuItem, Me.چاپلستمابهالتفاوتToolStripMenuItem})
        Me.ToolStripSplitButton3.Image = CType(resources.GetObject("ToolStripSplitButton3.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton3.Name = "ToolStripSplitButton3"
        Me.ToolStripSplitButton3.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton3.Text = "چاپ متفرقه"
        '
        'چاپخالیToolStripMenuItem
        '
        Me.چاپخالیToolStripMenuItem.Name = "چاپخالیToolStripMenuItem"
        Me.چاپخالیToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.چاپخالیToolStripMenuItem.Text = "چاپ خالی"
        '
        'پایانکارفردیToolStripMenuItem
        '
        Me.پایانکارفردیToolStripMenuItem.Name = "پایانکارفردیToolStripMenuItem"
        Me.پایانکارفردیToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.پایانکارفردیToolStripMenuItem.Text = " پایان کار فردی"
        '
        'چاپپایانکارکلیToolStripMenuItem
        '
        Me.چاپپایانکارکلیToolStripMenuItem.Name = "چاپپایانکارکلیToolStripMenuItem"
        Me.چاپپایانکارکلیToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.چاپپایانکارکلیToolStripMenuItem.Text = "چاپ پایان کار کلی"
        '
        'تعرفهانجامکارToolStripMenuItem
        '
        Me.تعرفهانجامکارToolStripMenuItem.Name = "تعرفهانجامکارToolStripMenuItem"
        Me.تعرفهانجامکارToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.تعرفهانجامکارToolStripMenuItem.Text = "تعرفه انجام کار"
        '
        'پایانکارToolStripMenuItem
        '
        Me.پایانکارToolStripMenuItem.Name = "پایانکارToolStripMenuItem"
        Me.پایانکارToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.پایانکارToolStripMenuItem.Text = "پایان کار"
        '
        'فوقالعادهکاراییToolStripMenuItem
        '
        Me.فوقالعادهکاراییToolStripMenuItem.Name = "فوقالعادهکاراییToolStripMenuItem"
        Me.فوقالعادهکاراییToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.فوقالعادهکاراییToolStripMenuItem.Text = "فوق العاده کارایی"
        '
        'چاپلستمابهالتفاوتToolStripMenuItem
        '
        Me.چاپلستمابهالتفاوتToolStripMenuItem.Name = "چاپلستمابهالتفاوتToolStripMenuItem"
        Me.چاپلستمابهالتفاوتToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.چاپلستمابهالتفاوتToolStripMenuItem.Text = "چاپ لست  مابه التفاوت"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "چاپ فیش حقوق کلیه پرسنل"
        Me.ToolStripButton4.Visible = False
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.فرمت1ToolStripMenuItem1, Me.فرمت2ToolStripMenuItem1, Me.یکپرسنلToolStripMenuItem, Me.همهپرسنلبدوناضافهکاریToolStripMenuItem, Me.تسهیمبههمهدهیاریهاToolStripMenuItem, Me.یکپرسنلکارکناندائمیToolStripMenuItem, Me.همهپرسنلفرمت2ToolStripMenuItem, Me.یکپرسنلA5ToolStripMenuItem})
        Me.ToolStripSplitButton2.Image = CType(resources.GetObject("ToolStripSplitButton2.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton2.Text = "چاپ فیش حقوق"
        '
        'فرمت1ToolStripMenuItem1
        '
        Me.فرمت1ToolStripMenuItem1.Name = "فرمت1ToolStripMenuItem1"
        Me.فرمت1ToolStripMenuItem1.Size = New System.Drawing.Size(213, 22)
        Me.فرمت1ToolStripMenuItem1.Text = "همه پرسنل فرمت1"
        '
        'فرمت2ToolStripMenuItem1
        '
        Me.فرمت2ToolStripMenuItem1.Name = "فرمت2ToolStripMenuItem1"
        Me.فرمت2ToolStripMenuItem1.Size = New System.Drawing.Size(213, 22)
        Me.فرمت2ToolStripMenuItem1.Text = "همه پرسنل فرمت2"
        '
        'یکپرسنلToolStripMenuItem
        '
        Me.یکپرسنلToolStripMenuItem.Name = "یکپرسنلToolStripMenuItem"
        Me.یکپرسنلToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.یکپرسنلToolStripMenuItem.Text = "یک پرسنل"
        '
        'همهپرسنلبدوناضافهکاریToolStripMenuItem
        '
        Me.همهپرسنلبدوناضافهکاریToolStripMenuItem.Name = "همهپرسنلبدوناضافهکاریToolStripMenuItem"
        Me.همهپرسنلبدوناضافهکاریToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.همهپرسنلبدوناضافهکاریToolStripMenuItem.Text = "همه پرسنل بدون اضافه کاری"
        '
        'تسهیمبههمهدهیاریهاToolStripMenuItem
        '
        Me.تسهیمبههمهدهیاریهاToolStripMenuItem.Name = "تسهیمبههمهدهیاریهاToolStripMenuItem"
        Me.تسهیمبههمهدهیاریهاToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.تسهیمبههمهدهیاریهاToolStripMenuItem.Text = "تسهیم به همه دهیاری ها"
        '
        'یکپرسنلکارکناندائمیToolStripMenuItem
        '
        Me.یکپرسنلکارکناندائمیToolStripMenuItem.Name = "یکپرسنلکارکناندائمیToolStripMenuItem"
        Me.یکپرسنلکارکناندائمیToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.یکپرسنلکارکناندائمیToolStripMenuItem.Text = "یک پرسنل کارکنان دائمی"
        '
        'همهپرسنلفرمت2ToolStripMenuItem
        '
        Me.همهپرسنلفرمت2ToolStripMenuItem.Name = "همهپرسنلفرمت2ToolStripMenuItem"
        Me.همهپرسنلفرمت2ToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.همهپرسنلفرمت2ToolStripMenuItem.Text = "همه پرسنل فرمت3"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.فرمت1ToolStripMenuItem, Me.فرمت2ToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton1.Text = "&چاپ لیست حقوق و مزایا - F6"
        '
        'فرمت1ToolStripMenuItem
        '
        Me.فرمت1ToolStripMenuItem.Name = "فرمت1ToolStripMenuItem"
        Me.فرمت1ToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.فرمت1ToolStripMenuItem.Text = "فرمت1"
        '
        'فرمت2ToolStripMenuItem
        '
        Me.فرمت2ToolStripMenuItem.Name = "فرمت2ToolStripMenuItem"
        Me.فرمت2ToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.فرمت2ToolStripMenuItem.Text = "فرمت2"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "&چاپ لیست حقوق و مزایا - F6"
        Me.ToolStripButton7.Visible = False
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "پیش نمایش فیش حقوق همه پرسنل"
        Me.ToolStripButton8.Visible = False
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "پیش نمایش فیش حقوق همه پرسنل فرمت2"
        Me.ToolStripButton11.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "چاپ فیش حقوق"
        Me.ToolStripButton1.Visible = False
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
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(59, 22)
        Me.ToolStripButton5.Text = "چاپ خالی"
        Me.ToolStripButton5.Visible = False
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripButton6.Text = " پایان کار فردی"
        Me.ToolStripButton6.Visible = False
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripLabel1.Text = "چاپ پایان کار کلی"
        Me.ToolStripLabel1.Visible = False
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(78, 22)
        Me.ToolStripLabel2.Text = "تعرفه انجام کار"
        Me.ToolStripLabel2.Visible = False
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "محاسبه"
        Me.ToolStripButton3.Visible = False
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(46, 22)
        Me.ToolStripLabel3.Text = "پایان کار"
        Me.ToolStripLabel3.Visible = False
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripLabel4.Text = "فوق العاده کارایی"
        Me.ToolStripLabel4.Visible = False
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(126, 22)
        Me.ToolStripButton10.Text = "چاپ لست  مابه التفاوت"
        Me.ToolStripButton10.Visible = False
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
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 7.5!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeight = 40
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 7.5!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(4, 28)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 7.5!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1003, 630)
        Me.DataGridView1.TabIndex = 216
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.Location = New System.Drawing.Point(745, 87)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(237, 18)
        Me.LabelX1.TabIndex = 215
        Me.LabelX1.Text = "کلیه محاسبات را تک تک با هم کار می کنیم"
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Custom
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.نحوهمحاسبهToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(138, 26)
        '
        'نحوهمحاسبهToolStripMenuItem
        '
        Me.نحوهمحاسبهToolStripMenuItem.Name = "نحوهمحاسبهToolStripMenuItem"
        Me.نحوهمحاسبهToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.نحوهمحاسبهToolStripMenuItem.Text = "نحوه محاسبه"
        '
        'یکپرسنلA5ToolStripMenuItem
        '
        Me.یکپرسنلA5ToolStripMenuItem.Name = "یکپرسنلA5ToolStripMenuItem"
        Me.یکپرسنلA5ToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.یکپرسنلA5ToolStripMenuItem.Text = "یک پرسنلA5"
        '
        'G_Frm_M_gozaresh_Hogog_M0A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1011, 661)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.PanelEx2)
        Me.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1019, 695)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1019, 695)
        Me.Name = "G_Frm_M_gozaresh_Hogog_M0A"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                                                                          نمایش حقوق محاسبه شده  "
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
