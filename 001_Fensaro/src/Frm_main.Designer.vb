Partial Class Frm_main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_main))
        Me.RibbonGroup1 = New Janus.Windows.Ribbon.RibbonGroup
        Me.ButtonCommand1 = New Janus.Windows.Ribbon.ButtonCommand
        Me.DockContainerItem2 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockContainerItem3 = New DevComponents.DotNetBar.DockContainerItem
        Me.DotNetBarManager1 = New DevComponents.DotNetBar.DotNetBarManager(Me.components)
        Me.DockSite4 = New DevComponents.DotNetBar.DockSite
        Me.DockSite1 = New DevComponents.DotNetBar.DockSite
        Me.Bar1 = New DevComponents.DotNetBar.Bar
        Me.DockSite2 = New DevComponents.DotNetBar.DockSite
        Me.DockSite8 = New DevComponents.DotNetBar.DockSite
        Me.DockSite5 = New DevComponents.DotNetBar.DockSite
        Me.DockSite6 = New DevComponents.DotNetBar.DockSite
        Me.DockSite7 = New DevComponents.DotNetBar.DockSite
        Me.DockSite3 = New DevComponents.DotNetBar.DockSite
        Me.PanelDockContainer1 = New DevComponents.DotNetBar.PanelDockContainer
        Me.SideBar1 = New DevComponents.DotNetBar.SideBar
        Me.SideBarPanelItem1 = New DevComponents.DotNetBar.SideBarPanelItem
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem4 = New DevComponents.DotNetBar.ButtonItem
        Me.SideBarPanelItem2 = New DevComponents.DotNetBar.SideBarPanelItem
        Me.ButtonItem5 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem7 = New DevComponents.DotNetBar.ButtonItem
        Me.SideBarPanelItem4 = New DevComponents.DotNetBar.SideBarPanelItem
        Me.ButtonItem12 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem15 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem16 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem19 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem20 = New DevComponents.DotNetBar.ButtonItem
        Me.SideBarPanelItem7 = New DevComponents.DotNetBar.SideBarPanelItem
        Me.ButtonItem26 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem27 = New DevComponents.DotNetBar.ButtonItem
        Me.SideBarPanelItem3 = New DevComponents.DotNetBar.SideBarPanelItem
        Me.ButtonItem28 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem29 = New DevComponents.DotNetBar.ButtonItem
        Me.اطلاعاتپایهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.مدیریتشرکتهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.کاربرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تغییررمزکاربرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تغییرکاربرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.تعریفگروهکاربرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفکاربرToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.امکاناتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تهیهنسخهپشتیبانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.بازیابینسخهپشتیبانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.خالیکردنپایگاهدادهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.بازکردنقفلشبکهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.راهنماToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.مشاهدهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.دربارهماToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.خروجToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DockContainerItem5 = New DevComponents.DotNetBar.DockContainerItem
        Me.Bar2 = New DevComponents.DotNetBar.Bar
        Me.DockContainerItem8 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockContainerItem1 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockContainerItem6 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockContainerItem7 = New DevComponents.DotNetBar.DockContainerItem
        Me.dlgfileopenbackground = New System.Windows.Forms.OpenFileDialog
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.امکانات = New DevComponents.DotNetBar.DockContainerItem
        Me.DockContainerItem9 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockContainerItem4 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockContainerItem10 = New DevComponents.DotNetBar.DockContainerItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.DockContainerItem11 = New DevComponents.DotNetBar.DockContainerItem
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.RibbonClientPanel1 = New DevComponents.DotNetBar.Ribbon.RibbonClientPanel
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonGdeh1 = New DevComponents.DotNetBar.ButtonX
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.BtnModiriatDeh = New DevComponents.DotNetBar.ButtonX
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.ButtonX11 = New DevComponents.DotNetBar.ButtonX
        Me.BtnDabirkhane = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX7 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX
        Me.BtnHogog = New DevComponents.DotNetBar.ButtonX
        Me.BtnHesabSazman = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX13 = New DevComponents.DotNetBar.ButtonX
        Me.BtnHesabDeh = New DevComponents.DotNetBar.ButtonX
        Me.BtnHesabShahr = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX6 = New DevComponents.DotNetBar.ButtonX
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.ButtonItem13 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem14 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem18 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem17 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem8 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem9 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem10 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem11 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem21 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem22 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem23 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem24 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem25 = New DevComponents.DotNetBar.ButtonItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.تنظیماتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تنضیماتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تبدیلبودجهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.مازادکسریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.آپدیتکددهیاری96ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.آپدیتکددریافتدهیاریهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.آپدیتدستهچکToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.آپدیتحداقلحقوقToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.آپدیتشهرداریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ارسالToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ارسالبهسامانهدهیاریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ارسالبهسامانهاردبیلToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ارسالشهرداریآذربایجانشرقیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.تهیهنسخهپشتیبانجزئیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ماشینحسابToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفجانشینToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.چاپفاکتورToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel13 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel14 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel15 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel16 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel17 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel18 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel19 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel21 = New System.Windows.Forms.ToolStripStatusLabel
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.DockSite1.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDockContainer1.SuspendLayout()
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonClientPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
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
        Me.DockSite4.Location = New System.Drawing.Point(0, 749)
        Me.DockSite4.Name = "DockSite4"
        Me.DockSite4.Size = New System.Drawing.Size(1114, 0)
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
        Me.DockSite1.Size = New System.Drawing.Size(2, 749)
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
        Me.Bar1.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.Caption
        Me.Bar1.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.SingleLineColor = System.Drawing.SystemColors.ActiveCaption
        Me.Bar1.Size = New System.Drawing.Size(2, 749)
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
        Me.DockSite2.Location = New System.Drawing.Point(1114, 0)
        Me.DockSite2.Name = "DockSite2"
        Me.DockSite2.Size = New System.Drawing.Size(0, 749)
        Me.DockSite2.TabIndex = 2
        Me.DockSite2.TabStop = False
        '
        'DockSite8
        '
        Me.DockSite8.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite8.Location = New System.Drawing.Point(0, 749)
        Me.DockSite8.Name = "DockSite8"
        Me.DockSite8.Size = New System.Drawing.Size(1114, 0)
        Me.DockSite8.TabIndex = 8
        Me.DockSite8.TabStop = False
        '
        'DockSite5
        '
        Me.DockSite5.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite5.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite5.Location = New System.Drawing.Point(0, 0)
        Me.DockSite5.Name = "DockSite5"
        Me.DockSite5.Size = New System.Drawing.Size(0, 749)
        Me.DockSite5.TabIndex = 5
        Me.DockSite5.TabStop = False
        '
        'DockSite6
        '
        Me.DockSite6.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite6.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite6.Location = New System.Drawing.Point(1114, 0)
        Me.DockSite6.Name = "DockSite6"
        Me.DockSite6.Size = New System.Drawing.Size(0, 749)
        Me.DockSite6.TabIndex = 6
        Me.DockSite6.TabStop = False
        '
        'DockSite7
        '
        Me.DockSite7.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite7.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite7.Location = New System.Drawing.Point(0, 0)
        Me.DockSite7.Name = "DockSite7"
        Me.DockSite7.Size = New System.Drawing.Size(1114, 0)
        Me.DockSite7.TabIndex = 7
        Me.DockSite7.TabStop = False
        '
        'DockSite3
        '
        Me.DockSite3.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite3.Location = New System.Drawing.Point(0, 0)
        Me.DockSite3.Name = "DockSite3"
        Me.DockSite3.Size = New System.Drawing.Size(1114, 0)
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
        Me.PanelDockContainer1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.PanelDockContainer1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground2
        Me.PanelDockContainer1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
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
        Me.ButtonItem1.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem1.ImagePaddingHorizontal = 8
        Me.ButtonItem1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.Text = "ثبت نامه ارسالی"
        '
        'ButtonItem2
        '
        Me.ButtonItem2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem2.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem2.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem2.ImagePaddingHorizontal = 8
        Me.ButtonItem2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.Text = "ثبت نامه دریافتی"
        '
        'ButtonItem4
        '
        Me.ButtonItem4.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem4.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem4.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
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
        Me.ButtonItem5.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem5.ImagePaddingHorizontal = 8
        Me.ButtonItem5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem5.Name = "ButtonItem5"
        Me.ButtonItem5.Text = "لیست نامه های ارسالی"
        '
        'ButtonItem6
        '
        Me.ButtonItem6.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem6.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem6.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem6.ImagePaddingHorizontal = 8
        Me.ButtonItem6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.Text = "لیست نامه های دریافتی"
        '
        'ButtonItem7
        '
        Me.ButtonItem7.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem7.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem7.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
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
        Me.ButtonItem12.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem12.ImagePaddingHorizontal = 8
        Me.ButtonItem12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem12.Name = "ButtonItem12"
        Me.ButtonItem12.Text = "انتخاب دوره"
        '
        'ButtonItem15
        '
        Me.ButtonItem15.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem15.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem15.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem15.ImagePaddingHorizontal = 8
        Me.ButtonItem15.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem15.Name = "ButtonItem15"
        Me.ButtonItem15.Text = "یاد آوری قرار"
        '
        'ButtonItem16
        '
        Me.ButtonItem16.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem16.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem16.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem16.ImagePaddingHorizontal = 8
        Me.ButtonItem16.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem16.Name = "ButtonItem16"
        Me.ButtonItem16.Text = "تنظیمات چاپ"
        '
        'ButtonItem19
        '
        Me.ButtonItem19.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem19.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem19.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem19.ImagePaddingHorizontal = 8
        Me.ButtonItem19.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem19.Name = "ButtonItem19"
        Me.ButtonItem19.Text = "تهیه نسخه پشتیبان"
        '
        'ButtonItem20
        '
        Me.ButtonItem20.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem20.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem20.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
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
        Me.ButtonItem26.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem26.ImagePaddingHorizontal = 8
        Me.ButtonItem26.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem26.Name = "ButtonItem26"
        Me.ButtonItem26.Text = "سوابق نامه"
        '
        'ButtonItem27
        '
        Me.ButtonItem27.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem27.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonItem27.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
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
        Me.ButtonItem28.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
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
        Me.ButtonItem29.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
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
        Me.Bar2.GrabHandleStyle = CType(13, DevComponents.DotNetBar.eGrabHandleStyle)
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
        Me.Timer2.Interval = 10000
        '
        'RibbonClientPanel1
        '
        Me.RibbonClientPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.RibbonClientPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonClientPanel1.Controls.Add(Me.ButtonX1)
        Me.RibbonClientPanel1.Controls.Add(Me.ButtonGdeh1)
        Me.RibbonClientPanel1.Controls.Add(Me.Button2)
        Me.RibbonClientPanel1.Controls.Add(Me.Button1)
        Me.RibbonClientPanel1.Controls.Add(Me.PictureBox1)
        Me.RibbonClientPanel1.Controls.Add(Me.BtnModiriatDeh)
        Me.RibbonClientPanel1.Controls.Add(Me.TextBox2)
        Me.RibbonClientPanel1.Controls.Add(Me.ButtonX11)
        Me.RibbonClientPanel1.Controls.Add(Me.BtnDabirkhane)
        Me.RibbonClientPanel1.Controls.Add(Me.ButtonX7)
        Me.RibbonClientPanel1.Controls.Add(Me.ButtonX2)
        Me.RibbonClientPanel1.Controls.Add(Me.BtnHogog)
        Me.RibbonClientPanel1.Controls.Add(Me.BtnHesabSazman)
        Me.RibbonClientPanel1.Controls.Add(Me.ButtonX13)
        Me.RibbonClientPanel1.Controls.Add(Me.BtnHesabDeh)
        Me.RibbonClientPanel1.Controls.Add(Me.BtnHesabShahr)
        Me.RibbonClientPanel1.Controls.Add(Me.ButtonX6)
        Me.RibbonClientPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonClientPanel1.Location = New System.Drawing.Point(2, 0)
        Me.RibbonClientPanel1.Name = "RibbonClientPanel1"
        Me.RibbonClientPanel1.Size = New System.Drawing.Size(1112, 749)
        Me.RibbonClientPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.RibbonClientPanel1.Style.BackColorGradientAngle = 90
        Me.RibbonClientPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.RibbonClientPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonClientPanel1.Style.BorderBottomWidth = 1
        Me.RibbonClientPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.RibbonClientPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonClientPanel1.Style.BorderLeftWidth = 1
        Me.RibbonClientPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonClientPanel1.Style.BorderRightWidth = 1
        Me.RibbonClientPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonClientPanel1.Style.BorderTopWidth = 1
        Me.RibbonClientPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.RibbonClientPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarText
        Me.RibbonClientPanel1.TabIndex = 80
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ButtonX1.ForeColor = System.Drawing.Color.Navy
        Me.ButtonX1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX1.Location = New System.Drawing.Point(180, 38)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(372, 60)
        Me.ButtonX1.TabIndex = 84
        Me.ButtonX1.Tag = "ButtonGdeh"
        Me.ButtonX1.Text = "دریافت فاکتور"
        Me.ButtonX1.Visible = False
        '
        'ButtonGdeh1
        '
        Me.ButtonGdeh1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonGdeh1.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonGdeh1.Image = CType(resources.GetObject("ButtonGdeh1.Image"), System.Drawing.Image)
        Me.ButtonGdeh1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonGdeh1.Location = New System.Drawing.Point(306, 106)
        Me.ButtonGdeh1.Name = "ButtonGdeh1"
        Me.ButtonGdeh1.Size = New System.Drawing.Size(120, 110)
        Me.ButtonGdeh1.TabIndex = 83
        Me.ButtonGdeh1.Tag = "گزارشات تجمیعی دهیاری"
        Me.ButtonGdeh1.Text = "گزارشات تجمیعی دهیاری"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(169, 659)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(154, 23)
        Me.Button2.TabIndex = 72
        Me.Button2.Text = "پر کردن دیتا بیس"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(9, 663)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(154, 23)
        Me.Button1.TabIndex = 71
        Me.Button1.Text = "پر کردن دیتا بیس"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(912, 27)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 691)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 82
        Me.PictureBox1.TabStop = False
        '
        'BtnModiriatDeh
        '
        Me.BtnModiriatDeh.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnModiriatDeh.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.BtnModiriatDeh.Image = CType(resources.GetObject("BtnModiriatDeh.Image"), System.Drawing.Image)
        Me.BtnModiriatDeh.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.BtnModiriatDeh.Location = New System.Drawing.Point(432, 106)
        Me.BtnModiriatDeh.Name = "BtnModiriatDeh"
        Me.BtnModiriatDeh.Size = New System.Drawing.Size(120, 110)
        Me.BtnModiriatDeh.TabIndex = 70
        Me.BtnModiriatDeh.Tag = "گزارشات تجمیعی دهیاری"
        Me.BtnModiriatDeh.Text = "مدیریت اطلاعات دهیاری"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(912, 279)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(37, 21)
        Me.TextBox2.TabIndex = 69
        '
        'ButtonX11
        '
        Me.ButtonX11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX11.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX11.Image = CType(resources.GetObject("ButtonX11.Image"), System.Drawing.Image)
        Me.ButtonX11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX11.Location = New System.Drawing.Point(432, 342)
        Me.ButtonX11.Name = "ButtonX11"
        Me.ButtonX11.Size = New System.Drawing.Size(120, 110)
        Me.ButtonX11.TabIndex = 11
        Me.ButtonX11.Text = "مدیریت سیستم اطلاعات"
        '
        'BtnDabirkhane
        '
        Me.BtnDabirkhane.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnDabirkhane.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.BtnDabirkhane.Image = CType(resources.GetObject("BtnDabirkhane.Image"), System.Drawing.Image)
        Me.BtnDabirkhane.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.BtnDabirkhane.Location = New System.Drawing.Point(432, 223)
        Me.BtnDabirkhane.Name = "BtnDabirkhane"
        Me.BtnDabirkhane.Size = New System.Drawing.Size(120, 110)
        Me.BtnDabirkhane.TabIndex = 10
        Me.BtnDabirkhane.Text = "دبیرخانه"
        '
        'ButtonX7
        '
        Me.ButtonX7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX7.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX7.Image = CType(resources.GetObject("ButtonX7.Image"), System.Drawing.Image)
        Me.ButtonX7.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX7.Location = New System.Drawing.Point(180, 457)
        Me.ButtonX7.Name = "ButtonX7"
        Me.ButtonX7.Size = New System.Drawing.Size(120, 110)
        Me.ButtonX7.TabIndex = 8
        Me.ButtonX7.Text = "حسابداری مالی"
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX2.Image = CType(resources.GetObject("ButtonX2.Image"), System.Drawing.Image)
        Me.ButtonX2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX2.Location = New System.Drawing.Point(306, 459)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(120, 110)
        Me.ButtonX2.TabIndex = 7
        Me.ButtonX2.Text = "انبار و اموال"
        '
        'BtnHogog
        '
        Me.BtnHogog.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnHogog.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.BtnHogog.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.BtnHogog.Image = CType(resources.GetObject("BtnHogog.Image"), System.Drawing.Image)
        Me.BtnHogog.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.BtnHogog.Location = New System.Drawing.Point(306, 223)
        Me.BtnHogog.Name = "BtnHogog"
        Me.BtnHogog.Size = New System.Drawing.Size(120, 112)
        Me.BtnHogog.TabIndex = 3
        Me.BtnHogog.Text = "حقوق دستمزد"
        '
        'BtnHesabSazman
        '
        Me.BtnHesabSazman.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnHesabSazman.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.BtnHesabSazman.Image = CType(resources.GetObject("BtnHesabSazman.Image"), System.Drawing.Image)
        Me.BtnHesabSazman.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.BtnHesabSazman.Location = New System.Drawing.Point(180, 341)
        Me.BtnHesabSazman.Name = "BtnHesabSazman"
        Me.BtnHesabSazman.Size = New System.Drawing.Size(120, 110)
        Me.BtnHesabSazman.TabIndex = 6
        Me.BtnHesabSazman.Text = "حسابداری سازمانها"
        '
        'ButtonX13
        '
        Me.ButtonX13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX13.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX13.Image = CType(resources.GetObject("ButtonX13.Image"), System.Drawing.Image)
        Me.ButtonX13.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX13.Location = New System.Drawing.Point(432, 459)
        Me.ButtonX13.Name = "ButtonX13"
        Me.ButtonX13.Size = New System.Drawing.Size(120, 110)
        Me.ButtonX13.TabIndex = 5
        Me.ButtonX13.Text = "خزانه داری"
        '
        'BtnHesabDeh
        '
        Me.BtnHesabDeh.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnHesabDeh.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.BtnHesabDeh.Image = CType(resources.GetObject("BtnHesabDeh.Image"), System.Drawing.Image)
        Me.BtnHesabDeh.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.BtnHesabDeh.Location = New System.Drawing.Point(180, 104)
        Me.BtnHesabDeh.Name = "BtnHesabDeh"
        Me.BtnHesabDeh.Size = New System.Drawing.Size(120, 112)
        Me.BtnHesabDeh.TabIndex = 1
        Me.BtnHesabDeh.Tag = "ButtonGdeh"
        Me.BtnHesabDeh.Text = "حسابداری دهیاری"
        '
        'BtnHesabShahr
        '
        Me.BtnHesabShahr.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnHesabShahr.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.BtnHesabShahr.Image = CType(resources.GetObject("BtnHesabShahr.Image"), System.Drawing.Image)
        Me.BtnHesabShahr.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.BtnHesabShahr.Location = New System.Drawing.Point(180, 223)
        Me.BtnHesabShahr.Name = "BtnHesabShahr"
        Me.BtnHesabShahr.Size = New System.Drawing.Size(120, 110)
        Me.BtnHesabShahr.TabIndex = 2
        Me.BtnHesabShahr.Text = "حسابداری شهرداری"
        '
        'ButtonX6
        '
        Me.ButtonX6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX6.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX6.Image = CType(resources.GetObject("ButtonX6.Image"), System.Drawing.Image)
        Me.ButtonX6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonX6.Location = New System.Drawing.Point(306, 341)
        Me.ButtonX6.Name = "ButtonX6"
        Me.ButtonX6.Size = New System.Drawing.Size(120, 110)
        Me.ButtonX6.TabIndex = 0
        Me.ButtonX6.Text = "حسابداری شورا"
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.DocumentName = "                                     سیستم یکپارچه چکاد"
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
        Me.ButtonItem13.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem13.ImagePaddingHorizontal = 8
        Me.ButtonItem13.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem13.Name = "ButtonItem13"
        Me.ButtonItem13.Text = "مدیریت بایگانی"
        '
        'ButtonItem14
        '
        Me.ButtonItem14.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem14.Image = CType(resources.GetObject("ButtonItem14.Image"), System.Drawing.Image)
        Me.ButtonItem14.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem14.ImagePaddingHorizontal = 8
        Me.ButtonItem14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem14.Name = "ButtonItem14"
        Me.ButtonItem14.Text = "مدیریت بایگانی"
        '
        'ButtonItem18
        '
        Me.ButtonItem18.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem18.Image = CType(resources.GetObject("ButtonItem18.Image"), System.Drawing.Image)
        Me.ButtonItem18.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem18.ImagePaddingHorizontal = 8
        Me.ButtonItem18.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem18.Name = "ButtonItem18"
        Me.ButtonItem18.Text = "مدیریت بایگانی"
        '
        'ButtonItem17
        '
        Me.ButtonItem17.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem17.Image = CType(resources.GetObject("ButtonItem17.Image"), System.Drawing.Image)
        Me.ButtonItem17.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem17.ImagePaddingHorizontal = 8
        Me.ButtonItem17.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem17.Name = "ButtonItem17"
        Me.ButtonItem17.Text = "لیست ارجاعات"
        '
        'ButtonItem3
        '
        Me.ButtonItem3.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem3.Image = CType(resources.GetObject("ButtonItem3.Image"), System.Drawing.Image)
        Me.ButtonItem3.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem3.ImagePaddingHorizontal = 8
        Me.ButtonItem3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.Text = "لیست نامه دریافتی"
        '
        'ButtonItem8
        '
        Me.ButtonItem8.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem8.Image = CType(resources.GetObject("ButtonItem8.Image"), System.Drawing.Image)
        Me.ButtonItem8.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem8.ImagePaddingHorizontal = 8
        Me.ButtonItem8.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem8.Name = "ButtonItem8"
        Me.ButtonItem8.Text = "سوابق نامه"
        '
        'ButtonItem9
        '
        Me.ButtonItem9.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem9.Image = CType(resources.GetObject("ButtonItem9.Image"), System.Drawing.Image)
        Me.ButtonItem9.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem9.ImagePaddingHorizontal = 8
        Me.ButtonItem9.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem9.Name = "ButtonItem9"
        Me.ButtonItem9.Text = "سوابق کاربر"
        '
        'ButtonItem10
        '
        Me.ButtonItem10.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem10.Image = CType(resources.GetObject("ButtonItem10.Image"), System.Drawing.Image)
        Me.ButtonItem10.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem10.ImagePaddingHorizontal = 8
        Me.ButtonItem10.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem10.Name = "ButtonItem10"
        Me.ButtonItem10.Text = "بایگانی نامه های ارسالی"
        '
        'ButtonItem11
        '
        Me.ButtonItem11.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem11.Image = CType(resources.GetObject("ButtonItem11.Image"), System.Drawing.Image)
        Me.ButtonItem11.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem11.ImagePaddingHorizontal = 8
        Me.ButtonItem11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem11.Name = "ButtonItem11"
        Me.ButtonItem11.Text = "بایگانی نامه های دریافتی"
        '
        'ButtonItem21
        '
        Me.ButtonItem21.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem21.Image = CType(resources.GetObject("ButtonItem21.Image"), System.Drawing.Image)
        Me.ButtonItem21.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem21.ImagePaddingHorizontal = 8
        Me.ButtonItem21.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem21.Name = "ButtonItem21"
        Me.ButtonItem21.Text = "سوابق نامه" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ButtonItem22
        '
        Me.ButtonItem22.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem22.Image = CType(resources.GetObject("ButtonItem22.Image"), System.Drawing.Image)
        Me.ButtonItem22.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem22.ImagePaddingHorizontal = 8
        Me.ButtonItem22.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem22.Name = "ButtonItem22"
        Me.ButtonItem22.Text = "سوابق کاربر"
        '
        'ButtonItem23
        '
        Me.ButtonItem23.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem23.Image = CType(resources.GetObject("ButtonItem23.Image"), System.Drawing.Image)
        Me.ButtonItem23.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem23.ImagePaddingHorizontal = 8
        Me.ButtonItem23.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem23.Name = "ButtonItem23"
        Me.ButtonItem23.Text = "بایگانی ارسالی"
        '
        'ButtonItem24
        '
        Me.ButtonItem24.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem24.Image = CType(resources.GetObject("ButtonItem24.Image"), System.Drawing.Image)
        Me.ButtonItem24.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem24.ImagePaddingHorizontal = 8
        Me.ButtonItem24.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem24.Name = "ButtonItem24"
        Me.ButtonItem24.Text = "بایگانی دریافتی"
        '
        'ButtonItem25
        '
        Me.ButtonItem25.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem25.Image = CType(resources.GetObject("ButtonItem25.Image"), System.Drawing.Image)
        Me.ButtonItem25.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem25.ImagePaddingHorizontal = 8
        Me.ButtonItem25.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem25.Name = "ButtonItem25"
        Me.ButtonItem25.Text = "سوابق نامه"
        Me.ButtonItem25.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ارسالToolStripMenuItem, Me.ToolStripMenuItem8, Me.ToolStripMenuItem3, Me.ToolStripMenuItem13, Me.چاپفاکتورToolStripMenuItem, Me.ToolStripMenuItem16})
        Me.MenuStrip1.Location = New System.Drawing.Point(2, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MenuStrip1.Size = New System.Drawing.Size(1112, 24)
        Me.MenuStrip1.TabIndex = 83
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.تنظیماتToolStripMenuItem, Me.تنضیماتToolStripMenuItem, Me.تبدیلبودجهToolStripMenuItem, Me.مازادکسریToolStripMenuItem, Me.آپدیتکددهیاری96ToolStripMenuItem, Me.آپدیتکددریافتدهیاریهاToolStripMenuItem, Me.آپدیتدستهچکToolStripMenuItem, Me.آپدیتحداقلحقوقToolStripMenuItem, Me.آپدیتشهرداریToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(74, 20)
        Me.ToolStripMenuItem1.Text = "اطلاعات پایه"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(185, 22)
        Me.ToolStripMenuItem2.Text = "مدیریت دهیاری"
        '
        'تنظیماتToolStripMenuItem
        '
        Me.تنظیماتToolStripMenuItem.Name = "تنظیماتToolStripMenuItem"
        Me.تنظیماتToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.تنظیماتToolStripMenuItem.Text = "تنظیمات چکاد"
        '
        'تنضیماتToolStripMenuItem
        '
        Me.تنضیماتToolStripMenuItem.Name = "تنضیماتToolStripMenuItem"
        Me.تنضیماتToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.تنضیماتToolStripMenuItem.Text = "تنظیمات"
        '
        'تبدیلبودجهToolStripMenuItem
        '
        Me.تبدیلبودجهToolStripMenuItem.Name = "تبدیلبودجهToolStripMenuItem"
        Me.تبدیلبودجهToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.تبدیلبودجهToolStripMenuItem.Text = "تبدیل بودجه"
        '
        'مازادکسریToolStripMenuItem
        '
        Me.مازادکسریToolStripMenuItem.Name = "مازادکسریToolStripMenuItem"
        Me.مازادکسریToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.مازادکسریToolStripMenuItem.Text = "مازاد کسری"
        '
        'آپدیتکددهیاری96ToolStripMenuItem
        '
        Me.آپدیتکددهیاری96ToolStripMenuItem.Name = "آپدیتکددهیاری96ToolStripMenuItem"
        Me.آپدیتکددهیاری96ToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.آپدیتکددهیاری96ToolStripMenuItem.Text = "آپدیت کد دهیاری 96"
        '
        'آپدیتکددریافتدهیاریهاToolStripMenuItem
        '
        Me.آپدیتکددریافتدهیاریهاToolStripMenuItem.Name = "آپدیتکددریافتدهیاریهاToolStripMenuItem"
        Me.آپدیتکددریافتدهیاریهاToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.آپدیتکددریافتدهیاریهاToolStripMenuItem.Text = "آپدیت کد دریافت دهیاریها"
        '
        'آپدیتدستهچکToolStripMenuItem
        '
        Me.آپدیتدستهچکToolStripMenuItem.Name = "آپدیتدستهچکToolStripMenuItem"
        Me.آپدیتدستهچکToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.آپدیتدستهچکToolStripMenuItem.Text = "آپدیت دسته چک"
        '
        'آپدیتحداقلحقوقToolStripMenuItem
        '
        Me.آپدیتحداقلحقوقToolStripMenuItem.Name = "آپدیتحداقلحقوقToolStripMenuItem"
        Me.آپدیتحداقلحقوقToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.آپدیتحداقلحقوقToolStripMenuItem.Text = "آپدیت حداقل حقوق"
        '
        'آپدیتشهرداریToolStripMenuItem
        '
        Me.آپدیتشهرداریToolStripMenuItem.Name = "آپدیتشهرداریToolStripMenuItem"
        Me.آپدیتشهرداریToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.آپدیتشهرداریToolStripMenuItem.Text = "آپدیت شهرداری "
        '
        'ارسالToolStripMenuItem
        '
        Me.ارسالToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ارسالبهسامانهدهیاریToolStripMenuItem, Me.ارسالبهسامانهاردبیلToolStripMenuItem1, Me.ارسالشهرداریآذربایجانشرقیToolStripMenuItem})
        Me.ارسالToolStripMenuItem.Name = "ارسالToolStripMenuItem"
        Me.ارسالToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.ارسالToolStripMenuItem.Text = "ارسال"
        '
        'ارسالبهسامانهدهیاریToolStripMenuItem
        '
        Me.ارسالبهسامانهدهیاریToolStripMenuItem.Name = "ارسالبهسامانهدهیاریToolStripMenuItem"
        Me.ارسالبهسامانهدهیاریToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ارسالبهسامانهدهیاریToolStripMenuItem.Text = "ارسال به سامانه دهیاری"
        '
        'ارسالبهسامانهاردبیلToolStripMenuItem1
        '
        Me.ارسالبهسامانهاردبیلToolStripMenuItem1.Name = "ارسالبهسامانهاردبیلToolStripMenuItem1"
        Me.ارسالبهسامانهاردبیلToolStripMenuItem1.Size = New System.Drawing.Size(236, 22)
        Me.ارسالبهسامانهاردبیلToolStripMenuItem1.Text = "ارسال به سامانه دهیاری استانداری"
        '
        'ارسالشهرداریآذربایجانشرقیToolStripMenuItem
        '
        Me.ارسالشهرداریآذربایجانشرقیToolStripMenuItem.Name = "ارسالشهرداریآذربایجانشرقیToolStripMenuItem"
        Me.ارسالشهرداریآذربایجانشرقیToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ارسالشهرداریآذربایجانشرقیToolStripMenuItem.Text = "ارسال شهرداری آذربایجانشرقی"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem9, Me.تهیهنسخهپشتیبانجزئیToolStripMenuItem, Me.ToolStripMenuItem10, Me.ToolStripSeparator2, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ماشینحسابToolStripMenuItem})
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(52, 20)
        Me.ToolStripMenuItem8.Text = "امکانات"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(193, 22)
        Me.ToolStripMenuItem9.Text = "تهیه نسخه پشتیبان کلی"
        '
        'تهیهنسخهپشتیبانجزئیToolStripMenuItem
        '
        Me.تهیهنسخهپشتیبانجزئیToolStripMenuItem.Name = "تهیهنسخهپشتیبانجزئیToolStripMenuItem"
        Me.تهیهنسخهپشتیبانجزئیToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.تهیهنسخهپشتیبانجزئیToolStripMenuItem.Text = "تهیه نسخه پشتیبان جزئی"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(193, 22)
        Me.ToolStripMenuItem10.Text = "بازیابی نسخه پشتیبان"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(190, 6)
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(193, 22)
        Me.ToolStripMenuItem11.Text = "خالی کردن پایگاه داده"
        Me.ToolStripMenuItem11.Visible = False
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(193, 22)
        Me.ToolStripMenuItem12.Text = "باز کردن قفل شبکه"
        '
        'ماشینحسابToolStripMenuItem
        '
        Me.ماشینحسابToolStripMenuItem.Name = "ماشینحسابToolStripMenuItem"
        Me.ماشینحسابToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ماشینحسابToolStripMenuItem.Text = "ماشین حساب"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripSeparator1, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.تعریفجانشینToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(52, 20)
        Me.ToolStripMenuItem3.Text = "کاربران "
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(147, 22)
        Me.ToolStripMenuItem4.Text = "تغییر رمز کاربر"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(147, 22)
        Me.ToolStripMenuItem5.Text = "تغییر کاربر"
        Me.ToolStripMenuItem5.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(144, 6)
        Me.ToolStripSeparator1.Visible = False
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(147, 22)
        Me.ToolStripMenuItem6.Text = "تعریف گروه کاربر"
        Me.ToolStripMenuItem6.Visible = False
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(147, 22)
        Me.ToolStripMenuItem7.Text = "تعریف کاربر"
        '
        'تعریفجانشینToolStripMenuItem
        '
        Me.تعریفجانشینToolStripMenuItem.Name = "تعریفجانشینToolStripMenuItem"
        Me.تعریفجانشینToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.تعریفجانشینToolStripMenuItem.Text = "تعریف جانشین"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(58, 20)
        Me.ToolStripMenuItem13.Text = "در باره ما"
        '
        'چاپفاکتورToolStripMenuItem
        '
        Me.چاپفاکتورToolStripMenuItem.Name = "چاپفاکتورToolStripMenuItem"
        Me.چاپفاکتورToolStripMenuItem.Size = New System.Drawing.Size(100, 20)
        Me.چاپفاکتورToolStripMenuItem.Text = "آپدیت نسخه جدید"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(43, 20)
        Me.ToolStripMenuItem16.Text = "خروج"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator4, Me.ToolStripStatusLabel13, Me.ToolStripSeparator7, Me.ToolStripStatusLabel14, Me.ToolStripSeparator8, Me.ToolStripStatusLabel15, Me.ToolStripSeparator9, Me.ToolStripStatusLabel16, Me.ToolStripSeparator10, Me.ToolStripStatusLabel17, Me.ToolStripSeparator13, Me.ToolStripStatusLabel18, Me.ToolStripSeparator22, Me.ToolStripStatusLabel19, Me.ToolStripSeparator27, Me.ToolStripStatusLabel21})
        Me.StatusStrip1.Location = New System.Drawing.Point(2, 726)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1112, 23)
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
        Me.ToolStripSeparator22.Visible = False
        '
        'ToolStripStatusLabel19
        '
        Me.ToolStripStatusLabel19.Name = "ToolStripStatusLabel19"
        Me.ToolStripStatusLabel19.Size = New System.Drawing.Size(10, 18)
        Me.ToolStripStatusLabel19.Text = " "
        Me.ToolStripStatusLabel19.Visible = False
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(6, 23)
        Me.ToolStripSeparator27.Visible = False
        '
        'ToolStripStatusLabel21
        '
        Me.ToolStripStatusLabel21.Name = "ToolStripStatusLabel21"
        Me.ToolStripStatusLabel21.Size = New System.Drawing.Size(0, 18)
        '
        'Frm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1114, 749)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.RibbonClientPanel1)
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
        Me.Text = "سیستم یکپارچه چکاد"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.DockSite1.ResumeLayout(False)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDockContainer1.ResumeLayout(False)
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonClientPanel1.ResumeLayout(False)
        Me.RibbonClientPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
