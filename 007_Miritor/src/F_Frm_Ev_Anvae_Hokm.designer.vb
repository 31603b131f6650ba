<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Frm_Ev_Anvae_Hokm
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
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Frm_Ev_Anvae_Hokm))
Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
Me.t2 = New fensaro.TextboxX_chekadAll
Me.LabelX4 = New DevComponents.DotNetBar.LabelX
Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
Me.DataGridView1 = New System.Windows.Forms.DataGridView
Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel
Me.c2 = New combobox_chekad.combobox_chekad
Me.LabelX2 = New DevComponents.DotNetBar.LabelX
Me.c1 = New combobox_chekad.combobox_chekad
Me.LabelX3 = New DevComponents.DotNetBar.LabelX
Me.c3 = New combobox_chekad.combobox_chekad
Me.LabelX1 = New DevComponents.DotNetBar.LabelX
Me.t1 = New fensaro.TextboxX_chekadAll
Me.LabelX10 = New DevComponents.DotNetBar.LabelX
Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
Me.PanelEx1.SuspendLayout()
CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.BindingNavigator1.SuspendLayout()
CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.GroupPanel3.SuspendLayout()
CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'PanelEx1
'
Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
Me.PanelEx1.Controls.Add(Me.t2)
Me.PanelEx1.Controls.Add(Me.LabelX4)
Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
Me.PanelEx1.Controls.Add(Me.DataGridView1)
Me.PanelEx1.Controls.Add(Me.GroupPanel3)
Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
Me.PanelEx1.Name = "PanelEx1"
Me.PanelEx1.Size = New System.Drawing.Size(509, 553)
Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
Me.PanelEx1.Style.GradientAngle = 90
Me.PanelEx1.TabIndex = 143
'
't2
'
Me.t2.BackColor = System.Drawing.Color.White
Me.t2.Border.Class = "TextBoxBorder"
Me.t2.Location = New System.Drawing.Point(58, 401)
Me.t2.MaxLength = 150
Me.t2.Name = "t2"
Me.t2.Size = New System.Drawing.Size(336, 20)
Me.t2.TabIndex = 211
Me.t2.TypeAll = fensaro.TypeAll.All
Me.t2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
Me.t2.WatermarkText = "عنوان حکم"
'
'LabelX4
'
Me.LabelX4.AutoSize = True
Me.LabelX4.Location = New System.Drawing.Point(413, 402)
Me.LabelX4.Name = "LabelX4"
Me.LabelX4.Size = New System.Drawing.Size(37, 15)
Me.LabelX4.TabIndex = 210
Me.LabelX4.Text = "جستجو"
'
'BindingNavigator1
'
Me.BindingNavigator1.AddNewItem = Nothing
Me.BindingNavigator1.CountItem = Nothing
Me.BindingNavigator1.DeleteItem = Nothing
Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripButton1, Me.ToolStripButton4, Me.ToolStripButton8, Me.ToolStripButton5, Me.NewToolStripButton, Me.ToolStripButton7, Me.ToolStripSeparator2, Me.ToolStripButton12, Me.ToolStripSeparator3})
Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
Me.BindingNavigator1.MoveFirstItem = Nothing
Me.BindingNavigator1.MoveLastItem = Nothing
Me.BindingNavigator1.MoveNextItem = Nothing
Me.BindingNavigator1.MovePreviousItem = Nothing
Me.BindingNavigator1.Name = "BindingNavigator1"
Me.BindingNavigator1.PositionItem = Nothing
Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.BindingNavigator1.Size = New System.Drawing.Size(509, 25)
Me.BindingNavigator1.TabIndex = 209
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
'ToolStripButton4
'
Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
Me.ToolStripButton4.Name = "ToolStripButton4"
Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
Me.ToolStripButton4.Text = "&ثبت - F4"
'
'ToolStripButton8
'
Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
Me.ToolStripButton8.Name = "ToolStripButton8"
Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
Me.ToolStripButton8.Text = "&اصلاح - F8"
'
'ToolStripButton5
'
Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
Me.ToolStripButton5.Name = "ToolStripButton5"
Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
Me.ToolStripButton5.Text = "حذف - F5"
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
'ToolStripButton7
'
Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
Me.ToolStripButton7.Name = "ToolStripButton7"
Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
Me.ToolStripButton7.Text = "&چاپ - F6"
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
'ToolStripSeparator3
'
Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
'
'DataGridView1
'
Me.DataGridView1.AllowUserToAddRows = False
Me.DataGridView1.AllowUserToDeleteRows = False
Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightSkyBlue
DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column3, Me.Column4, Me.Column1, Me.Column5})
DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.LightSkyBlue
DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
Me.DataGridView1.EnableHeadersVisualStyles = False
Me.DataGridView1.Location = New System.Drawing.Point(6, 28)
Me.DataGridView1.Name = "DataGridView1"
Me.DataGridView1.ReadOnly = True
DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
Me.DataGridView1.RowHeadersVisible = False
Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
Me.DataGridView1.Size = New System.Drawing.Size(497, 367)
Me.DataGridView1.TabIndex = 208
'
'Column2
'
Me.Column2.HeaderText = "عنوان حکم"
Me.Column2.Name = "Column2"
Me.Column2.ReadOnly = True
Me.Column2.Width = 200
'
'Column3
'
Me.Column3.HeaderText = "نوع حکم"
Me.Column3.Name = "Column3"
Me.Column3.ReadOnly = True
Me.Column3.Width = 90
'
'Column4
'
Me.Column4.HeaderText = "زمان صدور حکم"
Me.Column4.Name = "Column4"
Me.Column4.ReadOnly = True
Me.Column4.Width = 185
'
'Column1
'
Me.Column1.HeaderText = "وضعیت شخص پس از صدور حکم"
Me.Column1.Name = "Column1"
Me.Column1.ReadOnly = True
Me.Column1.Visible = False
'
'Column5
'
Me.Column5.HeaderText = "olaviat"
Me.Column5.Name = "Column5"
Me.Column5.ReadOnly = True
Me.Column5.Visible = False
'
'GroupPanel3
'
Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
Me.GroupPanel3.Controls.Add(Me.c2)
Me.GroupPanel3.Controls.Add(Me.LabelX2)
Me.GroupPanel3.Controls.Add(Me.c1)
Me.GroupPanel3.Controls.Add(Me.LabelX3)
Me.GroupPanel3.Controls.Add(Me.c3)
Me.GroupPanel3.Controls.Add(Me.LabelX1)
Me.GroupPanel3.Controls.Add(Me.t1)
Me.GroupPanel3.Controls.Add(Me.LabelX10)
Me.GroupPanel3.Location = New System.Drawing.Point(6, 427)
Me.GroupPanel3.Name = "GroupPanel3"
Me.GroupPanel3.Size = New System.Drawing.Size(497, 114)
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
Me.GroupPanel3.TabIndex = 200
'
'c2
'
Me.c2.BackColor = System.Drawing.Color.White
Me.c2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.c2.FormattingEnabled = True
Me.c2.Items.AddRange(New Object() {"در ابتدای استخدام", "در انتهای استخدام", "در حین استخدام"})
Me.c2.Location = New System.Drawing.Point(50, 43)
Me.c2.Name = "c2"
Me.c2.Size = New System.Drawing.Size(119, 21)
Me.c2.TabIndex = 209
'
'LabelX2
'
Me.LabelX2.AutoSize = True
Me.LabelX2.Location = New System.Drawing.Point(175, 46)
Me.LabelX2.Name = "LabelX2"
Me.LabelX2.Size = New System.Drawing.Size(71, 15)
Me.LabelX2.TabIndex = 208
Me.LabelX2.Text = "زمان صدور حکم"
'
'c1
'
Me.c1.BackColor = System.Drawing.Color.White
Me.c1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.c1.FormattingEnabled = True
Me.c1.Items.AddRange(New Object() {"حقوق", "غیر حقوق"})
Me.c1.Location = New System.Drawing.Point(296, 43)
Me.c1.Name = "c1"
Me.c1.Size = New System.Drawing.Size(90, 21)
Me.c1.TabIndex = 205
'
'LabelX3
'
Me.LabelX3.AutoSize = True
Me.LabelX3.Location = New System.Drawing.Point(401, 46)
Me.LabelX3.Name = "LabelX3"
Me.LabelX3.Size = New System.Drawing.Size(40, 15)
Me.LabelX3.TabIndex = 204
Me.LabelX3.Text = "نوع حکم"
'
'c3
'
Me.c3.BackColor = System.Drawing.Color.White
Me.c3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.c3.FormattingEnabled = True
Me.c3.Items.AddRange(New Object() {"مشغول به خدمت", "پایان خدمت", "مرخصی بدون حقوق", "مرخصی پزشکی", "تغییر نوع بیمه", "تغییر نوع مالیات", "برگشت از مرخصی"})
Me.c3.Location = New System.Drawing.Point(50, 70)
Me.c3.Name = "c3"
Me.c3.Size = New System.Drawing.Size(196, 21)
Me.c3.TabIndex = 201
'
'LabelX1
'
Me.LabelX1.AutoSize = True
Me.LabelX1.Location = New System.Drawing.Point(295, 73)
Me.LabelX1.Name = "LabelX1"
Me.LabelX1.Size = New System.Drawing.Size(146, 15)
Me.LabelX1.TabIndex = 200
Me.LabelX1.Text = "وضعیت شخص پس از صدور حکم"
'
't1
'
Me.t1.BackColor = System.Drawing.Color.White
Me.t1.Border.Class = "TextBoxBorder"
Me.t1.Location = New System.Drawing.Point(50, 17)
Me.t1.MaxLength = 150
Me.t1.Name = "t1"
Me.t1.Size = New System.Drawing.Size(336, 20)
Me.t1.TabIndex = 174
Me.t1.TypeAll = fensaro.TypeAll.All
'
'LabelX10
'
Me.LabelX10.AutoSize = True
Me.LabelX10.Location = New System.Drawing.Point(391, 19)
Me.LabelX10.Name = "LabelX10"
Me.LabelX10.Size = New System.Drawing.Size(50, 15)
Me.LabelX10.TabIndex = 159
Me.LabelX10.Text = "عنوان حکم"
'
'OfficeFormAdorner1
'
Me.OfficeFormAdorner1.Form = Me
Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
'
'F_Frm_Ev_Anvae_Hokm
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(509, 553)
Me.Controls.Add(Me.PanelEx1)
Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.KeyPreview = True
Me.MaximizeBox = False
Me.MaximumSize = New System.Drawing.Size(517, 587)
Me.MinimizeBox = False
Me.MinimumSize = New System.Drawing.Size(517, 587)
Me.Name = "F_Frm_Ev_Anvae_Hokm"
Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.ShowIcon = False
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "                                                       انواع حکم"
Me.PanelEx1.ResumeLayout(False)
Me.PanelEx1.PerformLayout()
CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
Me.BindingNavigator1.ResumeLayout(False)
Me.BindingNavigator1.PerformLayout()
CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
Me.GroupPanel3.ResumeLayout(False)
Me.GroupPanel3.PerformLayout()
CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t1 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t2 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c1 As combobox_chekad.combobox_chekad
    Friend WithEvents c3 As combobox_chekad.combobox_chekad
    Friend WithEvents c2 As combobox_chekad.combobox_chekad
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn


End Class
