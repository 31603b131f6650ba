Partial Class Frm_main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the window form designer
    'It can be modified using the form editor.  Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_main))
        Me.RibbonGroup1 = New Janus.Windows.Ribbon.RibbonGroup()
        Me.ButtonCommand1 = New Janus.Windows.Ribbon.ButtonCommand()
        Me.DockContainerItem2 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockContainerItem3 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DotNetBarManager1 = New DevComponents.DotNetBar.DotNetBarManager(Me.components)
        Me.DockSite4 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite1 = New DevComponents.DotNetBar.DockSite()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.DockSite2 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite8 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite5 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite6 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite7 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite3 = New DevComponents.DotNetBar.DockSite()
        Me.PanelDockContainer1 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.SideBar1 = New DevComponents.DotNetBar.SideBar()
        Me.SideBarPanelItem1 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem4 = New DevComponents.DotNetBar.ButtonItem()
        Me.SideBarPanelItem2 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem5 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem7 = New DevComponents.DotNetBar.ButtonItem()
        Me.SideBarPanelItem4 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem12 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem15 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem16 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem19 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem20 = New DevComponents.DotNetBar.ButtonItem()
        Me.SideBarPanelItem7 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem26 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem27 = New DevComponents.DotNetBar.ButtonItem()
        Me.SideBarPanelItem3 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem28 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem29 = New DevComponents.DotNetBar.ButtonItem()
        Me.اطلاعاتپایهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مدیریتشرکتهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.کاربرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تغییررمزکاربرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تغییرکاربرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.تعریفگروهکاربرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعریفکاربرToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.امکاناتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تهیهنسخهپشتیبانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.بازیابینسخهپشتیبانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.خالیکردنپایگاهدادهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.بازکردنقفلشبکهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.راهنماToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مشاهدهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.دربارهماToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.خروجToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DockContainerItem5 = New DevComponents.DotNetBar.DockContainerItem()
        Me.Bar2 = New DevComponents.DotNetBar.Bar()
        Me.DockContainerItem8 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockContainerItem1 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockContainerItem6 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockContainerItem7 = New DevComponents.DotNetBar.DockContainerItem()
        Me.dlgfileopenbackground = New System.Windows.Forms.OpenFileDialog()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.امکانات = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockContainerItem9 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockContainerItem4 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockContainerItem10 = New DevComponents.DotNetBar.DockContainerItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.DockContainerItem11 = New DevComponents.DotNetBar.DockContainerItem()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButtonItem13 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem14 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem18 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem17 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem8 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem9 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem10 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem11 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem21 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem22 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem23 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem24 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem25 = New DevComponents.DotNetBar.ButtonItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.گزارشاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.گزارشاتفرمتمالیچکادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.اصلاحیهومتممپیشنهادیومصوبکلیهدهیاریهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تفریغبودجهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.بودجهیکدهیاریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.گزارشاتتجمیعیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تفریقبودجهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ترازToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.اسنادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.بانکهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.گزارشبودجهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.عملکردمالیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.انتخابسالمالیToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.لیستارسالهاToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.تهیهنسخهپشتیبانجزئیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.گزارشاتحسابداریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ترازآزمایشیکلیهدهیاریهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ترازآزمایشییکدهیاریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.اسنادیکدهیاریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.دفاتریکدهیاریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel13 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel14 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel15 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel16 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel17 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel18 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel19 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel21 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.DockSite1.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDockContainer1.SuspendLayout()
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonGroup1
        '
        Me.RibbonGroup1.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.ButtonCommand1})
        Me.RibbonGroup1.Key = "RibbonGroup1"
        Me.RibbonGroup1.Name = "RibbonGroup1"
        Me.RibbonGroup1.Text = "Group 0"
        '
        'ButtonCommand1
        '
        Me.ButtonCommand1.Image = CType(resources.GetObject("ButtonCommand1.Image"), System.Drawing.Image)
        Me.ButtonCommand1.Key = "ButtonCommand1"
        Me.ButtonCommand1.LargeImage = CType(resources.GetObject("ButtonCommand1.LargeImage"), System.Drawing.Image)
        Me.ButtonCommand1.Name = "ButtonCommand1"
        Me.ButtonCommand1.Text = ""
        '
        'DockContainerItem2
        '
        Me.DockContainerItem2.Name = "DockContainerItem2"
        Me.DockContainerItem2.Text = "DockContainerItem2"
        '
        'DockContainerItem3
        '
        Me.DockContainerItem3.Name = "DockContainerItem3"
        Me.DockContainerItem3.Text = "DockContainerItem3"
        '
        'DotNetBarManager1
        '
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.F1)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlC)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlA)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlV)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlX)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlZ)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlY)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Del)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Ins)
        Me.DotNetBarManager1.BottomDockSite = Me.DockSite4
        Me.DotNetBarManager1.DefinitionName = ""
        Me.DotNetBarManager1.EnableFullSizeDock = False
        Me.DotNetBarManager1.LeftDockSite = Me.DockSite1
        Me.DotNetBarManager1.ParentForm = Me
        Me.DotNetBarManager1.RightDockSite = Me.DockSite2
        Me.DotNetBarManager1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.DotNetBarManager1.ThemeAware = True
        Me.DotNetBarManager1.ToolbarBottomDockSite = Me.DockSite8
        Me.DotNetBarManager1.ToolbarLeftDockSite = Me.DockSite5
        Me.DotNetBarManager1.ToolbarRightDockSite = Me.DockSite6
        Me.DotNetBarManager1.ToolbarTopDockSite = Me.DockSite7
        Me.DotNetBarManager1.TopDockSite = Me.DockSite3
        '
        'DockSite4
        '
        Me.DockSite4.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite4.Location = New System.Drawing.Point(0, 745)
        Me.DockSite4.Name = "DockSite4"
        Me.DockSite4.Size = New System.Drawing.Size(1024, 0)
        Me.DockSite4.TabIndex = 4
        Me.DockSite4.TabStop = False
        '
        'DockSite1
        '
        Me.DockSite1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite1.Controls.Add(Me.Bar1)
        Me.DockSite1.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite1.Location = New System.Drawing.Point(0, 0)
        Me.DockSite1.Name = "DockSite1"
        Me.DockSite1.Size = New System.Drawing.Size(2, 745)
        Me.DockSite1.TabIndex = 1
        Me.DockSite1.TabStop = False
        '
        'Bar1
        '
        Me.Bar1.AccessibleDescription = "DotNetBar Bar (Bar1)"
        Me.Bar1.AccessibleName = "DotNetBar Bar"
        Me.Bar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar1.AutoSyncBarCaption = True
        Me.Bar1.CanDockBottom = False
        Me.Bar1.CanDockLeft = False
        Me.Bar1.CanDockRight = False
        Me.Bar1.CanDockTop = False
        Me.Bar1.CanUndock = False
        Me.Bar1.CloseSingleTab = True
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Bar1.DockSide = DevComponents.DotNetBar.eDockSide.Left
        Me.Bar1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar1.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.ResizeHandle
        Me.Bar1.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.SingleLineColor = System.Drawing.SystemColors.ActiveCaption
        Me.Bar1.Size = New System.Drawing.Size(2, 745)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Bar1.TabIndex = 0
        Me.Bar1.TabNavigation = True
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "گزارشات"
        Me.Bar1.ThemeAware = True
        '
        'DockSite2
        '
        Me.DockSite2.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite2.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite2.Location = New System.Drawing.Point(1024, 0)
        Me.DockSite2.Name = "DockSite2"
        Me.DockSite2.Size = New System.Drawing.Size(0, 745)
        Me.DockSite2.TabIndex = 2
        Me.DockSite2.TabStop = False
        '
        'DockSite8
        '
        Me.DockSite8.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite8.Location = New System.Drawing.Point(0, 745)
        Me.DockSite8.Name = "DockSite8"
        Me.DockSite8.Size = New System.Drawing.Size(1024, 0)
        Me.DockSite8.TabIndex = 8
        Me.DockSite8.TabStop = False
        '
        'DockSite5
        '
        Me.DockSite5.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite5.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite5.Location = New System.Drawing.Point(0, 0)
        Me.DockSite5.Name = "DockSite5"
        Me.DockSite5.Size = New System.Drawing.Size(0, 745)
        Me.DockSite5.TabIndex = 5
        Me.DockSite5.TabStop = False
        '
        'DockSite6
        '
        Me.DockSite6.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite6.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite6.Location = New System.Drawing.Point(1024, 0)
        Me.DockSite6.Name = "DockSite6"
        Me.DockSite6.Size = New System.Drawing.Size(0, 745)
        Me.DockSite6.TabIndex = 6
        Me.DockSite6.TabStop = False
        '
        'DockSite7
        '
        Me.DockSite7.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite7.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite7.Location = New System.Drawing.Point(0, 0)
        Me.DockSite7.Name = "DockSite7"
        Me.DockSite7.Size = New System.Drawing.Size(1024, 0)
        Me.DockSite7.TabIndex = 7
        Me.DockSite7.TabStop = False
        '
        'DockSite3
        '
        Me.DockSite3.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite3.Location = New System.Drawing.Point(0, 0)
        Me.DockSite3.Name = "DockSite3"
        Me.DockSite3.Size = New System.Drawing.Size(1024, 0)
        Me.DockSite3.TabIndex = 3
        Me.DockSite3.TabStop = False
        '
        'PanelDockContainer1
        '
        Me.PanelDockContainer1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelDockContainer1.Controls.Add(Me.SideBar1)
        Me.PanelDockContainer1.Location = New System.Drawing.Point(3, 23)
        Me.PanelDockContainer1.Name = "PanelDockContainer1"
        Me.PanelDockContainer1.Size = New System.Drawing.Size(223, 696)
        Me.PanelDockContainer1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelDockContainer1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.PanelDockContainer1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelDockContainer1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer1.Style.GradientAngle = 90
        Me.PanelDockContainer1.TabIndex = 0
        Me.PanelDockContainer1.Text = "گزارشات"
        '
        'SideBar1
        '
        Me.SideBar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.SideBar1.BackColor = System.Drawing.Color.Silver
        Me.SideBar1.BorderStyle = DevComponents.DotNetBar.eBorderType.None
        Me.SideBar1.ExpandedPanel = Me.SideBarPanelItem1
        Me.SideBar1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SideBar1.Location = New System.Drawing.Point(3, 3)
        Me.SideBar1.Name = "SideBar1"
        Me.SideBar1.Panels.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SideBarPanelItem1, Me.SideBarPanelItem2, Me.SideBarPanelItem4, Me.SideBarPanelItem7, Me.SideBarPanelItem3})
        Me.SideBar1.Size = New System.Drawing.Size(158, 613)
        Me.SideBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.SideBar1.TabIndex = 17
        Me.SideBar1.Text = "SideBar1"
        '
        'SideBarPanelItem1
        '
        Me.SideBarPanelItem1.FontBold = True
        Me.SideBarPanelItem1.Image = CType(resources.GetObject("SideBarPanelItem1.Image"), System.Drawing.Image)
        Me.SideBarPanelItem1.Name = "SideBarPanelItem1"
        Me.SideBarPanelItem1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1, Me.ButtonItem2, Me.ButtonItem4})
        Me.SideBarPanelItem1.Text = "مکاتبات"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem1.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem1.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem1.ImagePaddingHorizontal = 8
        Me.ButtonItem1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.Text = "ثبت نامه ارسالی"
        '
        'ButtonItem2
        '
        Me.ButtonItem2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem2.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem2.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem2.ImagePaddingHorizontal = 8
        Me.ButtonItem2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.Text = "ثبت نامه دریافتی"
        '
        'ButtonItem4
        '
        Me.ButtonItem4.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem4.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem4.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem4.ImagePaddingHorizontal = 8
        Me.ButtonItem4.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem4.Name = "ButtonItem4"
        Me.ButtonItem4.Text = "ثبت ارجاعات"
        '
        'SideBarPanelItem2
        '
        Me.SideBarPanelItem2.FontBold = True
        Me.SideBarPanelItem2.Image = CType(resources.GetObject("SideBarPanelItem2.Image"), System.Drawing.Image)
        Me.SideBarPanelItem2.Name = "SideBarPanelItem2"
        Me.SideBarPanelItem2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem5, Me.ButtonItem6, Me.ButtonItem7})
        Me.SideBarPanelItem2.Text = "گزارشات"
        '
        'ButtonItem5
        '
        Me.ButtonItem5.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem5.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem5.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem5.ImagePaddingHorizontal = 8
        Me.ButtonItem5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem5.Name = "ButtonItem5"
        Me.ButtonItem5.Text = "لیست نامه های ارسالی"
        '
        'ButtonItem6
        '
        Me.ButtonItem6.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem6.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem6.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem6.ImagePaddingHorizontal = 8
        Me.ButtonItem6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.Text = "لیست نامه های دریافتی"
        '
        'ButtonItem7
        '
        Me.ButtonItem7.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem7.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem7.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem7.ImagePaddingHorizontal = 8
        Me.ButtonItem7.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem7.Name = "ButtonItem7"
        Me.ButtonItem7.Text = "لیست ارجاعات"
        '
        'SideBarPanelItem4
        '
        Me.SideBarPanelItem4.FontBold = True
        Me.SideBarPanelItem4.Image = CType(resources.GetObject("SideBarPanelItem4.Image"), System.Drawing.Image)
        Me.SideBarPanelItem4.Name = "SideBarPanelItem4"
        Me.SideBarPanelItem4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem12, Me.ButtonItem15, Me.ButtonItem16, Me.ButtonItem19, Me.ButtonItem20})
        Me.SideBarPanelItem4.Text = "امکانات"
        '
        'ButtonItem12
        '
        Me.ButtonItem12.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem12.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem12.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem12.ImagePaddingHorizontal = 8
        Me.ButtonItem12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem12.Name = "ButtonItem12"
        Me.ButtonItem12.Text = "انتخاب دوره"
        '
        'ButtonItem15
        '
        Me.ButtonItem15.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem15.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem15.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem15.ImagePaddingHorizontal = 8
        Me.ButtonItem15.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem15.Name = "ButtonItem15"
        Me.ButtonItem15.Text = "یاد آوری قرار"
        '
        'ButtonItem16
        '
        Me.ButtonItem16.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem16.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem16.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem16.ImagePaddingHorizontal = 8
        Me.ButtonItem16.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem16.Name = "ButtonItem16"
        Me.ButtonItem16.Text = "تنظیمات چاپ"
        '
        'ButtonItem19
        '
        Me.ButtonItem19.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem19.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem19.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem19.ImagePaddingHorizontal = 8
        Me.ButtonItem19.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem19.Name = "ButtonItem19"
        Me.ButtonItem19.Text = "تهیه نسخه پشتیبان"
        '
        'ButtonItem20
        '
        Me.ButtonItem20.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem20.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem20.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem20.ImagePaddingHorizontal = 8
        Me.ButtonItem20.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem20.Name = "ButtonItem20"
        Me.ButtonItem20.Text = "بازیابی نسخه پشتیبان"
        '
        'SideBarPanelItem7
        '
        Me.SideBarPanelItem7.FontBold = True
        Me.SideBarPanelItem7.Image = CType(resources.GetObject("SideBarPanelItem7.Image"), System.Drawing.Image)
        Me.SideBarPanelItem7.Name = "SideBarPanelItem7"
        Me.SideBarPanelItem7.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem26, Me.ButtonItem27})
        Me.SideBarPanelItem7.Text = "سوابق"
        '
        'ButtonItem26
        '
        Me.ButtonItem26.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem26.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem26.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem26.ImagePaddingHorizontal = 8
        Me.ButtonItem26.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem26.Name = "ButtonItem26"
        Me.ButtonItem26.Text = "سوابق نامه"
        '
        'ButtonItem27
        '
        Me.ButtonItem27.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem27.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem27.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem27.ImagePaddingHorizontal = 8
        Me.ButtonItem27.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem27.Name = "ButtonItem27"
        Me.ButtonItem27.Text = "سوابق کاربر"
        '
        'SideBarPanelItem3
        '
        Me.SideBarPanelItem3.FontBold = True
        Me.SideBarPanelItem3.Image = CType(resources.GetObject("SideBarPanelItem3.Image"), System.Drawing.Image)
        Me.SideBarPanelItem3.Name = "SideBarPanelItem3"
        Me.SideBarPanelItem3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem28, Me.ButtonItem29})
        Me.SideBarPanelItem3.Text = "بایگانی"
        '
        'ButtonItem28
        '
        Me.ButtonItem28.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem28.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem28.FontBold = True
        Me.ButtonItem28.HotFontBold = True
        Me.ButtonItem28.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem28.ImagePaddingHorizontal = 8
        Me.ButtonItem28.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem28.Name = "ButtonItem28"
        Me.ButtonItem28.Text = "بایگانی ارسالی"
        '
        'ButtonItem29
        '
        Me.ButtonItem29.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem29.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem29.FontBold = True
        Me.ButtonItem29.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem29.ImagePaddingHorizontal = 8
        Me.ButtonItem29.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem29.Name = "ButtonItem29"
        Me.ButtonItem29.Text = "بایگانی دریافتی"
        '
        'اطلاعاتپایهToolStripMenuItem
        '
        Me.اطلاعاتپایهToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.مدیریتشرکتهاToolStripMenuItem})
        Me.اطلاعاتپایهToolStripMenuItem.Name = "اطلاعاتپایهToolStripMenuItem"
        Me.اطلاعاتپایهToolStripMenuItem.Size = New System.Drawing.Size(74, 20)
        Me.اطلاعاتپایهToolStripMenuItem.Text = "اطلاعات پایه"
        '
        'مدیریتشرکتهاToolStripMenuItem
        '
        Me.مدیریتشرکتهاToolStripMenuItem.Name = "مدیریتشرکتهاToolStripMenuItem"
        Me.مدیریتشرکتهاToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.مدیریتشرکتهاToolStripMenuItem.Text = "مدیریت شرکتها"
        '
        'کاربرToolStripMenuItem
        '
        Me.کاربرToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تغییررمزکاربرToolStripMenuItem, Me.تغییرکاربرToolStripMenuItem, Me.ToolStripSeparator11, Me.تعریفگروهکاربرToolStripMenuItem, Me.تعریفکاربرToolStripMenuItem1})
        Me.کاربرToolStripMenuItem.Name = "کاربرToolStripMenuItem"
        Me.کاربرToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.کاربرToolStripMenuItem.Text = "کاربران "
        '
        'تغییررمزکاربرToolStripMenuItem
        '
        Me.تغییررمزکاربرToolStripMenuItem.Name = "تغییررمزکاربرToolStripMenuItem"
        Me.تغییررمزکاربرToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.تغییررمزکاربرToolStripMenuItem.Text = "تغییر رمز کاربر"
        '
        'تغییرکاربرToolStripMenuItem
        '
        Me.تغییرکاربرToolStripMenuItem.Name = "تغییرکاربرToolStripMenuItem"
        Me.تغییرکاربرToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.تغییرکاربرToolStripMenuItem.Text = "تغییر کاربر"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(155, 6)
        '
        'تعریفگروهکاربرToolStripMenuItem
        '
        Me.تعریفگروهکاربرToolStripMenuItem.Name = "تعریفگروهکاربرToolStripMenuItem"
        Me.تعریفگروهکاربرToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.تعریفگروهکاربرToolStripMenuItem.Text = "تعریف گروه کاربر"
        '
        'تعریفکاربرToolStripMenuItem1
        '
        Me.تعریفکاربرToolStripMenuItem1.Name = "تعریفکاربرToolStripMenuItem1"
        Me.تعریفکاربرToolStripMenuItem1.Size = New System.Drawing.Size(158, 22)
        Me.تعریفکاربرToolStripMenuItem1.Text = "تعریف کاربر"
        '
        'امکاناتToolStripMenuItem
        '
        Me.امکاناتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تهیهنسخهپشتیبانToolStripMenuItem, Me.بازیابینسخهپشتیبانToolStripMenuItem, Me.ToolStripSeparator6, Me.خالیکردنپایگاهدادهToolStripMenuItem, Me.بازکردنقفلشبکهToolStripMenuItem})
        Me.امکاناتToolStripMenuItem.Name = "امکاناتToolStripMenuItem"
        Me.امکاناتToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.امکاناتToolStripMenuItem.Text = "امکانات"
        '
        'تهیهنسخهپشتیبانToolStripMenuItem
        '
        Me.تهیهنسخهپشتیبانToolStripMenuItem.Name = "تهیهنسخهپشتیبانToolStripMenuItem"
        Me.تهیهنسخهپشتیبانToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.تهیهنسخهپشتیبانToolStripMenuItem.Text = "تهیه نسخه پشتیبان"
        '
        'بازیابینسخهپشتیبانToolStripMenuItem
        '
        Me.بازیابینسخهپشتیبانToolStripMenuItem.Name = "بازیابینسخهپشتیبانToolStripMenuItem"
        Me.بازیابینسخهپشتیبانToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.بازیابینسخهپشتیبانToolStripMenuItem.Text = "بازیابی نسخه پشتیبان"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(175, 6)
        '
        'خالیکردنپایگاهدادهToolStripMenuItem
        '
        Me.خالیکردنپایگاهدادهToolStripMenuItem.Name = "خالیکردنپایگاهدادهToolStripMenuItem"
        Me.خالیکردنپایگاهدادهToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.خالیکردنپایگاهدادهToolStripMenuItem.Text = "خالی کردن پایگاه داده"
        '
        'بازکردنقفلشبکهToolStripMenuItem
        '
        Me.بازکردنقفلشبکهToolStripMenuItem.Name = "بازکردنقفلشبکهToolStripMenuItem"
        Me.بازکردنقفلشبکهToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.بازکردنقفلشبکهToolStripMenuItem.Text = "باز کردن قفل شبکه"
        '
        'راهنماToolStripMenuItem
        '
        Me.راهنماToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.مشاهدهToolStripMenuItem, Me.ToolStripSeparator12, Me.دربارهماToolStripMenuItem})
        Me.راهنماToolStripMenuItem.Name = "راهنماToolStripMenuItem"
        Me.راهنماToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.راهنماToolStripMenuItem.Text = "راهنما"
        '
        'مشاهدهToolStripMenuItem
        '
        Me.مشاهدهToolStripMenuItem.Name = "مشاهدهToolStripMenuItem"
        Me.مشاهدهToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.مشاهدهToolStripMenuItem.Text = "مشاهده"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(115, 6)
        '
        'دربارهماToolStripMenuItem
        '
        Me.دربارهماToolStripMenuItem.Name = "دربارهماToolStripMenuItem"
        Me.دربارهماToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.دربارهماToolStripMenuItem.Text = "در باره ما"
        '
        'خروجToolStripMenuItem
        '
        Me.خروجToolStripMenuItem.Name = "خروجToolStripMenuItem"
        Me.خروجToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.خروجToolStripMenuItem.Text = "خروج"
        '
        'DockContainerItem5
        '
        Me.DockContainerItem5.Name = "DockContainerItem5"
        Me.DockContainerItem5.Text = "DockContainerItem5"
        Me.DockContainerItem5.ThemeAware = True
        '
        'Bar2
        '
        Me.Bar2.AccessibleDescription = "DotNetBar Bar (Bar2)"
        Me.Bar2.AccessibleName = "DotNetBar Bar"
        Me.Bar2.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar2.AutoHide = True
        Me.Bar2.CloseSingleTab = True
        Me.Bar2.DockedBorderStyle = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Bar2.DockSide = DevComponents.DotNetBar.eDockSide.Top
        Me.Bar2.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.Caption
        Me.Bar2.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Bar2.Location = New System.Drawing.Point(149, 0)
        Me.Bar2.Name = "Bar2"
        Me.Bar2.Size = New System.Drawing.Size(149, 650)
        Me.Bar2.Stretch = True
        Me.Bar2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.Bar2.TabIndex = 1
        Me.Bar2.TabStop = False
        Me.Bar2.Text = "      مکاتبات"
        Me.Bar2.ThemeAware = True
        '
        'DockContainerItem8
        '
        Me.DockContainerItem8.Name = "DockContainerItem8"
        Me.DockContainerItem8.Text = "DockContainerItem5"
        Me.DockContainerItem8.ThemeAware = True
        '
        'DockContainerItem1
        '
        Me.DockContainerItem1.Name = "DockContainerItem1"
        Me.DockContainerItem1.Text = "DockContainerItem1"
        Me.DockContainerItem1.ThemeAware = True
        '
        'DockContainerItem6
        '
        Me.DockContainerItem6.Name = "DockContainerItem6"
        Me.DockContainerItem6.Text = "DockContainerItem6"
        Me.DockContainerItem6.ThemeAware = True
        '
        'DockContainerItem7
        '
        Me.DockContainerItem7.Name = "DockContainerItem7"
        Me.DockContainerItem7.Text = "DockContainerItem7"
        Me.DockContainerItem7.ThemeAware = True
        '
        'dlgfileopenbackground
        '
        Me.dlgfileopenbackground.FileName = "OpenFileDialog1"
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(1203, 685)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(166, 22)
        Me.TextBox1.TabIndex = 11
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox1.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'امکانات
        '
        Me.امکانات.Name = "امکانات"
        Me.امکانات.Text = "امکانات"
        Me.امکانات.ThemeAware = True
        '
        'DockContainerItem9
        '
        Me.DockContainerItem9.Name = "DockContainerItem9"
        Me.DockContainerItem9.Text = "گزارشات "
        Me.DockContainerItem9.ThemeAware = True
        '
        'DockContainerItem4
        '
        Me.DockContainerItem4.Name = "DockContainerItem4"
        Me.DockContainerItem4.Text = "مکاتبات "
        Me.DockContainerItem4.ThemeAware = True
        '
        'DockContainerItem10
        '
        Me.DockContainerItem10.Name = "DockContainerItem10"
        Me.DockContainerItem10.Text = "DockContainerItem10"
        Me.DockContainerItem10.ThemeAware = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'DockContainerItem11
        '
        Me.DockContainerItem11.Control = Me.PanelDockContainer1
        Me.DockContainerItem11.Name = "DockContainerItem11"
        Me.DockContainerItem11.Text = "DockContainerItem11"
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 30000
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 30000
        '
        'Timer4
        '
        Me.Timer4.Enabled = True
        Me.Timer4.Interval = 30000
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.DocumentName = "                                                                      سیستم گزارشات تجمیعی دهیاری چکاد"
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(111, 18)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(25, 18)
        Me.ToolStripStatusLabel7.Text = "      "
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(111, 18)
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(25, 18)
        Me.ToolStripStatusLabel8.Text = "      "
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(111, 18)
        Me.ToolStripStatusLabel3.Text = "ToolStripStatusLabel3"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(25, 18)
        Me.ToolStripStatusLabel6.Text = "      "
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(0, 18)
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(0, 18)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(25, 18)
        Me.ToolStripStatusLabel10.Text = "      "
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(0, 18)
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(25, 18)
        Me.ToolStripStatusLabel12.Text = "      "
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(0, 18)
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 23)
        '
        'ButtonItem13
        '
        Me.ButtonItem13.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem13.Image = CType(resources.GetObject("ButtonItem13.Image"), System.Drawing.Image)
        Me.ButtonItem13.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem13.ImagePaddingHorizontal = 8
        Me.ButtonItem13.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem13.Name = "ButtonItem13"
        Me.ButtonItem13.Text = "مدیریت بایگانی"
        '
        'ButtonItem14
        '
        Me.ButtonItem14.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem14.Image = CType(resources.GetObject("ButtonItem14.Image"), System.Drawing.Image)
        Me.ButtonItem14.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem14.ImagePaddingHorizontal = 8
        Me.ButtonItem14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem14.Name = "ButtonItem14"
        Me.ButtonItem14.Text = "مدیریت بایگانی"
        '
        'ButtonItem18
        '
        Me.ButtonItem18.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem18.Image = CType(resources.GetObject("ButtonItem18.Image"), System.Drawing.Image)
        Me.ButtonItem18.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem18.ImagePaddingHorizontal = 8
        Me.ButtonItem18.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem18.Name = "ButtonItem18"
        Me.ButtonItem18.Text = "مدیریت بایگانی"
        '
        'ButtonItem17
        '
        Me.ButtonItem17.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem17.Image = CType(resources.GetObject("ButtonItem17.Image"), System.Drawing.Image)
        Me.ButtonItem17.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem17.ImagePaddingHorizontal = 8
        Me.ButtonItem17.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem17.Name = "ButtonItem17"
        Me.ButtonItem17.Text = "لیست ارجاعات"
        '
        'ButtonItem3
        '
        Me.ButtonItem3.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem3.Image = CType(resources.GetObject("ButtonItem3.Image"), System.Drawing.Image)
        Me.ButtonItem3.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem3.ImagePaddingHorizontal = 8
        Me.ButtonItem3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.Text = "لیست نامه دریافتی"
        '
        'ButtonItem8
        '
        Me.ButtonItem8.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem8.Image = CType(resources.GetObject("ButtonItem8.Image"), System.Drawing.Image)
        Me.ButtonItem8.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem8.ImagePaddingHorizontal = 8
        Me.ButtonItem8.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem8.Name = "ButtonItem8"
        Me.ButtonItem8.Text = "سوابق نامه"
        '
        'ButtonItem9
        '
        Me.ButtonItem9.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem9.Image = CType(resources.GetObject("ButtonItem9.Image"), System.Drawing.Image)
        Me.ButtonItem9.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem9.ImagePaddingHorizontal = 8
        Me.ButtonItem9.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem9.Name = "ButtonItem9"
        Me.ButtonItem9.Text = "سوابق کاربر"
        '
        'ButtonItem10
        '
        Me.ButtonItem10.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem10.Image = CType(resources.GetObject("ButtonItem10.Image"), System.Drawing.Image)
        Me.ButtonItem10.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem10.ImagePaddingHorizontal = 8
        Me.ButtonItem10.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem10.Name = "ButtonItem10"
        Me.ButtonItem10.Text = "بایگانی نامه های ارسالی"
        '
        'ButtonItem11
        '
        Me.ButtonItem11.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem11.Image = CType(resources.GetObject("ButtonItem11.Image"), System.Drawing.Image)
        Me.ButtonItem11.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem11.ImagePaddingHorizontal = 8
        Me.ButtonItem11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem11.Name = "ButtonItem11"
        Me.ButtonItem11.Text = "بایگانی نامه های دریافتی"
        '
        'ButtonItem21
        '
        Me.ButtonItem21.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem21.Image = CType(resources.GetObject("ButtonItem21.Image"), System.Drawing.Image)
        Me.ButtonItem21.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem21.ImagePaddingHorizontal = 8
        Me.ButtonItem21.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem21.Name = "ButtonItem21"
        Me.ButtonItem21.Text = "سوابق نامه" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ButtonItem22
        '
        Me.ButtonItem22.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem22.Image = CType(resources.GetObject("ButtonItem22.Image"), System.Drawing.Image)
        Me.ButtonItem22.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem22.ImagePaddingHorizontal = 8
        Me.ButtonItem22.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem22.Name = "ButtonItem22"
        Me.ButtonItem22.Text = "سوابق کاربر"
        '
        'ButtonItem23
        '
        Me.ButtonItem23.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem23.Image = CType(resources.GetObject("ButtonItem23.Image"), System.Drawing.Image)
        Me.ButtonItem23.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem23.ImagePaddingHorizontal = 8
        Me.ButtonItem23.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem23.Name = "ButtonItem23"
        Me.ButtonItem23.Text = "بایگانی ارسالی"
        '
        'ButtonItem24
        '
        Me.ButtonItem24.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem24.Image = CType(resources.GetObject("ButtonItem24.Image"), System.Drawing.Image)
        Me.ButtonItem24.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem24.ImagePaddingHorizontal = 8
        Me.ButtonItem24.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem24.Name = "ButtonItem24"
        Me.ButtonItem24.Text = "بایگانی دریافتی"
        '
        'ButtonItem25
        '
        Me.ButtonItem25.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem25.Image = CType(resources.GetObject("ButtonItem25.Image"), System.Drawing.Image)
        Me.ButtonItem25.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem25.ImagePaddingHorizontal = 8
        Me.ButtonItem25.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem25.Name = "ButtonItem25"
        Me.ButtonItem25.Text = "سوابق نامه"
        Me.ButtonItem25.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.گزارشاتToolStripMenuItem, Me.ToolStripMenuItem8, Me.گزارشاتحسابداریToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem13, Me.ToolStripMenuItem16})
        Me.MenuStrip1.Location = New System.Drawing.Point(2, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MenuStrip1.Size = New System.Drawing.Size(1022, 24)
        Me.MenuStrip1.TabIndex = 83
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'گزارشاتToolStripMenuItem
        '
        Me.گزارشاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.گزارشاتفرمتمالیچکادToolStripMenuItem, Me.اصلاحیهومتممپیشنهادیومصوبکلیهدهیاریهاToolStripMenuItem, Me.تفریغبودجهToolStripMenuItem, Me.بودجهیکدهیاریToolStripMenuItem, Me.گزارشاتتجمیعیToolStripMenuItem, Me.تفریقبودجهToolStripMenuItem, Me.ترازToolStripMenuItem, Me.اسنادToolStripMenuItem, Me.بانکهاToolStripMenuItem, Me.گزارشبودجهToolStripMenuItem, Me.عملکردمالیToolStripMenuItem})
        Me.گزارشاتToolStripMenuItem.Name = "گزارشاتToolStripMenuItem"
        Me.گزارشاتToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.گزارشاتToolStripMenuItem.Text = "گزارشات"
        '
        'گزارشاتفرمتمالیچکادToolStripMenuItem
        '
        Me.گزارشاتفرمتمالیچکادToolStripMenuItem.Name = "گزارشاتفرمتمالیچکادToolStripMenuItem"
        Me.گزارشاتفرمتمالیچکادToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.گزارشاتفرمتمالیچکادToolStripMenuItem.Text = "بودجه پیشنهادی و مصوب کلیه دهیاری ها"
        Me.گزارشاتفرمتمالیچکادToolStripMenuItem.Visible = False
        '
        'اصلاحیهومتممپیشنهادیومصوبکلیهدهیاریهاToolStripMenuItem
        '
        Me.اصلاحیهومتممپیشنهادیومصوبکلیهدهیاریهاToolStripMenuItem.Name = "اصلاحیهومتممپیشنهادیومصوبکلیهدهیاریهاToolStripMenuItem"
        Me.اصلاحیهومتممپیشنهادیومصوبکلیهدهیاریهاToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.اصلاحیهومتممپیشنهادیومصوبکلیهدهیاریهاToolStripMenuItem.Text = "اصلاحیه،متمم پیشنهادی و مصوب کلیه دهیاری ها"
        Me.اصلاحیهومتممپیشنهادیومصوبکلیهدهیاریهاToolStripMenuItem.Visible = False
        '
        'تفریغبودجهToolStripMenuItem
        '
        Me.تفریغبودجهToolStripMenuItem.Name = "تفریغبودجهToolStripMenuItem"
        Me.تفریغبودجهToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.تفریغبودجهToolStripMenuItem.Text = "تفریغ بودجه کلیه دهیاری ها"
        Me.تفریغبودجهToolStripMenuItem.Visible = False
        '
        'بودجهیکدهیاریToolStripMenuItem
        '
        Me.بودجهیکدهیاریToolStripMenuItem.Name = "بودجهیکدهیاریToolStripMenuItem"
        Me.بودجهیکدهیاریToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.بودجهیکدهیاریToolStripMenuItem.Text = "بودجه یک دهیاری"
        Me.بودجهیکدهیاریToolStripMenuItem.Visible = False
        '
        'گزارشاتتجمیعیToolStripMenuItem
        '
        Me.گزارشاتتجمیعیToolStripMenuItem.Name = "گزارشاتتجمیعیToolStripMenuItem"
        Me.گزارشاتتجمیعیToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.گزارشاتتجمیعیToolStripMenuItem.Text = "بودجه"
        '
        'تفریقبودجهToolStripMenuItem
        '
        Me.تفریقبودجهToolStripMenuItem.Name = "تفریقبودجهToolStripMenuItem"
        Me.تفریقبودجهToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.تفریقبودجهToolStripMenuItem.Text = "تفریق بودجه"
        '
        'ترازToolStripMenuItem
        '
        Me.ترازToolStripMenuItem.Name = "ترازToolStripMenuItem"
        Me.ترازToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.ترازToolStripMenuItem.Text = "تراز جامع"
        '
        'اسنادToolStripMenuItem
        '
        Me.اسنادToolStripMenuItem.Name = "اسنادToolStripMenuItem"
        Me.اسنادToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.اسنادToolStripMenuItem.Text = "اسناد"
        '
        'بانکهاToolStripMenuItem
        '
        Me.بانکهاToolStripMenuItem.Name = "بانکهاToolStripMenuItem"
        Me.بانکهاToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.بانکهاToolStripMenuItem.Text = "مانده های یک حساب"
        '
        'گزارشبودجهToolStripMenuItem
        '
        Me.گزارشبودجهToolStripMenuItem.Name = "گزارشبودجهToolStripMenuItem"
        Me.گزارشبودجهToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.گزارشبودجهToolStripMenuItem.Text = "آمار درآمد و هزینه"
        '
        'عملکردمالیToolStripMenuItem
        '
        Me.عملکردمالیToolStripMenuItem.Name = "عملکردمالیToolStripMenuItem"
        Me.عملکردمالیToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.عملکردمالیToolStripMenuItem.Text = "عملکرد مالی"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.انتخابسالمالیToolStripMenuItem1, Me.لیستارسالهاToolStripMenuItem1, Me.ToolStripSeparator1, Me.ToolStripMenuItem9, Me.تهیهنسخهپشتیبانجزئیToolStripMenuItem, Me.ToolStripMenuItem10})
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(52, 20)
        Me.ToolStripMenuItem8.Text = "امکانات"
        '
        'انتخابسالمالیToolStripMenuItem1
        '
        Me.انتخابسالمالیToolStripMenuItem1.Name = "انتخابسالمالیToolStripMenuItem1"
        Me.انتخابسالمالیToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.انتخابسالمالیToolStripMenuItem1.Text = "انتخاب سال مالی"
        '
        'لیستارسالهاToolStripMenuItem1
        '
        Me.لیستارسالهاToolStripMenuItem1.Name = "لیستارسالهاToolStripMenuItem1"
        Me.لیستارسالهاToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.لیستارسالهاToolStripMenuItem1.Text = "لیست دریافت ها"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(190, 6)
        Me.ToolStripSeparator1.Visible = False
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(193, 22)
        Me.ToolStripMenuItem9.Text = "تهیه نسخه پشتیبان کلی"
        Me.ToolStripMenuItem9.Visible = False
        '
        'تهیهنسخهپشتیبانجزئیToolStripMenuItem
        '
        Me.تهیهنسخهپشتیبانجزئیToolStripMenuItem.Name = "تهیهنسخهپشتیبانجزئیToolStripMenuItem"
        Me.تهیهنسخهپشتیبانجزئیToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.تهیهنسخهپشتیبانجزئیToolStripMenuItem.Text = "تهیه نسخه پشتیبان جزئی"
        Me.تهیهنسخهپشتیبانجزئیToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(193, 22)
        Me.ToolStripMenuItem10.Text = "بازیابی نسخه پشتیبان"
        Me.ToolStripMenuItem10.Visible = False
        '
        'گزارشاتحسابداریToolStripMenuItem
        '
        Me.گزارشاتحسابداریToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ترازآزمایشیکلیهدهیاریهاToolStripMenuItem, Me.ترازآزمایشییکدهیاریToolStripMenuItem, Me.اسنادیکدهیاریToolStripMenuItem, Me.دفاتریکدهیاریToolStripMenuItem})
        Me.گزارشاتحسابداریToolStripMenuItem.Name = "گزارشاتحسابداریToolStripMenuItem"
        Me.گزارشاتحسابداریToolStripMenuItem.Size = New System.Drawing.Size(110, 20)
        Me.گزارشاتحسابداریToolStripMenuItem.Text = "گزارشات حسابداری"
        Me.گزارشاتحسابداریToolStripMenuItem.Visible = False
        '
        'ترازآزمایشیکلیهدهیاریهاToolStripMenuItem
        '
        Me.ترازآزمایشیکلیهدهیاریهاToolStripMenuItem.Name = "ترازآزمایشیکلیهدهیاریهاToolStripMenuItem"
        Me.ترازآزمایشیکلیهدهیاریهاToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ترازآزمایشیکلیهدهیاریهاToolStripMenuItem.Text = "تراز آزمایشی کلیه دهیاری ها"
        '
        'ترازآزمایشییکدهیاریToolStripMenuItem
        '
        Me.ترازآزمایشییکدهیاریToolStripMenuItem.Name = "ترازآزمایشییکدهیاریToolStripMenuItem"
        Me.ترازآزمایشییکدهیاریToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ترازآزمایشییکدهیاریToolStripMenuItem.Text = "تراز آزمایشی یک دهیاری"
        '
        'اسنادیکدهیاریToolStripMenuItem
        '
        Me.اسنادیکدهیاریToolStripMenuItem.Name = "اسنادیکدهیاریToolStripMenuItem"
        Me.اسنادیکدهیاریToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.اسنادیکدهیاریToolStripMenuItem.Text = "اسناد یک دهیاری"
        '
        'دفاتریکدهیاریToolStripMenuItem
        '
        Me.دفاتریکدهیاریToolStripMenuItem.Name = "دفاتریکدهیاریToolStripMenuItem"
        Me.دفاتریکدهیاریToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.دفاتریکدهیاریToolStripMenuItem.Text = "دفاتر یک دهیاری"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(52, 20)
        Me.ToolStripMenuItem3.Text = "کاربران "
        Me.ToolStripMenuItem3.Visible = False
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(137, 22)
        Me.ToolStripMenuItem4.Text = "تغییر رمز کاربر"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(137, 22)
        Me.ToolStripMenuItem5.Text = "تعریف کاربر"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem14, Me.ToolStripSeparator3, Me.ToolStripMenuItem15})
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(48, 20)
        Me.ToolStripMenuItem13.Text = "راهنما"
        Me.ToolStripMenuItem13.Visible = False
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Enabled = False
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(114, 22)
        Me.ToolStripMenuItem14.Text = "مشاهده"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(111, 6)
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Enabled = False
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(114, 22)
        Me.ToolStripMenuItem15.Text = "در باره ما"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(43, 20)
        Me.ToolStripMenuItem16.Text = "خروج"
        Me.ToolStripMenuItem16.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator4, Me.ToolStripStatusLabel13, Me.ToolStripSeparator7, Me.ToolStripStatusLabel14, Me.ToolStripSeparator8, Me.ToolStripStatusLabel15, Me.ToolStripSeparator9, Me.ToolStripStatusLabel16, Me.ToolStripSeparator10, Me.ToolStripStatusLabel17, Me.ToolStripSeparator13, Me.ToolStripStatusLabel18, Me.ToolStripSeparator22, Me.ToolStripStatusLabel19, Me.ToolStripSeparator27, Me.ToolStripStatusLabel21})
        Me.StatusStrip1.Location = New System.Drawing.Point(2, 722)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1022, 23)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 84
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel13
        '
        Me.ToolStripStatusLabel13.Name = "ToolStripStatusLabel13"
        Me.ToolStripStatusLabel13.Size = New System.Drawing.Size(10, 18)
        Me.ToolStripStatusLabel13.Text = " "
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel14
        '
        Me.ToolStripStatusLabel14.Name = "ToolStripStatusLabel14"
        Me.ToolStripStatusLabel14.Size = New System.Drawing.Size(25, 18)
        Me.ToolStripStatusLabel14.Text = "      "
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel15
        '
        Me.ToolStripStatusLabel15.Name = "ToolStripStatusLabel15"
        Me.ToolStripStatusLabel15.Size = New System.Drawing.Size(10, 18)
        Me.ToolStripStatusLabel15.Text = " "
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel16
        '
        Me.ToolStripStatusLabel16.Name = "ToolStripStatusLabel16"
        Me.ToolStripStatusLabel16.Size = New System.Drawing.Size(25, 18)
        Me.ToolStripStatusLabel16.Text = "      "
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel17
        '
        Me.ToolStripStatusLabel17.Name = "ToolStripStatusLabel17"
        Me.ToolStripStatusLabel17.Size = New System.Drawing.Size(10, 18)
        Me.ToolStripStatusLabel17.Text = " "
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel18
        '
        Me.ToolStripStatusLabel18.Name = "ToolStripStatusLabel18"
        Me.ToolStripStatusLabel18.Size = New System.Drawing.Size(25, 18)
        Me.ToolStripStatusLabel18.Text = "      "
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel19
        '
        Me.ToolStripStatusLabel19.Name = "ToolStripStatusLabel19"
        Me.ToolStripStatusLabel19.Size = New System.Drawing.Size(10, 18)
        Me.ToolStripStatusLabel19.Text = " "
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel21
        '
        Me.ToolStripStatusLabel21.Name = "ToolStripStatusLabel21"
        Me.ToolStripStatusLabel21.Size = New System.Drawing.Size(0, 18)
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(234, 24)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(790, 698)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 85
        Me.PictureBox2.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(83, 47)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 86
        Me.Button1.Text = "کپی"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(2, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(232, 698)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 87
        Me.PictureBox1.TabStop = False
        '
        'Frm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1024, 745)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.DockSite2)
        Me.Controls.Add(Me.DockSite1)
        Me.Controls.Add(Me.DockSite3)
        Me.Controls.Add(Me.DockSite4)
        Me.Controls.Add(Me.DockSite5)
        Me.Controls.Add(Me.DockSite6)
        Me.Controls.Add(Me.DockSite7)
        Me.Controls.Add(Me.DockSite8)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_main"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سیستم گزارشات تجمیعی دهیاری چکاد"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.DockSite1.ResumeLayout(False)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDockContainer1.ResumeLayout(False)
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
