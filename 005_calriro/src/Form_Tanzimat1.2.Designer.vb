Partial Class Form_Tanzimat1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Tanzimat1))
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(620, 332)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(126, 13)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "فرمت سند هزینه قطعی :"
        '
        'C12
        '
        Me.C12.AutoSize = True
        Me.C12.Location = New System.Drawing.Point(554, 89)
        Me.C12.Name = "C12"
        Me.C12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.C12.Size = New System.Drawing.Size(189, 17)
        Me.C12.TabIndex = 44
        Me.C12.TabStop = False
        Me.C12.Text = "کپی نام حساب در شرح آرتیکل سند"
        Me.C12.UseVisualStyleBackColor = True
        '
        'C11
        '
        Me.C11.AutoSize = True
        Me.C11.Location = New System.Drawing.Point(562, 66)
        Me.C11.Name = "C11"
        Me.C11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.C11.Size = New System.Drawing.Size(181, 17)
        Me.C11.TabIndex = 43
        Me.C11.TabStop = False
        Me.C11.Text = "کپی شرح کل در شرح آرتیکل سند"
        Me.C11.UseVisualStyleBackColor = True
        '
        'c7
        '
        Me.c7.AutoSize = True
        Me.c7.Location = New System.Drawing.Point(268, 108)
        Me.c7.Name = "c7"
        Me.c7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c7.Size = New System.Drawing.Size(218, 17)
        Me.c7.TabIndex = 42
        Me.c7.TabStop = False
        Me.c7.Text = "کنترل ثبت سند درآمد ها در بستن حسابها "
        Me.c7.UseVisualStyleBackColor = True
        '
        'c6
        '
        Me.c6.AutoSize = True
        Me.c6.Location = New System.Drawing.Point(641, 45)
        Me.c6.Name = "c6"
        Me.c6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.c6.Size = New System.Drawing.Size(102, 17)
        Me.c6.TabIndex = 41
        Me.c6.TabStop = False
        Me.c6.Text = "تکرار آرتیکل سند"
        Me.c6.UseVisualStyleBackColor = True
        '
        'ch5
        '
        Me.ch5.AutoSize = True
        Me.ch5.Location = New System.Drawing.Point(600, 24)
        Me.ch5.Name = "ch5"
        Me.ch5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ch5.Size = New System.Drawing.Size(143, 17)
        Me.ch5.TabIndex = 40
        Me.ch5.TabStop = False
        Me.ch5.Text = "امضا سند در آخرین صفحه"
        Me.ch5.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"عدم کنترل", "پیغام کنترل و ثبت ", "پیغام اخطار کنترل و عدم ثبت"})
        Me.ComboBox2.Location = New System.Drawing.Point(421, 306)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox2.TabIndex = 27
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(600, 305)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(146, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "کنترل  فیش در بدهکاری بانک :"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(545, 3)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox1.Size = New System.Drawing.Size(198, 17)
        Me.CheckBox1.TabIndex = 25
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.Text = " کنترل شماره چک در سند حسابداری "
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"عدم کنترل", "پیغام کنترل بودجه و ثبت ", "پیغام اخطار کنترل بودجه و عدم ثبت"})
        Me.ComboBox1.Location = New System.Drawing.Point(421, 279)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox1.TabIndex = 24
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(591, 279)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(155, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "کنترل بودجه در سند حسابداری :"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(89, 152)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox5.Size = New System.Drawing.Size(230, 17)
        Me.CheckBox5.TabIndex = 22
        Me.CheckBox5.TabStop = False
        Me.CheckBox5.Text = "درخواست تهیه پشتیبان هنگام خروج از برنامه"
        Me.CheckBox5.UseVisualStyleBackColor = True
        Me.CheckBox5.Visible = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(94, 133)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox6.Size = New System.Drawing.Size(140, 17)
        Me.CheckBox6.TabIndex = 21
        Me.CheckBox6.Text = "نمایش کادر مبلغ در اسناد"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(-119, 151)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 47
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(-4, 172)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox7.Size = New System.Drawing.Size(166, 17)
        Me.CheckBox7.TabIndex = 32
        Me.CheckBox7.Text = "ثبت جداگانه اسناد هر سیستم"
        Me.CheckBox7.UseVisualStyleBackColor = True
        Me.CheckBox7.Visible = False
        '
        'GroupPanel2
        '
        Me.GroupPanel2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.ComboBox7)
        Me.GroupPanel2.Controls.Add(Me.LabelX3)
        Me.GroupPanel2.Controls.Add(Me.ComboBox13)
        Me.GroupPanel2.Controls.Add(Me.Label3)
        Me.GroupPanel2.Controls.Add(Me.CheckBox2)
        Me.GroupPanel2.Location = New System.Drawing.Point(9, 420)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(760, 86)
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
        Me.GroupPanel2.TabIndex = 3
        Me.GroupPanel2.Text = "نحوه چاپ و جدید"
        '
        'ComboBox7
        '
        Me.ComboBox7.BackColor = System.Drawing.Color.White
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"کلیه سطوح - افقی", "کلیه سطوح - عمودی", "کلیه سطوح - مطابق با ردیف فرمت 1", "کلیه سطوح - جمع", "کلیه سطوح - عمودی - بدون شرح1", "کلیه سطوح - مطابق با ردیف فرمت2", "کلیه سطوح - عمودی با پیوست مدارک", "سطح کل و آخر", "کلیه سطوح - عمودی - بدون شرح2", "کلیه سطوح - عمودی - چهار امضا کننده", "کلیه سطوح - عمودی - بدون شرح3", "کلیه سطوح - عمودی سال99", "کلیه سطوح - عمودی2", "مطابق با ردیف سند عمودی", "مطابق با ردیف سند عمودی فرمت 2", "کلیه سطوح - عمودی بدون ریز حقوق پرداختنی", "کلیه سطوح - عمودی - چهار امضا کننده -فرمت2"})
        Me.ComboBox7.Location = New System.Drawing.Point(180, 39)
        Me.ComboBox7.MaxLength = 20
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(291, 22)
        Me.ComboBox7.TabIndex = 53
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(530, 43)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(39, 15)
        Me.LabelX3.TabIndex = 52
        Me.LabelX3.Text = "نوع چاپ"
        Me.LabelX3.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Items.AddRange(New Object() {"عدم چاپ", "پیش نمایش چاپ", "چاپ مستقیم"})
        Me.ComboBox13.Location = New System.Drawing.Point(349, 12)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(122, 21)
        Me.ComboBox13.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(477, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "چاپ سند بعد از ثبت"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(180, 12)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox2.Size = New System.Drawing.Size(126, 17)
        Me.CheckBox2.TabIndex = 28
        Me.CheckBox2.TabStop = False
        Me.CheckBox2.Text = " سند جدید بعد از ثبت "
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "تنظیمات"
        '
        'TabControlPanel5
        '
        Me.TabControlPanel5.Controls.Add(Me.GroupPanel7)
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel5.Size = New System.Drawing.Size(778, 513)
        '
        '
        '
        Me.TabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel5.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Top) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel5.Style.GradientAngle = 90
        Me.TabControlPanel5.TabIndex = 5
        Me.TabControlPanel5.TabItem = Me.TabItem5
        '
        'GroupPanel7
        '
        Me.GroupPanel7.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel7.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel7.Controls.Add(Me.CheckBox39)
        Me.GroupPanel7.Controls.Add(Me.CheckBox38)
        Me.GroupPanel7.Controls.Add(Me.CheckBox37)
        Me.GroupPanel7.Controls.Add(Me.CheckBox34)
        Me.GroupPanel7.Controls.Add(Me.CheckBox29)
        Me.GroupPanel7.Controls.Add(Me.CheckBox28)
        Me.GroupPanel7.Controls.Add(Me.CheckBox18)
        Me.GroupPanel7.Controls.Add(Me.CheckBox13)
        Me.GroupPanel7.Controls.Add(Me.ComboBox8)
        Me.GroupPanel7.Controls.Add(Me.Label11)
        Me.GroupPanel7.Controls.Add(Me.ComboBox5)
        Me.GroupPanel7.Controls.Add(Me.Label6)
        Me.GroupPanel7.Controls.Add(Me.ComboBox4)
        Me.GroupPanel7.Controls.Add(Me.Label5)
        Me.GroupPanel7.Controls.Add(Me.GroupBox9)
        Me.GroupPanel7.Controls.Add(Me.CheckBox3)
        Me.GroupPanel7.Location = New System.Drawing.Point(4, 3)
        Me.GroupPanel7.Name = "GroupPanel7"
        Me.GroupPanel7.Size = New System.Drawing.Size(770, 507)
        '
        '
        '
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
        Me.GroupPanel7.TabIndex = 7
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.Location = New System.Drawing.Point(393, 225)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox38.Size = New System.Drawing.Size(211, 17)
        Me.CheckBox38.TabIndex = 47
        Me.CheckBox38.TabStop = False
        Me.CheckBox38.Text = "ثبت سند درآمد ایران سیستم بصورت ریز "
        Me.CheckBox38.UseVisualStyleBackColor = True
        '
        'CheckBox37
        '
        Me.CheckBox37.AutoSize = True
        Me.CheckBox37.Location = New System.Drawing.Point(40, 262)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox37.Size = New System.Drawing.Size(211, 17)
        Me.CheckBox37.TabIndex = 46
        Me.CheckBox37.TabStop = False
        Me.CheckBox37.Text = "عدم ثبت واریزی به بانک در اسناد وصولی"
        Me.CheckBox37.UseVisualStyleBackColor = True
        Me.CheckBox37.Visible = False
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.Location = New System.Drawing.Point(21, 69)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox34.Size = New System.Drawing.Size(236, 17)
        Me.CheckBox34.TabIndex = 45
        Me.CheckBox34.TabStop = False
        Me.CheckBox34.Text = "انتخاب چند حساب درآمد در قسمت نقد دریافت"
        Me.CheckBox34.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.Location = New System.Drawing.Point(387, 275)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox29.Size = New System.Drawing.Size(217, 17)
        Me.CheckBox29.TabIndex = 44
        Me.CheckBox29.TabStop = False
        Me.CheckBox29.Text = "ثبت تجمیعی درآمد در وصول اسناد وصولی"
        Me.CheckBox29.UseVisualStyleBackColor = True
        Me.CheckBox29.Visible = False
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Location = New System.Drawing.Point(386, 249)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox28.Size = New System.Drawing.Size(218, 17)
        Me.CheckBox28.TabIndex = 43
        Me.CheckBox28.TabStop = False
        Me.CheckBox28.Text = "آوردن چکهای برگشتی در اسناد نکول شده"
        Me.CheckBox28.UseVisualStyleBackColor = True
        Me.CheckBox28.Visible = False
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Location = New System.Drawing.Point(373, 69)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox18.Size = New System.Drawing.Size(217, 17)
        Me.CheckBox18.TabIndex = 42
        Me.CheckBox18.TabStop = False
        Me.CheckBox18.Text = "کپی اطلاعات چک از ردیف قبلی در دریافت "
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(164, 46)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox13.Size = New System.Drawing.Size(93, 17)
        Me.CheckBox13.TabIndex = 41
        Me.CheckBox13.TabStop = False
        Me.CheckBox13.Text = "عدم ثبت درآمد"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"براساس ردیف", "براساس تاریخ"})
        Me.ComboBox8.Location = New System.Drawing.Point(289, 306)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(182, 21)
        Me.ComboBox8.TabIndex = 40
        Me.ComboBox8.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(477, 310)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 13)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "ترتیپ چاپ لیست بانک :"
        Me.Label11.Visible = False
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"برای هر جاری یک لیست", "کلیه جاری ها در یک لیست", "برای هر جاری یک لیست بترتیب دریافت", "کلیه جاری ها در یک لیست بترتیب دریافت"})
        Me.ComboBox5.Location = New System.Drawing.Point(164, 132)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(307, 21)
        Me.ComboBox5.TabIndex = 38
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(477, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 13)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "شکل چاپ لیست بانک :"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"شکل عمومی", "شکل 1"})
        Me.ComboBox4.Location = New System.Drawing.Point(164, 105)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(307, 21)
        Me.ComboBox4.TabIndex = 36
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(499, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "شکل چاپ دریافت :"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TextBox9)
        Me.GroupBox9.Controls.Add(Me.Label10)
        Me.GroupBox9.Controls.Add(Me.Label8)
        Me.GroupBox9.Location = New System.Drawing.Point(164, 159)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(436, 60)
        Me.GroupBox9.TabIndex = 33
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "اعلام سررسید چکها "
        '
        'TextBox9
        '
        '
        '
        '
        Me.TextBox9.Border.Class = "TextBoxBorder"
        Me.TextBox9.Location = New System.Drawing.Point(180, 19)
        Me.TextBox9.MaxLength = 2
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(44, 20)
        Me.TextBox9.TabIndex = 5
        Me.TextBox9.type = calriro.fensaroTexbox.type.Normal
        Me.TextBox9.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(75, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "روزمانده به سررسید"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(230, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "اعلام چکهای دریافتی "
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(432, 46)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox3.Size = New System.Drawing.Size(158, 17)
        Me.CheckBox3.TabIndex = 34
        Me.CheckBox3.TabStop = False
        Me.CheckBox3.Text = "درهر فیش یک چک چاپ شود"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'TabItem5
        '
        Me.TabItem5.AttachedControl = Me.TabControlPanel5
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.Text = "تنظیمات دریافت"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.GroupPanel1)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(778, 513)
        '
        '
        '
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Top) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.TabItem2
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.ComboBox20)
        Me.GroupPanel1.Controls.Add(Me.Label21)
        Me.GroupPanel1.Controls.Add(Me.GroupPanel3)
        Me.GroupPanel1.Controls.Add(Me.GroupPanel4)
        Me.GroupPanel1.Controls.Add(Me.BindingNavigator2)
        Me.GroupPanel1.Controls.Add(Me.DataGridView2)
        Me.GroupPanel1.Location = New System.Drawing.Point(4, 2)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(770, 507)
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
        Me.GroupPanel1.TabIndex = 5
        '
        'ComboBox20
        '
        Me.ComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Items.AddRange(New Object() {"هزارریال", "میلیون ریال", "ریال"})
        Me.ComboBox20.Location = New System.Drawing.Point(506, 1)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox20.TabIndex = 53
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(682, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 13)
        Me.Label21.TabIndex = 52
        Me.Label21.Text = "ارقام بودجه به :"
        '
        'GroupPanel3
        '
        Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.ch4)
        Me.GroupPanel3.Controls.Add(Me.ch2)
        Me.GroupPanel3.Controls.Add(Me.ch3)
        Me.GroupPanel3.Controls.Add(Me.ch1)
        Me.GroupPanel3.Location = New System.Drawing.Point(1, 437)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(762, 61)
        '
        '
        '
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
        Me.GroupPanel3.TabIndex = 51
        Me.GroupPanel3.Text = "نمایش امضاکنندگان"
        '
        'ch4
        '
        Me.ch4.AutoSize = True
        Me.ch4.Location = New System.Drawing.Point(192, 21)
        Me.ch4.Name = "ch4"
        Me.ch4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ch4.Size = New System.Drawing.Size(86, 17)
        Me.ch4.TabIndex = 38
        Me.ch4.TabStop = False
        Me.ch4.Text = "تراز آزمایشی"
        Me.ch4.UseVisualStyleBackColor = True
        '
        'ch2
        '
        Me.ch2.AutoSize = True
        Me.ch2.Enabled = False
        Me.ch2.Location = New System.Drawing.Point(219, 1)
        Me.ch2.Name = "ch2"
        Me.ch2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ch2.Size = New System.Drawing.Size(59, 17)
        Me.ch2.TabIndex = 36
        Me.ch2.TabStop = False
        Me.ch2.Text = "پرداخت"
        Me.ch2.UseVisualStyleBackColor = True
        '
        'ch3
        '
        Me.ch3.AutoSize = True
        Me.ch3.Location = New System.Drawing.Point(516, 21)
        Me.ch3.Name = "ch3"
        Me.ch3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ch3.Size = New System.Drawing.Size(47, 17)
        Me.ch3.TabIndex = 37
        Me.ch3.TabStop = False
        Me.ch3.Text = "دفاتر"
        Me.ch3.UseVisualStyleBackColor = True
        '
        'ch1
        '
        Me.ch1.AutoSize = True
        Me.ch1.Location = New System.Drawing.Point(507, 1)
        Me.ch1.Name = "ch1"
        Me.ch1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ch1.Size = New System.Drawing.Size(56, 17)
        Me.ch1.TabIndex = 35
        Me.ch1.TabStop = False
        Me.ch1.Text = "دریافت"
        Me.ch1.UseVisualStyleBackColor = True
        '
        'GroupPanel4
        '
        Me.GroupPanel4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.ComboBox16)
        Me.GroupPanel4.Controls.Add(Me.ButtonX3)
        Me.GroupPanel4.Controls.Add(Me.CheckBox14)
        Me.GroupPanel4.Controls.Add(Me.Ch_1)
        Me.GroupPanel4.Controls.Add(Me.LabelX7)
        Me.GroupPanel4.Controls.Add(Me.ComboBox3)
        Me.GroupPanel4.Controls.Add(Me.LabelX8)
        Me.GroupPanel4.Controls.Add(Me.t5)
        Me.GroupPanel4.Controls.Add(Me.t2)
        Me.GroupPanel4.Controls.Add(Me.t3)
        Me.GroupPanel4.Controls.Add(Me.LabelX1)
        Me.GroupPanel4.Controls.Add(Me.t1)
        Me.GroupPanel4.Controls.Add(Me.t4)
        Me.GroupPanel4.Controls.Add(Me.LabelX4)
        Me.GroupPanel4.Controls.Add(Me.LabelX5)
        Me.GroupPanel4.Controls.Add(Me.LabelX6)
        Me.GroupPanel4.Location = New System.Drawing.Point(2, 286)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(761, 145)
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
        Me.GroupPanel4.TabIndex = 49
        Me.GroupPanel4.Text = "مشخصات"
        '
        'ComboBox16
        '
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Items.AddRange(New Object() {"امضا کننده", "گزارش گیرنده", "ثبت کننده", "ایجادکننده"})
        Me.ComboBox16.Location = New System.Drawing.Point(138, 11)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox16.TabIndex = 60
        '
        'ButtonX3
        '
        Me.ButtonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX3.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonX3.Image = CType(resources.GetObject("ButtonX3.Image"), System.Drawing.Image)
        Me.ButtonX3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX3.Location = New System.Drawing.Point(441, 89)
        Me.ButtonX3.Name = "ButtonX3"
        Me.ButtonX3.Size = New System.Drawing.Size(134, 32)
        Me.ButtonX3.TabIndex = 59
        Me.ButtonX3.Text = "انتخاب امضا"
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.ForeColor = System.Drawing.Color.SteelBlue
        Me.CheckBox14.Location = New System.Drawing.Point(172, 90)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(138, 17)
        Me.CheckBox14.TabIndex = 52
        Me.CheckBox14.Text = "اعمال در کلیه دهیاری ها"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'Ch_1
        '
        Me.Ch_1.AutoSize = True
        Me.Ch_1.Location = New System.Drawing.Point(150, 67)
        Me.Ch_1.Name = "Ch_1"
        Me.Ch_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Ch_1.Size = New System.Drawing.Size(72, 17)
        Me.Ch_1.TabIndex = 49
        Me.Ch_1.TabStop = False
        Me.Ch_1.Text = "از نام کاربر"
        Me.Ch_1.UseVisualStyleBackColor = True
        Me.Ch_1.Visible = False
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(337, 64)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(32, 15)
        Me.LabelX7.TabIndex = 48
        Me.LabelX7.Text = "تا تاریخ"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"اول", "دوم", "سوم", "چهارم", "پنجم", "انباردار", "کارپرداز", "ششم", "خزانه دار", "تدارکات", "ناظر فنی", "طراح معماری", "طراح سازه", "ناظر", "جمعدار اموال"})
        Me.ComboBox3.Location = New System.Drawing.Point(226, 11)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox3.TabIndex = 44
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.Location = New System.Drawing.Point(348, 37)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(22, 15)
        Me.LabelX8.TabIndex = 9
        Me.LabelX8.Text = "نام "
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Center
        '
        't5
        '
        '
        '
        '
        Me.t5.Border.Class = "TextBoxBorder"
        Me.t5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.t5.Location = New System.Drawing.Point(227, 64)
        Me.t5.MaxLength = 10
        Me.t5.Name = "t5"
        Me.t5.Size = New System.Drawing.Size(83, 20)
        Me.t5.TabIndex = 47
        Me.t5.type = calriro.fensaroTexbox.type.Normal
        Me.t5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't2
        '
        '
        '
        '
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.t2.Location = New System.Drawing.Point(442, 37)
        Me.t2.MaxLength = 50
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(133, 20)
        Me.t2.TabIndex = 10
        Me.t2.type = calriro.fensaroTexbox.type.Normal
        Me.t2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't3
        '
        '
        '
        '
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.Location = New System.Drawing.Point(138, 37)
        Me.t3.MaxLength = 100
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(172, 20)
        Me.t3.TabIndex = 14
        Me.t3.type = calriro.fensaroTexbox.type.Normal
        Me.t3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.Location = New System.Drawing.Point(581, 64)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(36, 15)
        Me.LabelX1.TabIndex = 46
        Me.LabelX1.Text = "ازتاریخ "
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        't1
        '
        '
        '
        '
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.t1.Location = New System.Drawing.Point(442, 11)
        Me.t1.MaxLength = 4
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(133, 20)
        Me.t1.TabIndex = 18
        Me.t1.type = calriro.fensaroTexbox.type.Normal
        Me.t1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        't4
        '
        '
        '
        '
        Me.t4.Border.Class = "TextBoxBorder"
        Me.t4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.t4.Location = New System.Drawing.Point(487, 64)
        Me.t4.MaxLength = 10
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(88, 20)
        Me.t4.TabIndex = 45
        Me.t4.type = calriro.fensaroTexbox.type.Normal
        Me.t4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.Location = New System.Drawing.Point(597, 11)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(13, 15)
        Me.LabelX4.TabIndex = 41
        Me.LabelX4.Text = "کد"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
