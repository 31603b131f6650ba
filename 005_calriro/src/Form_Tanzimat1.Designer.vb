Partial Class Form_Tanzimat1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.GroupPanel5 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.CheckBox36 = New System.Windows.Forms.CheckBox
        Me.CheckBox35 = New System.Windows.Forms.CheckBox
        Me.CheckBox33 = New System.Windows.Forms.CheckBox
        Me.CheckBox32 = New System.Windows.Forms.CheckBox
        Me.ComboBox19 = New System.Windows.Forms.ComboBox
        Me.CheckBox31 = New System.Windows.Forms.CheckBox
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.ComboBox21 = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.ComboBox18 = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComboBox17 = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.ComboBox15 = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboBox14 = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.C10 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.C12 = New System.Windows.Forms.CheckBox
        Me.C11 = New System.Windows.Forms.CheckBox
        Me.c7 = New System.Windows.Forms.CheckBox
        Me.c6 = New System.Windows.Forms.CheckBox
        Me.ch5 = New System.Windows.Forms.CheckBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.ComboBox13 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel
        Me.GroupPanel7 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.CheckBox38 = New System.Windows.Forms.CheckBox
        Me.CheckBox37 = New System.Windows.Forms.CheckBox
        Me.CheckBox34 = New System.Windows.Forms.CheckBox
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.TextBox9 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.TabItem5 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ComboBox20 = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ch4 = New System.Windows.Forms.CheckBox
        Me.ch2 = New System.Windows.Forms.CheckBox
        Me.ch3 = New System.Windows.Forms.CheckBox
        Me.ch1 = New System.Windows.Forms.CheckBox
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ComboBox16 = New System.Windows.Forms.ComboBox
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.Ch_1 = New System.Windows.Forms.CheckBox
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.t5 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.t2 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.t3 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.t1 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.t4 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.BindingNavigator2 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.تعریفحسابToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.Button6 = New System.Windows.Forms.Button
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn59 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.حذفToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Button3 = New System.Windows.Forms.Button
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.c9 = New System.Windows.Forms.CheckBox
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.t_d_t = New System.Windows.Forms.TextBox
        Me.t_d_s = New System.Windows.Forms.TextBox
        Me.c4 = New System.Windows.Forms.CheckBox
        Me.c5 = New System.Windows.Forms.CheckBox
        Me.c1 = New System.Windows.Forms.CheckBox
        Me.c3 = New System.Windows.Forms.CheckBox
        Me.c2 = New System.Windows.Forms.CheckBox
        Me.TDa = New System.Windows.Forms.TextBox
        Me.TextboxX_fensaro8 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro7 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro6 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro5 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro4 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TGT = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro3 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro2 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TextboxX_fensaro1 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.t11 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn58 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn61 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel6 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabControlPanel7 = New DevComponents.DotNetBar.TabControlPanel
        Me.GroupPanel10 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.GroupPanel8 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX
        Me.t12 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.t9 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.t10 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.t8 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.t7 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.t6 = New calriro.fensaroTexbox.TextboxX_fensaro
        Me.DataGridView4 = New System.Windows.Forms.DataGridView
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BindingNavigator3 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.saveToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TabItem7 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Button5 = New System.Windows.Forms.Button
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.tcd = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TabItem6 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.CheckBox39 = New System.Windows.Forms.CheckBox
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.GroupPanel5.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.TabControlPanel5.SuspendLayout()
        Me.GroupPanel7.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        Me.GroupPanel4.SuspendLayout()
        CType(Me.BindingNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator2.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabControlPanel4.SuspendLayout()
        Me.GroupPanel6.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.TabControlPanel3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel6.SuspendLayout()
        Me.TabControlPanel7.SuspendLayout()
        Me.GroupPanel10.SuspendLayout()
        Me.GroupPanel8.SuspendLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator3.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = CType(3, Janus.Windows.Ribbon.Office2007ColorScheme)
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.TabControl1)
        Me.PanelEx1.Controls.Add(Me.Button5)
        Me.PanelEx1.Controls.Add(Me.BindingNavigator1)
        Me.PanelEx1.Controls.Add(Me.tcd)
        Me.PanelEx1.Controls.Add(Me.Button1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(784, 573)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.BackColor = System.Drawing.Color.Transparent
        Me.TabControl1.CanReorderTabs = False
        Me.TabControl1.Controls.Add(Me.TabControlPanel5)
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Controls.Add(Me.TabControlPanel4)
        Me.TabControl1.Controls.Add(Me.TabControlPanel3)
        Me.TabControl1.Controls.Add(Me.TabControlPanel6)
        Me.TabControl1.Location = New System.Drawing.Point(5, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(778, 539)
        Me.TabControl1.TabIndex = 5
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TabItem1)
        Me.TabControl1.Tabs.Add(Me.TabItem2)
        Me.TabControl1.Tabs.Add(Me.TabItem3)
        Me.TabControl1.Tabs.Add(Me.TabItem4)
        Me.TabControl1.Tabs.Add(Me.TabItem5)
        Me.TabControl1.Tabs.Add(Me.TabItem7)
        Me.TabControl1.Text = "TabControl1"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.GroupPanel5)
        Me.TabControlPanel1.Controls.Add(Me.GroupPanel2)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(778, 513)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TabItem1
        '
        'GroupPanel5
        '
        Me.GroupPanel5.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel5.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel5.Controls.Add(Me.CheckBox36)
        Me.GroupPanel5.Controls.Add(Me.CheckBox35)
        Me.GroupPanel5.Controls.Add(Me.CheckBox33)
        Me.GroupPanel5.Controls.Add(Me.CheckBox32)
        Me.GroupPanel5.Controls.Add(Me.ComboBox19)
        Me.GroupPanel5.Controls.Add(Me.CheckBox31)
        Me.GroupPanel5.Controls.Add(Me.CheckBox30)
        Me.GroupPanel5.Controls.Add(Me.ComboBox21)
        Me.GroupPanel5.Controls.Add(Me.Label22)
        Me.GroupPanel5.Controls.Add(Me.CheckBox27)
        Me.GroupPanel5.Controls.Add(Me.CheckBox26)
        Me.GroupPanel5.Controls.Add(Me.CheckBox22)
        Me.GroupPanel5.Controls.Add(Me.Label20)
        Me.GroupPanel5.Controls.Add(Me.CheckBox21)
        Me.GroupPanel5.Controls.Add(Me.ComboBox18)
        Me.GroupPanel5.Controls.Add(Me.Label19)
        Me.GroupPanel5.Controls.Add(Me.ComboBox17)
        Me.GroupPanel5.Controls.Add(Me.Label18)
        Me.GroupPanel5.Controls.Add(Me.CheckBox20)
        Me.GroupPanel5.Controls.Add(Me.CheckBox19)
        Me.GroupPanel5.Controls.Add(Me.CheckBox17)
        Me.GroupPanel5.Controls.Add(Me.CheckBox16)
        Me.GroupPanel5.Controls.Add(Me.CheckBox15)
        Me.GroupPanel5.Controls.Add(Me.CheckBox12)
        Me.GroupPanel5.Controls.Add(Me.CheckBox11)
        Me.GroupPanel5.Controls.Add(Me.ComboBox15)
        Me.GroupPanel5.Controls.Add(Me.Label17)
        Me.GroupPanel5.Controls.Add(Me.ComboBox14)
        Me.GroupPanel5.Controls.Add(Me.Label16)
        Me.GroupPanel5.Controls.Add(Me.CheckBox10)
        Me.GroupPanel5.Controls.Add(Me.Button4)
        Me.GroupPanel5.Controls.Add(Me.ComboBox12)
        Me.GroupPanel5.Controls.Add(Me.Label4)
        Me.GroupPanel5.Controls.Add(Me.CheckBox9)
        Me.GroupPanel5.Controls.Add(Me.CheckBox8)
        Me.GroupPanel5.Controls.Add(Me.CheckBox4)
        Me.GroupPanel5.Controls.Add(Me.ComboBox11)
        Me.GroupPanel5.Controls.Add(Me.Label15)
        Me.GroupPanel5.Controls.Add(Me.ComboBox10)
        Me.GroupPanel5.Controls.Add(Me.Label14)
        Me.GroupPanel5.Controls.Add(Me.ComboBox9)
        Me.GroupPanel5.Controls.Add(Me.Label13)
        Me.GroupPanel5.Controls.Add(Me.C10)
        Me.GroupPanel5.Controls.Add(Me.Label12)
        Me.GroupPanel5.Controls.Add(Me.ComboBox6)
        Me.GroupPanel5.Controls.Add(Me.Label7)
        Me.GroupPanel5.Controls.Add(Me.C12)
        Me.GroupPanel5.Controls.Add(Me.C11)
        Me.GroupPanel5.Controls.Add(Me.c7)
        Me.GroupPanel5.Controls.Add(Me.c6)
        Me.GroupPanel5.Controls.Add(Me.ch5)
        Me.GroupPanel5.Controls.Add(Me.ComboBox2)
        Me.GroupPanel5.Controls.Add(Me.Label2)
        Me.GroupPanel5.Controls.Add(Me.CheckBox1)
        Me.GroupPanel5.Controls.Add(Me.ComboBox1)
        Me.GroupPanel5.Controls.Add(Me.Label1)
        Me.GroupPanel5.Controls.Add(Me.CheckBox5)
        Me.GroupPanel5.Controls.Add(Me.CheckBox6)
        Me.GroupPanel5.Controls.Add(Me.TextBox1)
        Me.GroupPanel5.Controls.Add(Me.CheckBox7)
        Me.GroupPanel5.Location = New System.Drawing.Point(9, 0)
        Me.GroupPanel5.Name = "GroupPanel5"
        Me.GroupPanel5.Size = New System.Drawing.Size(760, 416)
        '
        '
        '
        Me.GroupPanel5.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel5.Style.BackColorGradientAngle = 90
        Me.GroupPanel5.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel5.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderBottomWidth = 1
        Me.GroupPanel5.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel5.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderLeftWidth = 1
        Me.GroupPanel5.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderRightWidth = 1
        Me.GroupPanel5.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderTopWidth = 1
        Me.GroupPanel5.Style.CornerDiameter = 4
        Me.GroupPanel5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel5.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel5.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel5.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel5.TabIndex = 6
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.Location = New System.Drawing.Point(18, 333)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox36.Size = New System.Drawing.Size(198, 17)
        Me.CheckBox36.TabIndex = 92
        Me.CheckBox36.TabStop = False
        Me.CheckBox36.Text = "کپی نام کالا درشرح در صورت ریز اقلام"
        Me.CheckBox36.UseVisualStyleBackColor = True
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.Location = New System.Drawing.Point(70, 92)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox35.Size = New System.Drawing.Size(164, 17)
        Me.CheckBox35.TabIndex = 91
        Me.CheckBox35.TabStop = False
        Me.CheckBox35.Text = "نمایش مشخصات واریز در سند"
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.Location = New System.Drawing.Point(277, 381)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox33.Size = New System.Drawing.Size(140, 17)
        Me.CheckBox33.TabIndex = 90
        Me.CheckBox33.TabStop = False
        Me.CheckBox33.Text = "کنترل سریال شماره سند"
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.Location = New System.Drawing.Point(-3, 313)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox32.Size = New System.Drawing.Size(219, 17)
        Me.CheckBox32.TabIndex = 89
        Me.CheckBox32.TabStop = False
        Me.CheckBox32.Text = "ثبت صورت ریز اقلام در سند با تاریخ متفاوت"
        Me.CheckBox32.UseVisualStyleBackColor = True
        '
        'ComboBox19
        '
        Me.ComboBox19.BackColor = System.Drawing.Color.White
        Me.ComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Items.AddRange(New Object() {"فرمت 1", "فرمت 2", "فرمت 2_a5"})
        Me.ComboBox19.Location = New System.Drawing.Point(18, 198)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox19.TabIndex = 81
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Location = New System.Drawing.Point(204, 358)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox31.Size = New System.Drawing.Size(213, 17)
        Me.CheckBox31.TabIndex = 88
        Me.CheckBox31.TabStop = False
        Me.CheckBox31.Text = "تاثیر مانده مازاد کسری در گزارشات بودجه"
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Location = New System.Drawing.Point(243, 313)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox30.Size = New System.Drawing.Size(174, 17)
        Me.CheckBox30.TabIndex = 87
        Me.CheckBox30.TabStop = False
        Me.CheckBox30.Text = "ثبت سند هنگام صدور سند جدید"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'ComboBox21
        '
        Me.ComboBox21.BackColor = System.Drawing.Color.White
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Items.AddRange(New Object() {"فرمت 1", "فرمت 2", "فرمت 3", "فرمت4-A5"})
        Me.ComboBox21.Location = New System.Drawing.Point(18, 225)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox21.TabIndex = 86
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(279, 225)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(138, 13)
        Me.Label22.TabIndex = 85
        Me.Label22.Text = "فرمت برگ درخواست در سند"
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.Location = New System.Drawing.Point(184, 169)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox27.Size = New System.Drawing.Size(233, 17)
        Me.CheckBox27.TabIndex = 84
        Me.CheckBox27.TabStop = False
        Me.CheckBox27.Text = "نمایش امضای نماینده شورا در صورت ریز اقلام"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Location = New System.Drawing.Point(230, 335)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox26.Size = New System.Drawing.Size(187, 17)
        Me.CheckBox26.TabIndex = 83
        Me.CheckBox26.TabStop = False
        Me.CheckBox26.Text = "تاثیر مازاد کسری در گزارشات بودجه"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Location = New System.Drawing.Point(67, 113)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox22.Size = New System.Drawing.Size(168, 17)
        Me.CheckBox22.TabIndex = 82
        Me.CheckBox22.TabStop = False
        Me.CheckBox22.Text = "نمایش حسابهای بودجه در سند"
        Me.CheckBox22.UseVisualStyleBackColor = True
        Me.CheckBox22.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(227, 198)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(190, 13)
        Me.Label20.TabIndex = 80
        Me.Label20.Text = "فرمت برگ درخواست خرید کالا و خدمات:"
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Location = New System.Drawing.Point(7, 72)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox21.Size = New System.Drawing.Size(228, 17)
        Me.CheckBox21.TabIndex = 79
        Me.CheckBox21.TabStop = False
        Me.CheckBox21.Text = "کپی شرح کل در شرح آرتیکل صورت ریز اقلام"
        Me.CheckBox21.UseVisualStyleBackColor = True
        Me.CheckBox21.Visible = False
        '
        'ComboBox18
        '
        Me.ComboBox18.BackColor = System.Drawing.Color.White
        Me.ComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Items.AddRange(New Object() {"فرمت 1", "فرمت 2"})
        Me.ComboBox18.Location = New System.Drawing.Point(18, 281)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox18.TabIndex = 78
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(316, 282)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 13)
        Me.Label19.TabIndex = 77
        Me.Label19.Text = "فرمت صورت مجلس:"
        '
        'ComboBox17
        '
        Me.ComboBox17.BackColor = System.Drawing.Color.White
        Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Items.AddRange(New Object() {"فرمت 1", "فرمت 2"})
        Me.ComboBox17.Location = New System.Drawing.Point(18, 253)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox17.TabIndex = 76
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(307, 252)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 13)
        Me.Label18.TabIndex = 75
        Me.Label18.Text = "فرمت قبض رسید انبار:"
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(29, 26)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox20.Size = New System.Drawing.Size(206, 17)
        Me.CheckBox20.TabIndex = 74
        Me.CheckBox20.TabStop = False
        Me.CheckBox20.Text = "فرمت جدید ثبت بودجه پروژهای عمرانی"
        Me.CheckBox20.UseVisualStyleBackColor = True
        Me.CheckBox20.Visible = False
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Location = New System.Drawing.Point(61, 5)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox19.Size = New System.Drawing.Size(174, 17)
        Me.CheckBox19.TabIndex = 73
        Me.CheckBox19.TabStop = False
        Me.CheckBox19.Text = "عدم نمایش تاریخ روز در گزارشات"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(63, 49)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox17.Size = New System.Drawing.Size(172, 17)
        Me.CheckBox17.TabIndex = 71
        Me.CheckBox17.TabStop = False
        Me.CheckBox17.Text = "نمایش ستون نام حساب در سند"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(346, 45)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox16.Size = New System.Drawing.Size(140, 17)
        Me.CheckBox16.TabIndex = 70
        Me.CheckBox16.TabStop = False
        Me.CheckBox16.Text = "نماش شماره سند درچاپ"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(516, 113)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox15.Size = New System.Drawing.Size(227, 17)
        Me.CheckBox15.TabIndex = 69
        Me.CheckBox15.TabStop = False
        Me.CheckBox15.Text = "کپی از شرح ردیف قبلی در شرح آرتیکل سند"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(248, 136)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox12.Size = New System.Drawing.Size(169, 17)
        Me.CheckBox12.TabIndex = 68
        Me.CheckBox12.TabStop = False
        Me.CheckBox12.Text = "چاپ در وجه در بالای سند هزینه"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(332, 66)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox11.Size = New System.Drawing.Size(154, 17)
        Me.CheckBox11.TabIndex = 67
        Me.CheckBox11.TabStop = False
        Me.CheckBox11.Text = "امکان استفاده از مرکز هزینه"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'ComboBox15
        '
        Me.ComboBox15.BackColor = System.Drawing.Color.White
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Items.AddRange(New Object() {"فرمت 1", "فرمت 2"})
        Me.ComboBox15.Location = New System.Drawing.Point(421, 169)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox15.TabIndex = 66
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(657, 169)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 13)
        Me.Label17.TabIndex = 65
        Me.Label17.Text = "فرمت تاییدیه چک:"
        '
        'ComboBox14
        '
        Me.ComboBox14.BackColor = System.Drawing.Color.White
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(421, 138)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox14.TabIndex = 64
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(641, 141)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 13)
        Me.Label16.TabIndex = 63
        Me.Label16.Text = "پیشنهاد در وجه چک :"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(315, 86)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox10.Size = New System.Drawing.Size(171, 17)
        Me.CheckBox10.TabIndex = 62
        Me.CheckBox10.TabStop = False
        Me.CheckBox10.Text = "ثبت صورت ریز اقلام بصورت مجزا"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(2, 379)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(151, 23)
        Me.Button4.TabIndex = 61
        Me.Button4.Text = "اعمال در کلیه دهیاری ها"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'ComboBox12
        '
        Me.ComboBox12.BackColor = System.Drawing.Color.White
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Items.AddRange(New Object() {"از ردیف", "از شرح کلی"})
        Me.ComboBox12.Location = New System.Drawing.Point(421, 225)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox12.TabIndex = 60
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(619, 224)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 13)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "شرح بابت دستور پرداخت :"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(296, 24)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox9.Size = New System.Drawing.Size(190, 17)
        Me.CheckBox9.TabIndex = 58
        Me.CheckBox9.TabStop = False
        Me.CheckBox9.Text = "کنترل ترتیب تاریخ در سند حسابداری"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(291, 3)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox8.Size = New System.Drawing.Size(195, 17)
        Me.CheckBox8.TabIndex = 57
        Me.CheckBox8.TabStop = False
        Me.CheckBox8.Text = "تهیه نسخه پشتیبان هنگام درج اسناد"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(10, 156)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox4.Size = New System.Drawing.Size(117, 17)
        Me.CheckBox4.TabIndex = 56
        Me.CheckBox4.TabStop = False
        Me.CheckBox4.Text = "پیشنهاد در وجه چک"
        Me.CheckBox4.UseVisualStyleBackColor = True
        Me.CheckBox4.Visible = False
        '
        'ComboBox11
        '
        Me.ComboBox11.BackColor = System.Drawing.Color.White
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Items.AddRange(New Object() {"بصورت مجزا", "بصورت تجمیعی"})
        Me.ComboBox11.Location = New System.Drawing.Point(421, 386)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox11.TabIndex = 55
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(688, 386)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 13)
        Me.Label15.TabIndex = 54
        Me.Label15.Text = "ثبت درآمد :"
        '
        'ComboBox10
        '
        Me.ComboBox10.BackColor = System.Drawing.Color.White
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Items.AddRange(New Object() {"فرمت1", "فرمت2", "فرمت3", "فرمت4", "فرمت4_a5", "فرمت5_a5"})
        Me.ComboBox10.Location = New System.Drawing.Point(421, 198)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox10.TabIndex = 53
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(657, 196)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 13)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "فرمت رسید چک :"
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Items.AddRange(New Object() {"هزارریال", "میلیون ریال", "ریال"})
        Me.ComboBox9.Location = New System.Drawing.Point(421, 252)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox9.TabIndex = 51
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(669, 252)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 13)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = "ارقام بودجه به :"
        '
        'C10
        '
        Me.C10.BackColor = System.Drawing.Color.White
        Me.C10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C10.FormattingEnabled = True
        Me.C10.Items.AddRange(New Object() {"فرمت1", "فرمت2"})
        Me.C10.Location = New System.Drawing.Point(421, 360)
        Me.C10.Name = "C10"
        Me.C10.Size = New System.Drawing.Size(170, 21)
        Me.C10.TabIndex = 49
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(657, 359)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 13)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = "فرمت چا" & ChrW(&H200D) & ChrW(&H200D) & "پ فیش :"
        '
        'ComboBox6
        '
        Me.ComboBox6.BackColor = System.Drawing.Color.White
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"فرمت1", "فرمت2"})
        Me.ComboBox6.Location = New System.Drawing.Point(421, 333)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox6.TabIndex = 46
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
End Class
