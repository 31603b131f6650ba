<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_RepT_Eslahi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_RepT_Eslahi))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.TextboxX_chekadAll5 = New fensaro.TextboxX_chekadAll
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_chekadAll6 = New fensaro.TextboxX_chekadAll
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_chekadAll4 = New fensaro.TextboxX_chekadAll
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_chekadAll3 = New fensaro.TextboxX_chekadAll
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.TextboxX_chekadAll2 = New fensaro.TextboxX_chekadAll
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.VistaGlass
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.PictureBox5)
        Me.PanelEx1.Controls.Add(Me.TextboxX_chekadAll5)
        Me.PanelEx1.Controls.Add(Me.LabelX15)
        Me.PanelEx1.Controls.Add(Me.TextboxX_chekadAll6)
        Me.PanelEx1.Controls.Add(Me.LabelX16)
        Me.PanelEx1.Controls.Add(Me.TextboxX_chekadAll4)
        Me.PanelEx1.Controls.Add(Me.LabelX14)
        Me.PanelEx1.Controls.Add(Me.TextboxX_chekadAll3)
        Me.PanelEx1.Controls.Add(Me.LabelX13)
        Me.PanelEx1.Controls.Add(Me.TextboxX_chekadAll2)
        Me.PanelEx1.Controls.Add(Me.LabelX12)
        Me.PanelEx1.Controls.Add(Me.ComboBox8)
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(622, 416)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 120
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(22, 132)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(571, 272)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 168
        Me.PictureBox5.TabStop = False
        '
        'TextboxX_chekadAll5
        '
        Me.TextboxX_chekadAll5.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll5.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll5.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_chekadAll5.Location = New System.Drawing.Point(22, 95)
        Me.TextboxX_chekadAll5.MaxLength = 6
        Me.TextboxX_chekadAll5.Name = "TextboxX_chekadAll5"
        Me.TextboxX_chekadAll5.NoeEjbariAll = fensaro.NoeEjbariAll.Islami
        Me.TextboxX_chekadAll5.ReadOnly = True
        Me.TextboxX_chekadAll5.Size = New System.Drawing.Size(187, 20)
        Me.TextboxX_chekadAll5.TabIndex = 166
        Me.TextboxX_chekadAll5.TypeAll = fensaro.TypeAll.Code
        Me.TextboxX_chekadAll5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextboxX_chekadAll5.WatermarkText = "انتخاب با F1"
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        Me.LabelX15.Location = New System.Drawing.Point(215, 96)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(35, 15)
        Me.LabelX15.TabIndex = 167
        Me.LabelX15.Text = "دهیاری"
        '
        'TextboxX_chekadAll6
        '
        Me.TextboxX_chekadAll6.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll6.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll6.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_chekadAll6.Location = New System.Drawing.Point(325, 95)
        Me.TextboxX_chekadAll6.MaxLength = 6
        Me.TextboxX_chekadAll6.Name = "TextboxX_chekadAll6"
        Me.TextboxX_chekadAll6.NoeEjbariAll = fensaro.NoeEjbariAll.Islami
        Me.TextboxX_chekadAll6.ReadOnly = True
        Me.TextboxX_chekadAll6.Size = New System.Drawing.Size(187, 20)
        Me.TextboxX_chekadAll6.TabIndex = 164
        Me.TextboxX_chekadAll6.TypeAll = fensaro.TypeAll.Code
        Me.TextboxX_chekadAll6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextboxX_chekadAll6.WatermarkText = "انتخاب با F1"
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.Location = New System.Drawing.Point(553, 96)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(40, 15)
        Me.LabelX16.TabIndex = 165
        Me.LabelX16.Text = "دهستان"
        '
        'TextboxX_chekadAll4
        '
        Me.TextboxX_chekadAll4.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll4.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll4.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_chekadAll4.Location = New System.Drawing.Point(325, 69)
        Me.TextboxX_chekadAll4.MaxLength = 6
        Me.TextboxX_chekadAll4.Name = "TextboxX_chekadAll4"
        Me.TextboxX_chekadAll4.NoeEjbariAll = fensaro.NoeEjbariAll.Islami
        Me.TextboxX_chekadAll4.ReadOnly = True
        Me.TextboxX_chekadAll4.Size = New System.Drawing.Size(187, 20)
        Me.TextboxX_chekadAll4.TabIndex = 162
        Me.TextboxX_chekadAll4.TypeAll = fensaro.TypeAll.Code
        Me.TextboxX_chekadAll4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextboxX_chekadAll4.WatermarkText = "انتخاب با F1"
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.Location = New System.Drawing.Point(223, 70)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(27, 15)
        Me.LabelX14.TabIndex = 163
        Me.LabelX14.Text = "بخش"
        '
        'TextboxX_chekadAll3
        '
        Me.TextboxX_chekadAll3.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll3.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll3.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_chekadAll3.Location = New System.Drawing.Point(22, 69)
        Me.TextboxX_chekadAll3.MaxLength = 6
        Me.TextboxX_chekadAll3.Name = "TextboxX_chekadAll3"
        Me.TextboxX_chekadAll3.NoeEjbariAll = fensaro.NoeEjbariAll.Islami
        Me.TextboxX_chekadAll3.ReadOnly = True
        Me.TextboxX_chekadAll3.Size = New System.Drawing.Size(187, 20)
        Me.TextboxX_chekadAll3.TabIndex = 160
        Me.TextboxX_chekadAll3.TypeAll = fensaro.TypeAll.Code
        Me.TextboxX_chekadAll3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextboxX_chekadAll3.WatermarkText = "انتخاب با F1"
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.Location = New System.Drawing.Point(545, 70)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(48, 15)
        Me.LabelX13.TabIndex = 161
        Me.LabelX13.Text = "شهرستان"
        '
        'TextboxX_chekadAll2
        '
        Me.TextboxX_chekadAll2.BackColor = System.Drawing.Color.White
        Me.TextboxX_chekadAll2.Border.Class = "TextBoxBorder"
        Me.TextboxX_chekadAll2.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextboxX_chekadAll2.Location = New System.Drawing.Point(22, 43)
        Me.TextboxX_chekadAll2.MaxLength = 6
        Me.TextboxX_chekadAll2.Name = "TextboxX_chekadAll2"
        Me.TextboxX_chekadAll2.NoeEjbariAll = fensaro.NoeEjbariAll.Islami
        Me.TextboxX_chekadAll2.ReadOnly = True
        Me.TextboxX_chekadAll2.Size = New System.Drawing.Size(187, 20)
        Me.TextboxX_chekadAll2.TabIndex = 158
        Me.TextboxX_chekadAll2.TypeAll = fensaro.TypeAll.Code
        Me.TextboxX_chekadAll2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TextboxX_chekadAll2.WatermarkText = "انتخاب با F1"
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.Location = New System.Drawing.Point(221, 44)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(29, 15)
        Me.LabelX12.TabIndex = 159
        Me.LabelX12.Text = "استان"
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"استان", "شهرستان", "بخش", "دهستان", "دهیاری"})
        Me.ComboBox8.Location = New System.Drawing.Point(325, 42)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(187, 21)
        Me.ComboBox8.TabIndex = 155
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(518, 45)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(75, 15)
        Me.LabelX2.TabIndex = 154
        Me.LabelX2.Text = "گزارش بر اساس"
        Me.LabelX2.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.ToolStripButton2, Me.ToolStripButton9, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(622, 25)
        Me.BindingNavigator1.TabIndex = 147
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
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "& پیش نمایش چاپ- F7"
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
        'Frm_RepT_Eslahi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(622, 416)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(630, 450)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(630, 450)
        Me.Name = "Frm_RepT_Eslahi"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                           اصلاحیه،متمم پیشنهادی و مصوب کلیه دهیاری ها"
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextboxX_chekadAll5 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX_chekadAll6 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX_chekadAll4 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX_chekadAll3 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX_chekadAll2 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
End Class
