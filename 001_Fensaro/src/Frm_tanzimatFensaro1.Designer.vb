Partial Class Frm_tanzimatFensaro1
    Inherits System.Windows.Forms.Form

    'توجه: روال زیر برای اراپه‌دهندۀ Windows Form ضروری است.  
    'برای ویرایش آن می توانید از اراپه‌دهندۀ Windows Form استفاده کنید.  
    'از ویرایشگر کد برای تغییر آن استفاده نکنید.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_tanzimatFensaro1))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.cch1 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.TextboxX_fensaroAll2 = New System.Windows.Forms.TextBox
        Me.TextboxX_fensaroAll1 = New System.Windows.Forms.TextBox
        Me.TIdk = New System.Windows.Forms.TextBox
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.tk = New fensaro.TextboxX_fensaroAll
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.t3 = New fensaro.TextboxX_fensaroAll
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.t2 = New fensaro.TextboxX_fensaroAll
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.C7 = New System.Windows.Forms.CheckBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.C6 = New System.Windows.Forms.CheckBox
        Me.c4 = New System.Windows.Forms.CheckBox
        Me.c3 = New System.Windows.Forms.CheckBox
        Me.c1 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.PanelEx1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.GroupPanel4.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.GroupPanel4)
        Me.PanelEx1.Controls.Add(Me.Button1)
        Me.PanelEx1.Controls.Add(Me.TextBox1)
        Me.PanelEx1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1011, 692)
        '
        '
        '
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 29
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton3, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(1011, 25)
        Me.BindingNavigator1.TabIndex = 66
        Me.BindingNavigator1.Text = "BindingNavigator1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "بازگشت_Esc"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "تعریف مشتریان"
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
        'GroupPanel4
        '
        Me.GroupPanel4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.CheckBox21)
        Me.GroupPanel4.Controls.Add(Me.CheckBox20)
        Me.GroupPanel4.Controls.Add(Me.CheckBox19)
        Me.GroupPanel4.Controls.Add(Me.CheckBox18)
        Me.GroupPanel4.Controls.Add(Me.CheckBox16)
        Me.GroupPanel4.Controls.Add(Me.CheckBox17)
        Me.GroupPanel4.Controls.Add(Me.CheckBox15)
        Me.GroupPanel4.Controls.Add(Me.CheckBox14)
        Me.GroupPanel4.Controls.Add(Me.CheckBox13)
        Me.GroupPanel4.Controls.Add(Me.CheckBox12)
        Me.GroupPanel4.Controls.Add(Me.CheckBox11)
        Me.GroupPanel4.Controls.Add(Me.LabelX13)
        Me.GroupPanel4.Controls.Add(Me.CheckBox10)
        Me.GroupPanel4.Controls.Add(Me.CheckBox9)
        Me.GroupPanel4.Controls.Add(Me.Button2)
        Me.GroupPanel4.Controls.Add(Me.cch1)
        Me.GroupPanel4.Controls.Add(Me.CheckBox8)
        Me.GroupPanel4.Controls.Add(Me.CheckBox7)
        Me.GroupPanel4.Controls.Add(Me.TextboxX_fensaroAll2)
        Me.GroupPanel4.Controls.Add(Me.TextboxX_fensaroAll1)
        Me.GroupPanel4.Controls.Add(Me.TIdk)
        Me.GroupPanel4.Controls.Add(Me.LabelX6)
        Me.GroupPanel4.Controls.Add(Me.LabelX5)
        Me.GroupPanel4.Controls.Add(Me.LabelX3)
        Me.GroupPanel4.Controls.Add(Me.CheckBox6)
        Me.GroupPanel4.Controls.Add(Me.CheckBox5)
        Me.GroupPanel4.Controls.Add(Me.LabelX2)
        Me.GroupPanel4.Controls.Add(Me.tk)
        Me.GroupPanel4.Controls.Add(Me.CheckBox4)
        Me.GroupPanel4.Controls.Add(Me.CheckBox3)
        Me.GroupPanel4.Controls.Add(Me.CheckBox1)
        Me.GroupPanel4.Controls.Add(Me.t3)
        Me.GroupPanel4.Controls.Add(Me.LabelX1)
        Me.GroupPanel4.Controls.Add(Me.LabelX4)
        Me.GroupPanel4.Controls.Add(Me.t2)
        Me.GroupPanel4.Controls.Add(Me.CheckBox2)
        Me.GroupPanel4.Controls.Add(Me.C7)
        Me.GroupPanel4.Controls.Add(Me.ComboBox1)
        Me.GroupPanel4.Controls.Add(Me.C6)
        Me.GroupPanel4.Controls.Add(Me.c4)
        Me.GroupPanel4.Controls.Add(Me.c3)
        Me.GroupPanel4.Controls.Add(Me.c1)
        Me.GroupPanel4.Location = New System.Drawing.Point(13, 26)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(985, 654)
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
        Me.GroupPanel4.TabIndex = 65
        Me.GroupPanel4.Text = "سیستم"
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox21.Location = New System.Drawing.Point(878, 262)
        Me.CheckBox21.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox21.Size = New System.Drawing.Size(90, 17)
        Me.CheckBox21.TabIndex = 345
        Me.CheckBox21.Text = "سامانه مودیان"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox20.Location = New System.Drawing.Point(886, 243)
        Me.CheckBox20.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox20.Size = New System.Drawing.Size(82, 17)
        Me.CheckBox20.TabIndex = 344
        Me.CheckBox20.Text = "شوای بخش"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox19.Location = New System.Drawing.Point(421, 342)
        Me.CheckBox19.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox19.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox19.TabIndex = 343
        Me.CheckBox19.Text = "سیستم صورت ریز اقلام"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox18.Location = New System.Drawing.Point(832, 224)
        Me.CheckBox18.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox18.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox18.TabIndex = 342
        Me.CheckBox18.Text = "سیستم صورت ریز اقلام"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox16.Location = New System.Drawing.Point(3, 290)
        Me.CheckBox16.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox16.Size = New System.Drawing.Size(165, 17)
        Me.CheckBox16.TabIndex = 341
        Me.CheckBox16.Text = "عدم محدودیت روز برای کارکنان"
        Me.CheckBox16.UseVisualStyleBackColor = True
        Me.CheckBox16.Visible = False
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox17.Location = New System.Drawing.Point(3, 243)
        Me.CheckBox17.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox17.Size = New System.Drawing.Size(158, 17)
        Me.CheckBox17.TabIndex = 340
        Me.CheckBox17.Text = "عدم محدودیت روز برای دهیار"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox15.Location = New System.Drawing.Point(3, 310)
        Me.CheckBox15.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox15.Size = New System.Drawing.Size(183, 17)
        Me.CheckBox15.TabIndex = 339
        Me.CheckBox15.Text = "عدم محدودیت ساعت برای کارکنان"
        Me.CheckBox15.UseVisualStyleBackColor = True
        Me.CheckBox15.Visible = False
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox14.Location = New System.Drawing.Point(3, 224)
        Me.CheckBox14.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox14.Size = New System.Drawing.Size(176, 17)
        Me.CheckBox14.TabIndex = 338
        Me.CheckBox14.Text = "عدم محدودیت ساعت برای دهیار"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox13.Location = New System.Drawing.Point(836, 205)
        Me.CheckBox13.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox13.Size = New System.Drawing.Size(132, 17)
        Me.CheckBox13.TabIndex = 337
        Me.CheckBox13.Text = "سیستم خزانه داری تا7"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox12.Location = New System.Drawing.Point(3, 205)
        Me.CheckBox12.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox12.Size = New System.Drawing.Size(98, 17)
        Me.CheckBox12.TabIndex = 336
        Me.CheckBox12.Text = "پروانه در اینترنت"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox11.Location = New System.Drawing.Point(845, 186)
        Me.CheckBox11.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox11.Size = New System.Drawing.Size(123, 17)
        Me.CheckBox11.TabIndex = 335
        Me.CheckBox11.Text = "سیستم خزانه داری8"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX13.Location = New System.Drawing.Point(881, 7)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(87, 15)
        Me.LabelX13.TabIndex = 278
        Me.LabelX13.Text = "نرم افزار حسابداری"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox10.Location = New System.Drawing.Point(3, 186)
        Me.CheckBox10.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox10.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox10.TabIndex = 334
        Me.CheckBox10.Text = "پرداخت"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox9.Location = New System.Drawing.Point(793, 167)
        Me.CheckBox9.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox9.Size = New System.Drawing.Size(175, 17)
        Me.CheckBox9.TabIndex = 333
        Me.CheckBox9.Text = "عدم ارسال به سامانه دهیاری ها"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.Button2.Location = New System.Drawing.Point(726, 125)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 23)
        Me.Button2.TabIndex = 332
        Me.Button2.Text = "تبدیل بودجه قدیم"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cch1
        '
        Me.cch1.AutoSize = True
        Me.cch1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cch1.Location = New System.Drawing.Point(833, 148)
        Me.cch1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.cch1.Name = "cch1"
        Me.cch1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cch1.Size = New System.Drawing.Size(135, 17)
        Me.cch1.TabIndex = 331
        Me.cch1.Text = "دسترستی کاربران جدید"
        Me.cch1.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox8.Location = New System.Drawing.Point(3, 92)
        Me.CheckBox8.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox8.Size = New System.Drawing.Size(99, 17)
        Me.CheckBox8.TabIndex = 330
        Me.CheckBox8.Text = "ثبت انبار در سند"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox7.Location = New System.Drawing.Point(3, 167)
        Me.CheckBox7.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox7.Size = New System.Drawing.Size(149, 17)
        Me.CheckBox7.TabIndex = 329
        Me.CheckBox7.Text = " ثبت عوامل حقوق دستمزد"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'TextboxX_fensaroAll2
        '
        Me.TextboxX_fensaroAll2.Location = New System.Drawing.Point(566, 343)
        Me.TextboxX_fensaroAll2.MaxLength = 8
        Me.TextboxX_fensaroAll2.Name = "TextboxX_fensaroAll2"
        Me.TextboxX_fensaroAll2.Size = New System.Drawing.Size(117, 20)
        Me.TextboxX_fensaroAll2.TabIndex = 328
        '
        'TextboxX_fensaroAll1
        '
        Me.TextboxX_fensaroAll1.Location = New System.Drawing.Point(566, 317)
        Me.TextboxX_fensaroAll1.MaxLength = 10
        Me.TextboxX_fensaroAll1.Name = "TextboxX_fensaroAll1"
        Me.TextboxX_fensaroAll1.Size = New System.Drawing.Size(117, 20)
        Me.TextboxX_fensaroAll1.TabIndex = 327
        '
        'TIdk
        '
        Me.TIdk.Location = New System.Drawing.Point(566, 290)
        Me.TIdk.MaxLength = 6
        Me.TIdk.Name = "TIdk"
        Me.TIdk.Size = New System.Drawing.Size(117, 20)
        Me.TIdk.TabIndex = 326
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX6.Location = New System.Drawing.Point(697, 343)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(51, 15)
        Me.LabelX6.TabIndex = 325
        Me.LabelX6.Text = "کد شناسه"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX5.Location = New System.Drawing.Point(691, 318)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(57, 15)
        Me.LabelX5.TabIndex = 323
        Me.LabelX5.Text = "ت پشتیبانی"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX3.Location = New System.Drawing.Point(697, 291)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(51, 15)
        Me.LabelX3.TabIndex = 321
        Me.LabelX3.Text = "کد مشتری"
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox6.Location = New System.Drawing.Point(3, 148)
        Me.CheckBox6.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox6.Size = New System.Drawing.Size(157, 17)
        Me.CheckBox6.TabIndex = 319
        Me.CheckBox6.Text = "خروج کلیه کاربران از سیستم"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox5.Location = New System.Drawing.Point(3, 129)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox5.Size = New System.Drawing.Size(156, 17)
        Me.CheckBox5.TabIndex = 318
        Me.CheckBox5.Text = "برگشت سند حقوق دستمزد"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX2.Location = New System.Drawing.Point(924, 347)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(47, 15)
        Me.LabelX2.TabIndex = 317
        Me.LabelX2.Text = "تعداد کاربر"
        '
        'tk
        '
        Me.tk.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tk.Border.Class = "TextBoxBorder"
        Me.tk.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tk.Location = New System.Drawing.Point(761, 342)
        Me.tk.MaxLength = 2
        Me.tk.Name = "tk"
        Me.tk.NoeEjbariAll = fensaro.NoeEjbariAll.NO
        Me.tk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tk.ShortcutsEnabled = False
        Me.tk.Size = New System.Drawing.Size(99, 20)
        Me.tk.TabIndex = 316
        Me.tk.TypeAll = fensaro.TypeAll.String
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox4.Location = New System.Drawing.Point(3, 73)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox4.Size = New System.Drawing.Size(106, 17)
        Me.CheckBox4.TabIndex = 315
        Me.CheckBox4.Text = "ثبت اموال در سند"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox3.Location = New System.Drawing.Point(3, 110)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox3.Size = New System.Drawing.Size(97, 17)
        Me.CheckBox3.TabIndex = 314
        Me.CheckBox3.Text = "گزارش تجمیعی"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox1.Location = New System.Drawing.Point(3, 54)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox1.Size = New System.Drawing.Size(65, 17)
        Me.CheckBox1.TabIndex = 313
        Me.CheckBox1.Text = "انبارداری"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.Location = New System.Drawing.Point(761, 316)
        Me.t3.MaxLength = 10
        Me.t3.Name = "t3"
        Me.t3.NoeEjbariAll = fensaro.NoeEjbariAll.NO
        Me.t3.ShortcutsEnabled = False
        Me.t3.Size = New System.Drawing.Size(99, 20)
        Me.t3.TabIndex = 312
        Me.t3.TypeAll = fensaro.TypeAll.YearMonthDay
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX1.Location = New System.Drawing.Point(863, 319)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(108, 15)
        Me.LabelX1.TabIndex = 311
        Me.LabelX1.Text = "تاریخ راه اندازی سیستم"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX4.Location = New System.Drawing.Point(914, 292)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(57, 15)
        Me.LabelX4.TabIndex = 309
        Me.LabelX4.Text = "تعداد شرکت"
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.t2.Location = New System.Drawing.Point(761, 290)
        Me.t2.MaxLength = 2
        Me.t2.Name = "t2"
        Me.t2.NoeEjbariAll = fensaro.NoeEjbariAll.NO
        Me.t2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t2.ShortcutsEnabled = False
        Me.t2.Size = New System.Drawing.Size(99, 20)
        Me.t2.TabIndex = 308
        Me.t2.TypeAll = fensaro.TypeAll.String
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox2.Location = New System.Drawing.Point(820, 129)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox2.Size = New System.Drawing.Size(148, 17)
        Me.CheckBox2.TabIndex = 282
        Me.CheckBox2.Text = "بودجه نویسی در شهرداری"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'C7
        '
        Me.C7.AutoSize = True
        Me.C7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.C7.Location = New System.Drawing.Point(868, 110)
        Me.C7.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.C7.Name = "C7"
        Me.C7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.C7.Size = New System.Drawing.Size(100, 17)
        Me.C7.TabIndex = 280
        Me.C7.Text = "اطلاعات دهیاری"
        Me.C7.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"هیچکدام", "حسابداری شهرداری", "حسابداری سازمان شهرداری", "حسابداری دهیاری", "حسابداری مالی", "حسابداری شورا"})
        Me.ComboBox1.Location = New System.Drawing.Point(566, 5)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(309, 21)
        Me.ComboBox1.TabIndex = 279
        '
        'C6
        '
        Me.C6.AutoSize = True
        Me.C6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.C6.Location = New System.Drawing.Point(918, 91)
        Me.C6.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.C6.Name = "C6"
        Me.C6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.C6.Size = New System.Drawing.Size(50, 17)
        Me.C6.TabIndex = 68
        Me.C6.Text = "درآمد"
        Me.C6.UseVisualStyleBackColor = True
        '
        'c4
        '
        Me.c4.AutoSize = True
        Me.c4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.c4.Location = New System.Drawing.Point(874, 54)
        Me.c4.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.c4.Name = "c4"
        Me.c4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c4.Size = New System.Drawing.Size(94, 17)
        Me.c4.TabIndex = 66
        Me.c4.Text = "حقوق دستمزد"
        Me.c4.UseVisualStyleBackColor = True
        '
        'c3
        '
        Me.c3.AutoSize = True
        Me.c3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.c3.Location = New System.Drawing.Point(906, 35)
        Me.c3.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.c3.Name = "c3"
        Me.c3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c3.Size = New System.Drawing.Size(62, 17)
        Me.c3.TabIndex = 65
        Me.c3.Text = "دبیرخانه"
        Me.c3.UseVisualStyleBackColor = True
        '
        'c1
        '
        Me.c1.AutoSize = True
        Me.c1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.c1.Location = New System.Drawing.Point(912, 73)
        Me.c1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.c1.Name = "c1"
        Me.c1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c1.Size = New System.Drawing.Size(56, 17)
        Me.c1.TabIndex = 63
        Me.c1.Text = "دریافت"
        Me.c1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-79, 111)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(371, 49)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(37, 20)
        Me.TextBox1.TabIndex = 68
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.DocumentName = "                                                    تنظیمات"
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Frm_tanzimatFensaro1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1011, 692)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(1019, 726)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1019, 726)
        Me.MinimizeBox = False
        Me.Name = "Frm_tanzimatFensaro1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیمات"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel4.PerformLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
