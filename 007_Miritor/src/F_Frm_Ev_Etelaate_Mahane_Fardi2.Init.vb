' The controls of F_Frm_Ev_Etelaate_Mahane_Fardi2, whose designer code is missing: each control the code declares,
' created and placed plainly (inputs in a row, grids below, tool bars on top).
Partial Class F_Frm_Ev_Etelaate_Mahane_Fardi2
    Private Sub InitializeComponent()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(True)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.c1 = New combobox_fensaro.combobox_fensaro
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.Timer1 = New System.Windows.Forms.Timer
        Me.t3 = New Fensaro.TextboxX_fensaroAll
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.c2 = New combobox_fensaro.combobox_fensaro
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.EditToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.t2 = New Fensaro.TextboxX_fensaroAll
        Me.t1 = New Fensaro.TextboxX_fensaroAll
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX5 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX
        Me.t7 = New Fensaro.TextboxX_fensaroAll
        Me.t6 = New Fensaro.TextboxX_fensaroAll
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.N4 = New System.Windows.Forms.ToolStripButton
        Me.N3 = New System.Windows.Forms.ToolStripButton
        Me.N2 = New System.Windows.Forms.ToolStripButton
        Me.N1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip
        Me.تعریفپرسنلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner
        Me.گزارشلیستحقوقToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفکارکردToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفکسوراتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفتعهداتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.احکامپرسنلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.اطلاعاتپرسنلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SuspendLayout()
        Dim inputs As New System.Windows.Forms.FlowLayoutPanel
        inputs.Dock = System.Windows.Forms.DockStyle.Top
        inputs.AutoSize = True
        inputs.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.DataGridView1)
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridView2.Height = 180
        Me.Controls.Add(Me.DataGridView2)
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(inputs)
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Controls.Add(Me.BindingNavigator1)
        Me.BindingNavigator1.Items.Add(Me.ToolStripSeparator1)
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton1)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton4)
        Me.ToolStripButton4.Text = "ToolStripButton4"
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton7)
        Me.ToolStripButton7.Text = "ToolStripButton7"
        Me.BindingNavigator1.Items.Add(Me.ToolStripSeparator2)
        Me.c1.Name = "c1"
        inputs.Controls.Add(Me.c1)
        Me.LabelX4.Name = "LabelX4"
        inputs.Controls.Add(Me.LabelX4)
        Me.t3.Name = "t3"
        inputs.Controls.Add(Me.t3)
        Me.LabelX1.Name = "LabelX1"
        inputs.Controls.Add(Me.LabelX1)
        Me.c2.Name = "c2"
        inputs.Controls.Add(Me.c2)
        Me.LabelX2.Name = "LabelX2"
        inputs.Controls.Add(Me.LabelX2)
        Me.BindingNavigator1.Items.Add(Me.EditToolStripButton)
        Me.EditToolStripButton.Text = "EditToolStripButton"
        Me.t2.Name = "t2"
        inputs.Controls.Add(Me.t2)
        Me.t1.Name = "t1"
        inputs.Controls.Add(Me.t1)
        Me.LabelX3.Name = "LabelX3"
        inputs.Controls.Add(Me.LabelX3)
        Me.ButtonX3.Name = "ButtonX3"
        inputs.Controls.Add(Me.ButtonX3)
        Me.ButtonX5.Name = "ButtonX5"
        inputs.Controls.Add(Me.ButtonX5)
        Me.ButtonX1.Name = "ButtonX1"
        inputs.Controls.Add(Me.ButtonX1)
        Me.t7.Name = "t7"
        inputs.Controls.Add(Me.t7)
        Me.t6.Name = "t6"
        inputs.Controls.Add(Me.t6)
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton5)
        Me.ToolStripButton5.Text = "ToolStripButton5"
        Me.BindingNavigator1.Items.Add(Me.NewToolStripButton)
        Me.NewToolStripButton.Text = "NewToolStripButton"
        Me.LabelX6.Name = "LabelX6"
        inputs.Controls.Add(Me.LabelX6)
        Me.BindingNavigator1.Items.Add(Me.N4)
        Me.N4.Text = "N4"
        Me.BindingNavigator1.Items.Add(Me.N3)
        Me.N3.Text = "N3"
        Me.BindingNavigator1.Items.Add(Me.N2)
        Me.N2.Text = "N2"
        Me.BindingNavigator1.Items.Add(Me.N1)
        Me.N1.Text = "N1"
        Me.BindingNavigator1.Items.Add(Me.ToolStripSeparator7)
        Me.BindingNavigator1.Items.Add(Me.HelpToolStripButton)
        Me.HelpToolStripButton.Text = "HelpToolStripButton"
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton2)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton3)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        Me.ContextMenuStrip1.Items.Add(Me.تعریفپرسنلToolStripMenuItem)
        Me.تعریفپرسنلToolStripMenuItem.Text = "تعریفپرسنلToolStripMenuItem"
        Me.ContextMenuStrip1.Items.Add(Me.گزارشلیستحقوقToolStripMenuItem)
        Me.گزارشلیستحقوقToolStripMenuItem.Text = "گزارشلیستحقوقToolStripMenuItem"
        Me.ContextMenuStrip1.Items.Add(Me.تعریفکارکردToolStripMenuItem)
        Me.تعریفکارکردToolStripMenuItem.Text = "تعریفکارکردToolStripMenuItem"
        Me.ContextMenuStrip1.Items.Add(Me.تعریفToolStripMenuItem)
        Me.تعریفToolStripMenuItem.Text = "تعریفToolStripMenuItem"
        Me.ContextMenuStrip1.Items.Add(Me.تعریفکسوراتToolStripMenuItem)
        Me.تعریفکسوراتToolStripMenuItem.Text = "تعریفکسوراتToolStripMenuItem"
        Me.ContextMenuStrip1.Items.Add(Me.تعریفتعهداتToolStripMenuItem)
        Me.تعریفتعهداتToolStripMenuItem.Text = "تعریفتعهداتToolStripMenuItem"
        Me.ContextMenuStrip1.Items.Add(Me.احکامپرسنلToolStripMenuItem)
        Me.احکامپرسنلToolStripMenuItem.Text = "احکامپرسنلToolStripMenuItem"
        Me.ContextMenuStrip1.Items.Add(Me.اطلاعاتپرسنلToolStripMenuItem)
        Me.اطلاعاتپرسنلToolStripMenuItem.Text = "اطلاعاتپرسنلToolStripMenuItem"
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ResumeLayout(False)
    End Sub
End Class
