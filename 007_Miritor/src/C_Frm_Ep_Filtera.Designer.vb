<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class C_Frm_Ep_Filtera
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(C_Frm_Ep_Filtera))
        Me.ComboBox1 = New combobox_chekad.combobox_chekad()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox13 = New fensaro.TextboxX_chekadAll()
        Me.TextBox12 = New fensaro.TextboxX_chekadAll()
        Me.TextBox11 = New fensaro.TextboxX_chekadAll()
        Me.TextBox9 = New fensaro.TextboxX_chekadAll()
        Me.TextBox10 = New fensaro.TextboxX_chekadAll()
        Me.TextBox8 = New fensaro.TextboxX_chekadAll()
        Me.TextBox7 = New fensaro.TextboxX_chekadAll()
        Me.TextBox6 = New fensaro.TextboxX_chekadAll()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.TextBox4 = New fensaro.TextboxX_chekadAll()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.TextBox1 = New fensaro.TextboxX_chekadAll()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.TextBox3 = New fensaro.TextboxX_chekadAll()
        Me.TextBox5 = New fensaro.TextboxX_chekadAll()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"هردو", "مرد ", "زن "})
        Me.ComboBox1.Location = New System.Drawing.Point(106, 29)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(69, 21)
        Me.ComboBox1.TabIndex = 37
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.GroupPanel2)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(593, 255)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 97
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.ToolStripButton1, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(593, 25)
        Me.BindingNavigator1.TabIndex = 153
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
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "نمایش - F9"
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
        Me.HelpToolStripButton.Text = "He&lpراهنما "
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
        Me.GroupPanel2.Controls.Add(Me.Button1)
        Me.GroupPanel2.Controls.Add(Me.TextBox13)
        Me.GroupPanel2.Controls.Add(Me.TextBox12)
        Me.GroupPanel2.Controls.Add(Me.TextBox11)
        Me.GroupPanel2.Controls.Add(Me.TextBox9)
        Me.GroupPanel2.Controls.Add(Me.TextBox10)
        Me.GroupPanel2.Controls.Add(Me.TextBox8)
        Me.GroupPanel2.Controls.Add(Me.TextBox7)
        Me.GroupPanel2.Controls.Add(Me.TextBox6)
        Me.GroupPanel2.Controls.Add(Me.ComboBox1)
        Me.GroupPanel2.Controls.Add(Me.LabelX14)
        Me.GroupPanel2.Controls.Add(Me.LabelX17)
        Me.GroupPanel2.Controls.Add(Me.LabelX16)
        Me.GroupPanel2.Controls.Add(Me.TextBox4)
        Me.GroupPanel2.Controls.Add(Me.LabelX18)
        Me.GroupPanel2.Controls.Add(Me.LabelX10)
        Me.GroupPanel2.Controls.Add(Me.LabelX13)
        Me.GroupPanel2.Controls.Add(Me.LabelX8)
        Me.GroupPanel2.Controls.Add(Me.LabelX7)
        Me.GroupPanel2.Controls.Add(Me.TextBox1)
        Me.GroupPanel2.Controls.Add(Me.LabelX9)
        Me.GroupPanel2.Controls.Add(Me.LabelX12)
        Me.GroupPanel2.Controls.Add(Me.LabelX11)
        Me.GroupPanel2.Controls.Add(Me.TextBox3)
        Me.GroupPanel2.Controls.Add(Me.TextBox5)
        Me.GroupPanel2.Controls.Add(Me.LabelX3)
        Me.GroupPanel2.Location = New System.Drawing.Point(9, 32)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(575, 215)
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
        Me.GroupPanel2.TabIndex = 152
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-47, -3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(27, 23)
        Me.Button1.TabIndex = 182
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox13.Border.Class = "TextBoxBorder"
        Me.TextBox13.Location = New System.Drawing.Point(19, 159)
        Me.TextBox13.MaxLength = 15
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(64, 20)
        Me.TextBox13.TabIndex = 181
        Me.TextBox13.TypeAll = fensaro.TypeAll.None
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox12.Border.Class = "TextBoxBorder"
        Me.TextBox12.Location = New System.Drawing.Point(80, 159)
        Me.TextBox12.MaxLength = 15
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(95, 20)
        Me.TextBox12.TabIndex = 180
        Me.TextBox12.TypeAll = fensaro.TypeAll.None
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox11.Border.Class = "TextBoxBorder"
        Me.TextBox11.Location = New System.Drawing.Point(303, 159)
        Me.TextBox11.MaxLength = 15
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(156, 20)
        Me.TextBox11.TabIndex = 178
        Me.TextBox11.TypeAll = fensaro.TypeAll.None
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox9.Border.Class = "TextBoxBorder"
        Me.TextBox9.Location = New System.Drawing.Point(303, 133)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(156, 20)
        Me.TextBox9.TabIndex = 177
        Me.TextBox9.TypeAll = fensaro.TypeAll.None
        Me.TextBox9.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox9.WatermarkText = "انتخاب باF1"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox10.Border.Class = "TextBoxBorder"
        Me.TextBox10.Location = New System.Drawing.Point(19, 133)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(156, 20)
        Me.TextBox10.TabIndex = 176
        Me.TextBox10.TypeAll = fensaro.TypeAll.None
        Me.TextBox10.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextBox10.WatermarkText = "انتخاب باF1"
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox8.Border.Class = "TextBoxBorder"
        Me.TextBox8.Location = New System.Drawing.Point(19, 107)
        Me.TextBox8.MaxLength = 10
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(156, 20)
        Me.TextBox8.TabIndex = 175
        Me.TextBox8.TypeAll = fensaro.TypeAll.None
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox7.Border.Class = "TextBoxBorder"
        Me.TextBox7.Location = New System.Drawing.Point(303, 107)
        Me.TextBox7.MaxLength = 100
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(156, 20)
        Me.TextBox7.TabIndex = 174
        Me.TextBox7.TypeAll = fensaro.TypeAll.None
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox6.Border.Class = "TextBoxBorder"
        Me.TextBox6.Location = New System.Drawing.Point(19, 81)
        Me.TextBox6.MaxLength = 100
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(156, 20)
        Me.TextBox6.TabIndex = 173
        Me.TextBox6.TypeAll = fensaro.TypeAll.None
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.Location = New System.Drawing.Point(230, 108)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(37, 15)
        Me.LabelX14.TabIndex = 169
        Me.LabelX14.Text = "کد ملی"
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        Me.LabelX17.Location = New System.Drawing.Point(180, 160)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(87, 15)
        Me.LabelX17.TabIndex = 166
        Me.LabelX17.Text = "سریال شناسنامه "
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.Location = New System.Drawing.Point(466, 160)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(81, 15)
        Me.LabelX16.TabIndex = 167
        Me.LabelX16.Text = "شماره شناسنامه"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox4.Border.Class = "TextBoxBorder"
        Me.TextBox4.Location = New System.Drawing.Point(106, 55)
        Me.TextBox4.MaxLength = 10
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ShortcutsEnabled = False
        Me.TextBox4.Size = New System.Drawing.Size(69, 20)
        Me.TextBox4.TabIndex = 172
        Me.TextBox4.TypeAll = fensaro.TypeAll.None
        '
        'LabelX18
        '
        Me.LabelX18.AutoSize = True
        Me.LabelX18.Location = New System.Drawing.Point(258, 55)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(9, 15)
        Me.LabelX18.TabIndex = 171
        Me.LabelX18.Text = "تا"
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.Location = New System.Drawing.Point(229, 31)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(38, 15)
        Me.LabelX10.TabIndex = 156
        Me.LabelX10.Text = "جنسیت"
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.Location = New System.Drawing.Point(496, 56)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(53, 15)
        Me.LabelX13.TabIndex = 170
        Me.LabelX13.Text = "تاریخ تولد از"
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.Location = New System.Drawing.Point(219, 134)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(48, 15)
        Me.LabelX8.TabIndex = 158
        Me.LabelX8.Text = "محل صدور"
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.Location = New System.Drawing.Point(506, 134)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(43, 15)
        Me.LabelX7.TabIndex = 159
        Me.LabelX7.Text = "محل تولد"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox1.Border.Class = "TextBoxBorder"
        Me.TextBox1.Location = New System.Drawing.Point(348, 29)
        Me.TextBox1.MaxLength = 9
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(111, 20)
        Me.TextBox1.TabIndex = 160
        Me.TextBox1.TypeAll = fensaro.TypeAll.None
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.Location = New System.Drawing.Point(518, 108)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(31, 15)
        Me.LabelX9.TabIndex = 157
        Me.LabelX9.Text = "نام پدر"
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.Location = New System.Drawing.Point(208, 82)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(59, 15)
        Me.LabelX12.TabIndex = 154
        Me.LabelX12.Text = "نام خانوادگی"
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.Location = New System.Drawing.Point(535, 82)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(15, 15)
        Me.LabelX11.TabIndex = 155
        Me.LabelX11.Text = "نام"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox3.Border.Class = "TextBoxBorder"
        Me.TextBox3.Location = New System.Drawing.Point(390, 55)
        Me.TextBox3.MaxLength = 10
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ShortcutsEnabled = False
        Me.TextBox3.Size = New System.Drawing.Size(69, 20)
        Me.TextBox3.TabIndex = 6
        Me.TextBox3.TypeAll = fensaro.TypeAll.None
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBox5.Border.Class = "TextBoxBorder"
        Me.TextBox5.Location = New System.Drawing.Point(303, 81)
        Me.TextBox5.MaxLength = 100
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(156, 20)
        Me.TextBox5.TabIndex = 5
        Me.TextBox5.TypeAll = fensaro.TypeAll.None
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.Location = New System.Drawing.Point(485, 30)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(63, 15)
        Me.LabelX3.TabIndex = 2
        Me.LabelX3.Text = "کد پرسنلی  "
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Blue
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'C_Frm_Ep_Filtera
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(593, 255)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(601, 289)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(601, 289)
        Me.Name = "C_Frm_Ep_Filter"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                   فیلتر اطلاعات پرسنلی "
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ComboBox1 As combobox_chekad.combobox_chekad
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBox3 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBox5 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TextBox1 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox4 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox6 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBox7 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBox11 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBox9 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBox10 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBox8 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBox13 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBox12 As fensaro.TextboxX_chekadAll
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
