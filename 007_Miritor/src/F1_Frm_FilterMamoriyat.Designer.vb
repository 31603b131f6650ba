<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F1_Frm_FilterMamoriyat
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F1_Frm_FilterMamoriyat))
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.t1 = New fensaro.TextboxX_fensaroAll
        Me.t6 = New fensaro.TextboxX_fensaroAll
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.t5 = New fensaro.TextboxX_fensaroAll
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.t4 = New fensaro.TextboxX_fensaroAll
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.t3 = New fensaro.TextboxX_fensaroAll
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.t2 = New fensaro.TextboxX_fensaroAll
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.Button1 = New System.Windows.Forms.Button
        Me.BindingNavigator2 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.SelectToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx2.SuspendLayout()
        CType(Me.BindingNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator2.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx2.Controls.Add(Me.t1)
        Me.PanelEx2.Controls.Add(Me.t6)
        Me.PanelEx2.Controls.Add(Me.LabelX5)
        Me.PanelEx2.Controls.Add(Me.t5)
        Me.PanelEx2.Controls.Add(Me.LabelX6)
        Me.PanelEx2.Controls.Add(Me.t4)
        Me.PanelEx2.Controls.Add(Me.LabelX2)
        Me.PanelEx2.Controls.Add(Me.t3)
        Me.PanelEx2.Controls.Add(Me.LabelX4)
        Me.PanelEx2.Controls.Add(Me.t2)
        Me.PanelEx2.Controls.Add(Me.LabelX1)
        Me.PanelEx2.Controls.Add(Me.LabelX3)
        Me.PanelEx2.Controls.Add(Me.Button1)
        Me.PanelEx2.Controls.Add(Me.BindingNavigator2)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(381, 165)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx2.Style.Border = CType(1, DevComponents.DotNetBar.eBorderType)
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = CType(53, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 246
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t1.Border.Class = "TextBoxBorder"
        Me.t1.Location = New System.Drawing.Point(181, 57)
        Me.t1.MaxLength = 10
        Me.t1.Name = "t1"
        Me.t1.NoeEjbariAll = fensaro.NoeEjbariAll.Gereftan
        Me.t1.Size = New System.Drawing.Size(105, 20)
        Me.t1.TabIndex = 259
        Me.t1.TypeAll = fensaro.TypeAll.Shamsi
        '
        't6
        '
        Me.t6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t6.Border.Class = "TextBoxBorder"
        Me.t6.Location = New System.Drawing.Point(11, 109)
        Me.t6.MaxLength = 10
        Me.t6.Name = "t6"
        Me.t6.NoeEjbariAll = fensaro.NoeEjbariAll.Gereftan
        Me.t6.Size = New System.Drawing.Size(105, 20)
        Me.t6.TabIndex = 257
        Me.t6.TypeAll = fensaro.TypeAll.Shamsi
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.Location = New System.Drawing.Point(122, 109)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(9, 15)
        Me.LabelX5.TabIndex = 258
        Me.LabelX5.Text = "تا"
        '
        't5
        '
        Me.t5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t5.Border.Class = "TextBoxBorder"
        Me.t5.Location = New System.Drawing.Point(181, 109)
        Me.t5.MaxLength = 10
        Me.t5.Name = "t5"
        Me.t5.NoeEjbariAll = fensaro.NoeEjbariAll.Gereftan
        Me.t5.Size = New System.Drawing.Size(105, 20)
        Me.t5.TabIndex = 255
        Me.t5.TypeAll = fensaro.TypeAll.Shamsi
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.Location = New System.Drawing.Point(299, 109)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(70, 15)
        Me.LabelX6.TabIndex = 256
        Me.LabelX6.Text = "تاریخ برگشت از"
        '
        't4
        '
        Me.t4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t4.Border.Class = "TextBoxBorder"
        Me.t4.Location = New System.Drawing.Point(11, 83)
        Me.t4.MaxLength = 10
        Me.t4.Name = "t4"
        Me.t4.NoeEjbariAll = fensaro.NoeEjbariAll.Gereftan
        Me.t4.Size = New System.Drawing.Size(105, 20)
        Me.t4.TabIndex = 253
        Me.t4.TypeAll = fensaro.TypeAll.Shamsi
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.Location = New System.Drawing.Point(122, 83)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(9, 15)
        Me.LabelX2.TabIndex = 254
        Me.LabelX2.Text = "تا"
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t3.Border.Class = "TextBoxBorder"
        Me.t3.Location = New System.Drawing.Point(181, 83)
        Me.t3.MaxLength = 10
        Me.t3.Name = "t3"
        Me.t3.NoeEjbariAll = fensaro.NoeEjbariAll.Gereftan
        Me.t3.Size = New System.Drawing.Size(105, 20)
        Me.t3.TabIndex = 251
        Me.t3.TypeAll = fensaro.TypeAll.Shamsi
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.Location = New System.Drawing.Point(315, 83)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(54, 15)
        Me.LabelX4.TabIndex = 252
        Me.LabelX4.Text = "تاریخ رفت از"
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.t2.Border.Class = "TextBoxBorder"
        Me.t2.Location = New System.Drawing.Point(11, 56)
        Me.t2.MaxLength = 10
        Me.t2.Name = "t2"
        Me.t2.NoeEjbariAll = fensaro.NoeEjbariAll.Gereftan
        Me.t2.Size = New System.Drawing.Size(105, 20)
        Me.t2.TabIndex = 249
        Me.t2.TypeAll = fensaro.TypeAll.Shamsi
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.Location = New System.Drawing.Point(122, 56)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(9, 15)
        Me.LabelX1.TabIndex = 250
        Me.LabelX1.Text = "تا"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.Location = New System.Drawing.Point(313, 56)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(56, 15)
        Me.LabelX3.TabIndex = 248
        Me.LabelX3.Text = "تاریخ حکم از"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-58, 84)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(52, 23)
        Me.Button1.TabIndex = 215
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BindingNavigator2
        '
        Me.BindingNavigator2.AddNewItem = Nothing
        Me.BindingNavigator2.CountItem = Nothing
        Me.BindingNavigator2.DeleteItem = Nothing
        Me.BindingNavigator2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.ToolStripButton2, Me.SelectToolStripButton, Me.ToolStripSeparator5, Me.ToolStripButton16, Me.ToolStripSeparator6})
        Me.BindingNavigator2.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator2.MoveFirstItem = Nothing
        Me.BindingNavigator2.MoveLastItem = Nothing
        Me.BindingNavigator2.MoveNextItem = Nothing
        Me.BindingNavigator2.MovePreviousItem = Nothing
        Me.BindingNavigator2.Name = "BindingNavigator2"
        Me.BindingNavigator2.PositionItem = Nothing
        Me.BindingNavigator2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator2.Size = New System.Drawing.Size(381, 25)
        Me.BindingNavigator2.TabIndex = 211
        Me.BindingNavigator2.Text = "BindingNavigator2"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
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
        'SelectToolStripButton
        '
        Me.SelectToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SelectToolStripButton.Image = CType(resources.GetObject("SelectToolStripButton.Image"), System.Drawing.Image)
        Me.SelectToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SelectToolStripButton.Name = "SelectToolStripButton"
        Me.SelectToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SelectToolStripButton.Text = "نمایش"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton16.Text = "He&lpراهنما"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = CType(3, Janus.Windows.Ribbon.Office2007ColorScheme)
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'F1_Frm_FilterMamoriyat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(381, 165)
        Me.Controls.Add(Me.PanelEx2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(389, 199)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(389, 199)
        Me.Name = "F1_Frm_FilterMamoriyat"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                              فیلتر"
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        CType(Me.BindingNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator2.ResumeLayout(False)
        Me.BindingNavigator2.PerformLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents BindingNavigator2 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SelectToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents t6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t1 As fensaro.TextboxX_fensaroAll
End Class
