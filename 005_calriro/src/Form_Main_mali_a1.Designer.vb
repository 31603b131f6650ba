Partial Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Main_mali_a1))
        Me.ExplorerBarGroupItem1 = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.ButtonItem4 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem5 = New DevComponents.DotNetBar.ButtonItem
        Me.ExplorerBarGroupItem2 = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.اطلاعاتپایهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ایجادسالمالیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.مشخصاتشرکتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.انتخابسالمالیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.تعریفسرفصلهایحسابداریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفحسابهایشناورToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفمراکزهزینهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفبانکهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفدستهچکToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفشرحهایثابتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.تعToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.بودجهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ثبتبودجهمصوبToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ثبتمتممبودجهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DaramadPishnahadi = New System.Windows.Forms.ToolStripMenuItem
        Me.JariPishnahadi = New System.Windows.Forms.ToolStripMenuItem
        Me.OmraniPishnahadi = New System.Windows.Forms.ToolStripMenuItem
        Me.پیشبینیتعهداتقطعيسنواتيToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.پیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ثبتبوجهپیشنهادیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.DaramadMosavab = New System.Windows.Forms.ToolStripMenuItem
        Me.jariMosavab = New System.Windows.Forms.ToolStripMenuItem
        Me.OmraniMosavab = New System.Windows.Forms.ToolStripMenuItem
        Me.مصوبتعهداتقطعيسنواتيToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.مصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mosavabekolli = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.اصلاحومتممدرآمدهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.اصلاحومتمممصوبهزینههایجاریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.اصلاحومتمممصوبهزینههایعمرانیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.اصلاحومتتمپیشنهادیتعهداتقطعيسنواتيToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.اصلاحومتممپیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ثبتاصلاحومتمممصوببودجهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MotamemDaramad = New System.Windows.Forms.ToolStripMenuItem
        Me.MotamemHazineJari = New System.Windows.Forms.ToolStripMenuItem
        Me.MotamemHazineOmrani = New System.Windows.Forms.ToolStripMenuItem
        Me.اصلاحومتمممصوبتعهداتقطعيسنواتيToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.اصلاحومتمممصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ثبتاصلاحومتممبودجهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ارسالبهایکسلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ثبتاسنادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.سندحسابداریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.بستنحسابهایبودجهایToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.بستنحسابهایموقتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.سنداختتامیهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.سندافتتاحیهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.کارتابلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.دریافتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.دریافتToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.نقدToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.وصولوبرگشتیاسناددریافتیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.عودتاسناددریافتیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.اولدورهاسناددریافتنینزدصندوقToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.اولدورهاسناددریافتنینزدبانکToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.اولدورهاسناددریافتنیواگذارشدهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.تعریفاقساطToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator
        Me.درخواستوجهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تخصیصوجهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator
        Me.مروراعتباراتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.مروردریافتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Asnaddaryafti = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.درآمدToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ثبتدرآمدToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ثبتفیشToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.مروردرآمدToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.مروردرآمدریزToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ثبتدرآمدپایانهمودیانToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.گزارشدرآمدپایانهمودیانToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.امکاناتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.انتخابشرکتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.تعریفشرکتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.برگشتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.عودتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.اولدورهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.اولدورهبرگشتیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.emkanat = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.صورتوضعیتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.گزارشمعاملاتفصلیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tagiir_ramze_karbar = New System.Windows.Forms.ToolStripMenuItem
        Me.آدرسToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.گزارشصورتریزاقلامToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.گزارشمعاملاتفصلیToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.قراردادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.امکاناتToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.تهیهنسخهپشتیبانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.بازیابینسخهپشتیبانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.انتخابعکسپسزمینهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.حذفعکسپسزمینهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.FToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.خالیکردنپایکاهدادهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعویضکدToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ارسالاطاعاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعویضToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.بازسازیکدحسابهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.آپدیتکدینکToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ماشینحسابToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ارسالبهسامانهکشورToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.راهنماToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.نسخهHTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.نسخهPdfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.دربارهماToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.exit1 = New System.Windows.Forms.ToolStripMenuItem
        Me.RibbonBar3 = New DevComponents.DotNetBar.RibbonBar
        Me.ControlContainerItem1 = New DevComponents.DotNetBar.ControlContainerItem
        Me.DockContainerItem5 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockContainerItem2 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockContainerItem4 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockContainerItem10 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockContainerItem11 = New DevComponents.DotNetBar.DockContainerItem
        Me.ButtonItem29 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem30 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem31 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem32 = New DevComponents.DotNetBar.ButtonItem
        Me.DockContainerItem7 = New DevComponents.DotNetBar.DockContainerItem
        Me.ControlContainerItem2 = New DevComponents.DotNetBar.ControlContainerItem
        Me.DockContainerItem1 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockContainerItem3 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockContainerItem8 = New DevComponents.DotNetBar.DockContainerItem
        Me.BubbleBar1 = New DevComponents.DotNetBar.BubbleBar
        Me.BubbleBarTab1 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.BubbleButton4 = New DevComponents.DotNetBar.BubbleButton
        Me.BubbleButton5 = New DevComponents.DotNetBar.BubbleButton
        Me.BubbleButton6 = New DevComponents.DotNetBar.BubbleButton
        Me.BubbleButton7 = New DevComponents.DotNetBar.BubbleButton
        Me.ToolStripTextBox1 = New System.Windows.Forms.TextBox
        Me.ToolStripTextBox2 = New System.Windows.Forms.TextBox
        Me.ToolStripTextBox3 = New System.Windows.Forms.TextBox
        Me.ToolStripTextBox5 = New System.Windows.Forms.TextBox
        Me.ToolStripTextBox4 = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.dlgFileOpenBackground = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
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
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel
        Me.t_d_t = New System.Windows.Forms.TextBox
        Me.t_d_s = New System.Windows.Forms.TextBox
        Me.DotNetBarManager1 = New DevComponents.DotNetBar.DotNetBarManager(Me.components)
        Me.DockSite4 = New DevComponents.DotNetBar.DockSite
        Me.DockSite1 = New DevComponents.DotNetBar.DockSite
        Me.Bar1 = New DevComponents.DotNetBar.Bar
        Me.PanelDockContainer3 = New DevComponents.DotNetBar.PanelDockContainer
        Me.SideBar1 = New DevComponents.DotNetBar.SideBar
        Me.SideBarPanelItem6 = New DevComponents.DotNetBar.SideBarPanelItem
        Me.ButtonItem24 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem28 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem33 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem50 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem58 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem51 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem57 = New DevComponents.DotNetBar.ButtonItem
        Me.PanelDockContainer1 = New DevComponents.DotNetBar.PanelDockContainer
        Me.PanelDockContainer2 = New DevComponents.DotNetBar.PanelDockContainer
        Me.SideBar2 = New DevComponents.DotNetBar.SideBar
        Me.SideBarPanelItem9 = New DevComponents.DotNetBar.SideBarPanelItem
        Me.ButtonItem8 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem9 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem10 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem55 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem56 = New DevComponents.DotNetBar.ButtonItem
        Me.SideBarPanelItem1 = New DevComponents.DotNetBar.SideBarPanelItem
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem15 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem16 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem20 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem21 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem49 = New DevComponents.DotNetBar.ButtonItem
        Me.SideBarPanelItem10 = New DevComponents.DotNetBar.SideBarPanelItem
        Me.ButtonItem37 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem7 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem13 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem17 = New DevComponents.DotNetBar.ButtonItem
        Me.SideBarPanelItem7 = New DevComponents.DotNetBar.SideBarPanelItem
        Me.ButtonItem11 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem12 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem22 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem41 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem42 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem43 = New DevComponents.DotNetBar.ButtonItem
        Me.SideBarPanelItem2 = New DevComponents.DotNetBar.SideBarPanelItem
        Me.ButtonItem25 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem26 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem27 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem44 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem18 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem19 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem40 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem38 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem45 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem46 = New DevComponents.DotNetBar.ButtonItem
        Me.SideBarPanelItem8 = New DevComponents.DotNetBar.SideBarPanelItem
        Me.ButtonItem14 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem23 = New DevComponents.DotNetBar.ButtonItem
        Me.SideBarPanelItem11 = New DevComponents.DotNetBar.SideBarPanelItem
        Me.ButtonItem34 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem35 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem52 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem53 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem54 = New DevComponents.DotNetBar.ButtonItem
        Me.SideBarPanelItem3 = New DevComponents.DotNetBar.SideBarPanelItem
        Me.ButtonItem36 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem47 = New DevComponents.DotNetBar.ButtonItem
        Me.SideBarPanelItem4 = New DevComponents.DotNetBar.SideBarPanelItem
        Me.ButtonItem39 = New DevComponents.DotNetBar.ButtonItem
        Me.DockContainerItem6 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockContainerItem9 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockSite2 = New DevComponents.DotNetBar.DockSite
        Me.DockSite8 = New DevComponents.DotNetBar.DockSite
        Me.DockSite5 = New DevComponents.DotNetBar.DockSite
        Me.DockSite6 = New DevComponents.DotNetBar.DockSite
        Me.DockSite7 = New DevComponents.DotNetBar.DockSite
        Me.DockSite3 = New DevComponents.DotNetBar.DockSite
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.ButtonItem48 = New DevComponents.DotNetBar.ButtonItem
        Me.MenuStrip1.SuspendLayout()
        CType(Me.BubbleBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.DockSite1.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bar1.SuspendLayout()
        Me.PanelDockContainer3.SuspendLayout()
        Me.PanelDockContainer1.SuspendLayout()
        Me.PanelDockContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ExplorerBarGroupItem1
        '
        Me.ExplorerBarGroupItem1.BackStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ExplorerBarGroupItem1.BackStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ExplorerBarGroupItem1.BackStyle.BorderBottomWidth = 1
        Me.ExplorerBarGroupItem1.BackStyle.BorderColor = System.Drawing.Color.White
        Me.ExplorerBarGroupItem1.BackStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ExplorerBarGroupItem1.BackStyle.BorderLeftWidth = 1
        Me.ExplorerBarGroupItem1.BackStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ExplorerBarGroupItem1.BackStyle.BorderRightWidth = 1
        Me.ExplorerBarGroupItem1.Expanded = True
        Me.ExplorerBarGroupItem1.Name = "ExplorerBarGroupItem1"
        Me.ExplorerBarGroupItem1.StockStyle = DevComponents.DotNetBar.eExplorerBarStockStyle.ItemsInBlueGroup
        Me.ExplorerBarGroupItem1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem4, Me.ButtonItem5})
        Me.ExplorerBarGroupItem1.Text = "New Group"
        Me.ExplorerBarGroupItem1.TitleHotStyle.BackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem1.TitleHotStyle.BackColor2 = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem1.TitleHotStyle.CornerDiameter = 3
        Me.ExplorerBarGroupItem1.TitleHotStyle.CornerTypeTopLeft = DevComponents.DotNetBar.eCornerType.Rounded
        Me.ExplorerBarGroupItem1.TitleHotStyle.CornerTypeTopRight = DevComponents.DotNetBar.eCornerType.Rounded
        Me.ExplorerBarGroupItem1.TitleHotStyle.TextColor = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem1.TitleStyle.BackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem1.TitleStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.ExplorerBarGroupItem1.TitleStyle.CornerDiameter = 3
        Me.ExplorerBarGroupItem1.TitleStyle.CornerTypeTopLeft = DevComponents.DotNetBar.eCornerType.Rounded
        Me.ExplorerBarGroupItem1.TitleStyle.CornerTypeTopRight = DevComponents.DotNetBar.eCornerType.Rounded
        Me.ExplorerBarGroupItem1.TitleStyle.TextColor = System.Drawing.SystemColors.ControlText
        '
        'ButtonItem4
        '
        Me.ButtonItem4.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonItem4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ButtonItem4.HotFontUnderline = True
        Me.ButtonItem4.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonItem4.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.ButtonItem4.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem4.ImagePaddingHorizontal = 8
        Me.ButtonItem4.Name = "ButtonItem4"
        Me.ButtonItem4.Text = "New Button"
        '
        'ButtonItem5
        '
        Me.ButtonItem5.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonItem5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ButtonItem5.HotFontUnderline = True
        Me.ButtonItem5.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonItem5.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.ButtonItem5.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem5.ImagePaddingHorizontal = 8
        Me.ButtonItem5.Name = "ButtonItem5"
        Me.ButtonItem5.Text = "New Button"
        '
        'ExplorerBarGroupItem2
        '
        Me.ExplorerBarGroupItem2.BackStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ExplorerBarGroupItem2.BackStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ExplorerBarGroupItem2.BackStyle.BorderBottomWidth = 1
        Me.ExplorerBarGroupItem2.BackStyle.BorderColor = System.Drawing.Color.White
        Me.ExplorerBarGroupItem2.BackStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ExplorerBarGroupItem2.BackStyle.BorderLeftWidth = 1
        Me.ExplorerBarGroupItem2.BackStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ExplorerBarGroupItem2.BackStyle.BorderRightWidth = 1
        Me.ExplorerBarGroupItem2.Expanded = True
        Me.ExplorerBarGroupItem2.Name = "ExplorerBarGroupItem2"
        Me.ExplorerBarGroupItem2.StockStyle = DevComponents.DotNetBar.eExplorerBarStockStyle.ItemsInBlueGroup
        Me.ExplorerBarGroupItem2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1, Me.ButtonItem2})
        Me.ExplorerBarGroupItem2.Text = "New Group"
        Me.ExplorerBarGroupItem2.TitleHotStyle.BackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem2.TitleHotStyle.BackColor2 = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem2.TitleHotStyle.CornerDiameter = 3
        Me.ExplorerBarGroupItem2.TitleHotStyle.CornerTypeTopLeft = DevComponents.DotNetBar.eCornerType.Rounded
        Me.ExplorerBarGroupItem2.TitleHotStyle.CornerTypeTopRight = DevComponents.DotNetBar.eCornerType.Rounded
        Me.ExplorerBarGroupItem2.TitleHotStyle.TextColor = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem2.TitleStyle.BackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem2.TitleStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.ExplorerBarGroupItem2.TitleStyle.CornerDiameter = 3
        Me.ExplorerBarGroupItem2.TitleStyle.CornerTypeTopLeft = DevComponents.DotNetBar.eCornerType.Rounded
        Me.ExplorerBarGroupItem2.TitleStyle.CornerTypeTopRight = DevComponents.DotNetBar.eCornerType.Rounded
        Me.ExplorerBarGroupItem2.TitleStyle.TextColor = System.Drawing.SystemColors.ControlText
        '
        'ButtonItem1
        '
        Me.ButtonItem1.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonItem1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ButtonItem1.HotFontUnderline = True
        Me.ButtonItem1.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonItem1.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.ButtonItem1.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem1.ImagePaddingHorizontal = 8
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.Text = "New Button"
        '
        'ButtonItem2
        '
        Me.ButtonItem2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonItem2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ButtonItem2.HotFontUnderline = True
        Me.ButtonItem2.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonItem2.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.ButtonItem2.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem2.ImagePaddingHorizontal = 8
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.Text = "New Button"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.اطلاعاتپایهToolStripMenuItem, Me.بودجهToolStripMenuItem, Me.ToolStripMenuItem1, Me.ثبتاسنادToolStripMenuItem, Me.دریافتToolStripMenuItem, Me.Asnaddaryafti, Me.درآمدToolStripMenuItem, Me.ToolStripMenuItem3, Me.امکاناتToolStripMenuItem, Me.emkanat, Me.امکاناتToolStripMenuItem1, Me.راهنماToolStripMenuItem, Me.exit1})
        Me.MenuStrip1.Location = New System.Drawing.Point(194, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(822, 28)
        Me.MenuStrip1.TabIndex = 31
        '
        'اطلاعاتپایهToolStripMenuItem
        '
        Me.اطلاعاتپایهToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ایجادسالمالیToolStripMenuItem, Me.مشخصاتشرکتToolStripMenuItem, Me.ToolStripSeparator16, Me.انتخابسالمالیToolStripMenuItem, Me.ToolStripSeparator17, Me.تعریفسرفصلهایحسابداریToolStripMenuItem, Me.تعریفحسابهایشناورToolStripMenuItem, Me.تعریفمراکزهزینهToolStripMenuItem, Me.تعریفبانکهاToolStripMenuItem, Me.تعریفدستهچکToolStripMenuItem, Me.تعریفشرحهایثابتToolStripMenuItem, Me.ToolStripSeparator1, Me.تعToolStripMenuItem})
        Me.اطلاعاتپایهToolStripMenuItem.Name = "اطلاعاتپایهToolStripMenuItem"
        Me.اطلاعاتپایهToolStripMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.اطلاعاتپایهToolStripMenuItem.Text = "اطلاعات پایه "
        '
        'ایجادسالمالیToolStripMenuItem
        '
        Me.ایجادسالمالیToolStripMenuItem.Name = "ایجادسالمالیToolStripMenuItem"
        Me.ایجادسالمالیToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ایجادسالمالیToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.ایجادسالمالیToolStripMenuItem.Text = "مدیریت سال مالی "
        '
        'مشخصاتشرکتToolStripMenuItem
        '
        Me.مشخصاتشرکتToolStripMenuItem.Name = "مشخصاتشرکتToolStripMenuItem"
        Me.مشخصاتشرکتToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.مشخصاتشرکتToolStripMenuItem.Text = "مدیریت دهیاری"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(221, 6)
        Me.ToolStripSeparator16.Visible = False
        '
        'انتخابسالمالیToolStripMenuItem
        '
        Me.انتخابسالمالیToolStripMenuItem.Name = "انتخابسالمالیToolStripMenuItem"
        Me.انتخابسالمالیToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.انتخابسالمالیToolStripMenuItem.Text = "انتخاب سال مالی "
        Me.انتخابسالمالیToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(221, 6)
        '
        'تعریفسرفصلهایحسابداریToolStripMenuItem
        '
        Me.تعریفسرفصلهایحسابداریToolStripMenuItem.Name = "تعریفسرفصلهایحسابداریToolStripMenuItem"
        Me.تعریفسرفصلهایحسابداریToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.تعریفسرفصلهایحسابداریToolStripMenuItem.Text = "تعریف سرفصل حساب ها"
        '
        'تعریفحسابهایشناورToolStripMenuItem
        '
        Me.تعریفحسابهایشناورToolStripMenuItem.Name = "تعریفحسابهایشناورToolStripMenuItem"
        Me.تعریفحسابهایشناورToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.تعریفحسابهایشناورToolStripMenuItem.Text = "تعریف حساب های شناور"
        Me.تعریفحسابهایشناورToolStripMenuItem.Visible = False
        '
        'تعریفمراکزهزینهToolStripMenuItem
        '
        Me.تعریفمراکزهزینهToolStripMenuItem.Name = "تعریفمراکزهزینهToolStripMenuItem"
        Me.تعریفمراکزهزینهToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.تعریفمراکزهزینهToolStripMenuItem.Text = "تعریف حساب های وابسته"
        '
        'تعریفبانکهاToolStripMenuItem
        '
        Me.تعریفبانکهاToolStripMenuItem.Name = "تعریفبانکهاToolStripMenuItem"
        Me.تعریفبانکهاToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.تعریفبانکهاToolStripMenuItem.Text = "تعریف بانکها"
        '
        'تعریفدستهچکToolStripMenuItem
        '
        Me.تعریفدستهچکToolStripMenuItem.Name = "تعریفدستهچکToolStripMenuItem"
        Me.تعریفدستهچکToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.تعریفدستهچکToolStripMenuItem.Text = "تعریف دسته چک"
        '
        'تعریفشرحهایثابتToolStripMenuItem
        '
        Me.تعریفشرحهایثابتToolStripMenuItem.Name = "تعریفشرحهایثابتToolStripMenuItem"
        Me.تعریفشرحهایثابتToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.تعریفشرحهایثابتToolStripMenuItem.Text = "تعریف شرح های ثابت"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(221, 6)
        '
        'تعToolStripMenuItem
        '
        Me.تعToolStripMenuItem.Name = "تعToolStripMenuItem"
        Me.تعToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.تعToolStripMenuItem.Text = "تنظیمات"
        '
        'بودجهToolStripMenuItem
        '
        Me.بودجهToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ثبتبودجهمصوبToolStripMenuItem, Me.ثبتمتممبودجهToolStripMenuItem})
        Me.بودجهToolStripMenuItem.Name = "بودجهToolStripMenuItem"
        Me.بودجهToolStripMenuItem.Size = New System.Drawing.Size(77, 22)
        Me.بودجهToolStripMenuItem.Text = "ثبت بودجه"
        '
        'ثبتبودجهمصوبToolStripMenuItem
        '
        Me.ثبتبودجهمصوبToolStripMenuItem.Name = "ثبتبودجهمصوبToolStripMenuItem"
        Me.ثبتبودجهمصوبToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ثبتبودجهمصوبToolStripMenuItem.Text = "ثبت بودجه مصوب "
        '
        'ثبتمتممبودجهToolStripMenuItem
        '
        Me.ثبتمتممبودجهToolStripMenuItem.Name = "ثبتمتممبودجهToolStripMenuItem"
        Me.ثبتمتممبودجهToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ثبتمتممبودجهToolStripMenuItem.Text = "ثبت متمم بودجه "
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DaramadPishnahadi, Me.JariPishnahadi, Me.OmraniPishnahadi, Me.پیشبینیتعهداتقطعيسنواتيToolStripMenuItem, Me.پیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem, Me.ثبتبوجهپیشنهادیToolStripMenuItem, Me.ToolStripSeparator4, Me.DaramadMosavab, Me.jariMosavab, Me.OmraniMosavab, Me.مصوبتعهداتقطعيسنواتيToolStripMenuItem, Me.مصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem, Me.Mosavabekolli, Me.ToolStripSeparator6, Me.اصلاحومتممدرآمدهاToolStripMenuItem, Me.اصلاحومتمممصوبهزینههایجاریToolStripMenuItem, Me.اصلاحومتمممصوبهزینههایعمرانیToolStripMenuItem, Me.اصلاحومتتمپیشنهادیتعهداتقطعيسنواتيToolStripMenuItem, Me.اصلاحومتممپیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem, Me.ثبتاصلاحومتمممصوببودجهToolStripMenuItem, Me.ToolStripSeparator3, Me.MotamemDaramad, Me.MotamemHazineJari, Me.MotamemHazineOmrani, Me.اصلاحومتمممصوبتعهداتقطعيسنواتيToolStripMenuItem, Me.اصلاحومتمممصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem, Me.ثبتاصلاحومتممبودجهToolStripMenuItem, Me.ToolStripSeparator11, Me.ارسالبهایکسلToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem1.Text = "بودجه نویسی"
        '
        'DaramadPishnahadi
        '
        Me.DaramadPishnahadi.Name = "DaramadPishnahadi"
        Me.DaramadPishnahadi.Size = New System.Drawing.Size(342, 22)
        Me.DaramadPishnahadi.Text = "پیش بینی درآمدها"
        '
        'JariPishnahadi
        '
        Me.JariPishnahadi.Name = "JariPishnahadi"
        Me.JariPishnahadi.Size = New System.Drawing.Size(342, 22)
        Me.JariPishnahadi.Text = "برآورد هزینه های جاری"
        '
        'OmraniPishnahadi
        '
        Me.OmraniPishnahadi.Name = "OmraniPishnahadi"
        Me.OmraniPishnahadi.Size = New System.Drawing.Size(342, 22)
        Me.OmraniPishnahadi.Text = "برآورد هزینه های عمرانی"
        '
        'پیشبینیتعهداتقطعيسنواتيToolStripMenuItem
        '
        Me.پیشبینیتعهداتقطعيسنواتيToolStripMenuItem.Name = "پیشبینیتعهداتقطعيسنواتيToolStripMenuItem"
        Me.پیشبینیتعهداتقطعيسنواتيToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.پیشبینیتعهداتقطعيسنواتيToolStripMenuItem.Text = "پیشنهادی تعهدات " & ChrW(8204) & "قطعي سنواتي"
        '
        'پیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem
        '
        Me.پیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Name = "پیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem"
        Me.پیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.پیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Text = "پیشنهادی منابع و مصارف سازمانها"
        '
        'ثبتبوجهپیشنهادیToolStripMenuItem
        '
        Me.ثبتبوجهپیشنهادیToolStripMenuItem.Name = "ثبتبوجهپیشنهادیToolStripMenuItem"
        Me.ثبتبوجهپیشنهادیToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.ثبتبوجهپیشنهادیToolStripMenuItem.Text = "ثبت بودجه پیشنهادی"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(339, 6)
        '
        'DaramadMosavab
        '
        Me.DaramadMosavab.Name = "DaramadMosavab"
        Me.DaramadMosavab.Size = New System.Drawing.Size(342, 22)
        Me.DaramadMosavab.Text = "مصوب درآمدها"
        '
        'jariMosavab
        '
        Me.jariMosavab.Name = "jariMosavab"
        Me.jariMosavab.Size = New System.Drawing.Size(342, 22)
        Me.jariMosavab.Text = "مصوب هزینه های جاری"
        '
        'OmraniMosavab
        '
        Me.OmraniMosavab.Name = "OmraniMosavab"
        Me.OmraniMosavab.Size = New System.Drawing.Size(342, 22)
        Me.OmraniMosavab.Text = "مصوب هزینه های عمرانی"
        '
        'مصوبتعهداتقطعيسنواتيToolStripMenuItem
        '
        Me.مصوبتعهداتقطعيسنواتيToolStripMenuItem.Name = "مصوبتعهداتقطعيسنواتيToolStripMenuItem"
        Me.مصوبتعهداتقطعيسنواتيToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.مصوبتعهداتقطعيسنواتيToolStripMenuItem.Text = "مصوب تعهدات " & ChrW(8204) & "قطعي سنواتي"
        '
        'مصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem
        '
        Me.مصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Name = "مصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem"
        Me.مصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.مصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Text = "مصوب منابع و مصارف سازمانها"
        '
        'Mosavabekolli
        '
        Me.Mosavabekolli.Name = "Mosavabekolli"
        Me.Mosavabekolli.Size = New System.Drawing.Size(342, 22)
        Me.Mosavabekolli.Text = "مصوب کردن بودجه"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(339, 6)
        '
        'اصلاحومتممدرآمدهاToolStripMenuItem
        '
        Me.اصلاحومتممدرآمدهاToolStripMenuItem.Name = "اصلاحومتممدرآمدهاToolStripMenuItem"
        Me.اصلاحومتممدرآمدهاToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.اصلاحومتممدرآمدهاToolStripMenuItem.Text = "اصلاح و متمم پیشنهادی درآمدها"
        '
        'اصلاحومتمممصوبهزینههایجاریToolStripMenuItem
        '
        Me.اصلاحومتمممصوبهزینههایجاریToolStripMenuItem.Name = "اصلاحومتمممصوبهزینههایجاریToolStripMenuItem"
        Me.اصلاحومتمممصوبهزینههایجاریToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.اصلاحومتمممصوبهزینههایجاریToolStripMenuItem.Text = "اصلاح و متمم پیشنهادی هزینه های جاری"
        '
        'اصلاحومتمممصوبهزینههایعمرانیToolStripMenuItem
        '
        Me.اصلاحومتمممصوبهزینههایعمرانیToolStripMenuItem.Name = "اصلاحومتمممصوبهزینههایعمرانیToolStripMenuItem"
        Me.اصلاحومتمممصوبهزینههایعمرانیToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.اصلاحومتمممصوبهزینههایعمرانیToolStripMenuItem.Text = "اصلاح و متمم پیشنهادی هزینه های عمرانی"
        '
        'اصلاحومتتمپیشنهادیتعهداتقطعيسنواتيToolStripMenuItem
        '
        Me.اصلاحومتتمپیشنهادیتعهداتقطعيسنواتيToolStripMenuItem.Name = "اصلاحومتتمپیشنهادیتعهداتقطعيسنواتيToolStripMenuItem"
        Me.اصلاحومتتمپیشنهادیتعهداتقطعيسنواتيToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.اصلاحومتتمپیشنهادیتعهداتقطعيسنواتيToolStripMenuItem.Text = "اصلاح و متمم پیشنهادی تعهدات " & ChrW(8204) & "قطعي سنواتي"
        '
        'اصلاحومتممپیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem
        '
        Me.اصلاحومتممپیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Name = "اصلاحومتممپیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem"
        Me.اصلاحومتممپیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.اصلاحومتممپیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Text = "اصلاح و متمم پیشنهادی منابع و مصارف سازمانها"
        '
        'ثبتاصلاحومتمممصوببودجهToolStripMenuItem
        '
        Me.ثبتاصلاحومتمممصوببودجهToolStripMenuItem.Name = "ثبتاصلاحومتمممصوببودجهToolStripMenuItem"
        Me.ثبتاصلاحومتمممصوببودجهToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.ثبتاصلاحومتمممصوببودجهToolStripMenuItem.Text = "ثبت اصلاح و متمم پیشنهادی بودجه"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(339, 6)
        '
        'MotamemDaramad
        '
        Me.MotamemDaramad.Name = "MotamemDaramad"
        Me.MotamemDaramad.Size = New System.Drawing.Size(342, 22)
        Me.MotamemDaramad.Text = "اصلاح و متمم مصوب درآمدها"
        '
        'MotamemHazineJari
        '
        Me.MotamemHazineJari.Name = "MotamemHazineJari"
        Me.MotamemHazineJari.Size = New System.Drawing.Size(342, 22)
        Me.MotamemHazineJari.Text = "اصلاح و متمم مصوب هزینه های جاری"
        '
        'MotamemHazineOmrani
        '
        Me.MotamemHazineOmrani.Name = "MotamemHazineOmrani"
        Me.MotamemHazineOmrani.Size = New System.Drawing.Size(342, 22)
        Me.MotamemHazineOmrani.Text = "اصلاح و متمم مصوب هزینه های عمرانی"
        '
        'اصلاحومتمممصوبتعهداتقطعيسنواتيToolStripMenuItem
        '
        Me.اصلاحومتمممصوبتعهداتقطعيسنواتيToolStripMenuItem.Name = "اصلاحومتمممصوبتعهداتقطعيسنواتيToolStripMenuItem"
        Me.اصلاحومتمممصوبتعهداتقطعيسنواتيToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.اصلاحومتمممصوبتعهداتقطعيسنواتيToolStripMenuItem.Text = "اصلاح و متمم مصوب تعهدات " & ChrW(8204) & "قطعي سنواتي"
        '
        'اصلاحومتمممصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem
        '
        Me.اصلاحومتمممصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Name = "اصلاحومتمممصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem"
        Me.اصلاحومتمممصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.اصلاحومتمممصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Text = "اصلاح و متمم مصوب منابع و مصارف سازمانها"
        '
        'ثبتاصلاحومتممبودجهToolStripMenuItem
        '
        Me.ثبتاصلاحومتممبودجهToolStripMenuItem.Name = "ثبتاصلاحومتممبودجهToolStripMenuItem"
        Me.ثبتاصلاحومتممبودجهToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.ثبتاصلاحومتممبودجهToolStripMenuItem.Text = "مصوب  کردن اصلاح و متمم بودجه"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(339, 6)
        '
        'ارسالبهایکسلToolStripMenuItem
        '
        Me.ارسالبهایکسلToolStripMenuItem.Name = "ارسالبهایکسلToolStripMenuItem"
        Me.ارسالبهایکسلToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.ارسالبهایکسلToolStripMenuItem.Text = "ارسال به ایکسل"
        '
        'ثبتاسنادToolStripMenuItem
        '
        Me.ثبتاسنادToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.سندحسابداریToolStripMenuItem, Me.ToolStripSeparator5, Me.بستنحسابهایبودجهایToolStripMenuItem, Me.بستنحسابهایموقتToolStripMenuItem, Me.سنداختتامیهToolStripMenuItem, Me.سندافتتاحیهToolStripMenuItem, Me.کارتابلToolStripMenuItem})
        Me.ثبتاسنادToolStripMenuItem.Name = "ثبتاسنادToolStripMenuItem"
        Me.ثبتاسنادToolStripMenuItem.Size = New System.Drawing.Size(76, 22)
        Me.ثبتاسنادToolStripMenuItem.Text = "ثبت اسناد"
        '
        'سندحسابداریToolStripMenuItem
        '
        Me.سندحسابداریToolStripMenuItem.Name = "سندحسابداریToolStripMenuItem"
        Me.سندحسابداریToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.سندحسابداریToolStripMenuItem.Text = "سند حسابداری"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(217, 6)
        '
        'بستنحسابهایبودجهایToolStripMenuItem
        '
        Me.بستنحسابهایبودجهایToolStripMenuItem.Name = "بستنحسابهایبودجهایToolStripMenuItem"
        Me.بستنحسابهایبودجهایToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.بستنحسابهایبودجهایToolStripMenuItem.Text = "بستن حسابهای بودجه ای"
        '
        'بستنحسابهایموقتToolStripMenuItem
        '
        Me.بستنحسابهایموقتToolStripMenuItem.Name = "بستنحسابهایموقتToolStripMenuItem"
        Me.بستنحسابهایموقتToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.بستنحسابهایموقتToolStripMenuItem.Text = "بستن حساب های موقت"
        '
        'سنداختتامیهToolStripMenuItem
        '
        Me.سنداختتامیهToolStripMenuItem.Name = "سنداختتامیهToolStripMenuItem"
        Me.سنداختتامیهToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.سنداختتامیهToolStripMenuItem.Text = "سند اختتامیه"
        '
        'سندافتتاحیهToolStripMenuItem
        '
        Me.سندافتتاحیهToolStripMenuItem.Name = "سندافتتاحیهToolStripMenuItem"
        Me.سندافتتاحیهToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.سندافتتاحیهToolStripMenuItem.Text = "سند افتتاحیه"
        '
        'کارتابلToolStripMenuItem
        '
        Me.کارتابلToolStripMenuItem.Name = "کارتابلToolStripMenuItem"
        Me.کارتابلToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.کارتابلToolStripMenuItem.Text = "کارتابل"
        '
        'دریافتToolStripMenuItem
        '
        Me.دریافتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.دریافتToolStripMenuItem1, Me.ToolStripSeparator8, Me.نقدToolStripMenuItem, Me.وصولوبرگشتیاسناددریافتیToolStripMenuItem, Me.عودتاسناددریافتیToolStripMenuItem, Me.ToolStripSeparator10, Me.اولدورهاسناددریافتنینزدصندوقToolStripMenuItem, Me.اولدورهاسناددریافتنینزدبانکToolStripMenuItem, Me.اولدورهاسناددریافتنیواگذارشدهToolStripMenuItem, Me.ToolStripSeparator14, Me.تعریفاقساطToolStripMenuItem, Me.ToolStripSeparator27, Me.تخصیصوجهToolStripMenuItem, Me.درخواستوجهToolStripMenuItem, Me.مروراعتباراتToolStripMenuItem, Me.ToolStripSeparator28, Me.مروردریافتToolStripMenuItem})
        Me.دریافتToolStripMenuItem.Name = "دریافتToolStripMenuItem"
        Me.دریافتToolStripMenuItem.Size = New System.Drawing.Size(56, 22)
        Me.دریافتToolStripMenuItem.Text = "دریافت"
        '
        'دریافتToolStripMenuItem1
        '
        Me.دریافتToolStripMenuItem1.Name = "دریافتToolStripMenuItem1"
        Me.دریافتToolStripMenuItem1.Size = New System.Drawing.Size(276, 22)
        Me.دریافتToolStripMenuItem1.Text = "دریافت"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(273, 6)
        '
        'نقدToolStripMenuItem
        '
        Me.نقدToolStripMenuItem.Name = "نقدToolStripMenuItem"
        Me.نقدToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.نقدToolStripMenuItem.Text = "نقد و واگذاری اسناد دریافتنی"
        '
        'وصولوبرگشتیاسناددریافتیToolStripMenuItem
        '
        Me.وصولوبرگشتیاسناددریافتیToolStripMenuItem.Name = "وصولوبرگشتیاسناددریافتیToolStripMenuItem"
        Me.وصولوبرگشتیاسناددریافتیToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.وصولوبرگشتیاسناددریافتیToolStripMenuItem.Text = "وصول و برگشتی اسناد دریافتنی"
        '
        'عودتاسناددریافتیToolStripMenuItem
        '
        Me.عودتاسناددریافتیToolStripMenuItem.Name = "عودتاسناددریافتیToolStripMenuItem"
        Me.عودتاسناددریافتیToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.عودتاسناددریافتیToolStripMenuItem.Text = "عودت و حقوقی کردن اسناد دریافتنی"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(273, 6)
        '
        'اولدورهاسناددریافتنینزدصندوقToolStripMenuItem
        '
        Me.اولدورهاسناددریافتنینزدصندوقToolStripMenuItem.Name = "اولدورهاسناددریافتنینزدصندوقToolStripMenuItem"
        Me.اولدورهاسناددریافتنینزدصندوقToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.اولدورهاسناددریافتنینزدصندوقToolStripMenuItem.Text = "اول دوره اسناد دریافتنی نزد صندوق"
        '
        'اولدورهاسناددریافتنینزدبانکToolStripMenuItem
        '
        Me.اولدورهاسناددریافتنینزدبانکToolStripMenuItem.Name = "اولدورهاسناددریافتنینزدبانکToolStripMenuItem"
        Me.اولدورهاسناددریافتنینزدبانکToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.اولدورهاسناددریافتنینزدبانکToolStripMenuItem.Text = "اول دوره اسناد دریافتنی نزد بانک"
        '
        'اولدورهاسناددریافتنیواگذارشدهToolStripMenuItem
        '
        Me.اولدورهاسناددریافتنیواگذارشدهToolStripMenuItem.Name = "اولدورهاسناددریافتنیواگذارشدهToolStripMenuItem"
        Me.اولدورهاسناددریافتنیواگذارشدهToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.اولدورهاسناددریافتنیواگذارشدهToolStripMenuItem.Text = "اول دوره اسناد دریافتنی برگشتی"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(273, 6)
        '
        'تعریفاقساطToolStripMenuItem
        '
        Me.تعریفاقساطToolStripMenuItem.Name = "تعریفاقساطToolStripMenuItem"
        Me.تعریفاقساطToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.تعریفاقساطToolStripMenuItem.Text = "تعریف اقساط"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(273, 6)
        '
        'درخواستوجهToolStripMenuItem
        '
        Me.درخواستوجهToolStripMenuItem.Name = "درخواستوجهToolStripMenuItem"
        Me.درخواستوجهToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.درخواستوجهToolStripMenuItem.Text = "درخواست وجه"
        '
        'تخصیصوجهToolStripMenuItem
        '
        Me.تخصیصوجهToolStripMenuItem.Name = "تخصیصوجهToolStripMenuItem"
        Me.تخصیصوجهToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.تخصیصوجهToolStripMenuItem.Text = "تخصیص وجه"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(273, 6)
        '
        'مروراعتباراتToolStripMenuItem
        '
        Me.مروراعتباراتToolStripMenuItem.Name = "مروراعتباراتToolStripMenuItem"
        Me.مروراعتباراتToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.مروراعتباراتToolStripMenuItem.Text = "تامین اعتبار و پرداخت هزینه"
        '
        'مروردریافتToolStripMenuItem
        '
        Me.مروردریافتToolStripMenuItem.Name = "مروردریافتToolStripMenuItem"
        Me.مروردریافتToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.مروردریافتToolStripMenuItem.Text = "مرور دریافت"
        '
        'Asnaddaryafti
        '
        Me.Asnaddaryafti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7})
        Me.Asnaddaryafti.Name = "Asnaddaryafti"
        Me.Asnaddaryafti.Size = New System.Drawing.Size(102, 22)
        Me.Asnaddaryafti.Text = "اسناد دریافتنی"
        Me.Asnaddaryafti.Visible = False
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem4.Text = "اسناد سررسید نشده"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem5.Text = "اسناد در جریان وصول"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem6.Text = "اسناد وصول شده"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem7.Text = "اسناد نکول شده"
        '
        'درآمدToolStripMenuItem
        '
        Me.درآمدToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ثبتدرآمدToolStripMenuItem, Me.ثبتفیشToolStripMenuItem, Me.مروردرآمدToolStripMenuItem, Me.مروردرآمدریزToolStripMenuItem})
        Me.درآمدToolStripMenuItem.Name = "درآمدToolStripMenuItem"
        Me.درآمدToolStripMenuItem.Size = New System.Drawing.Size(48, 22)
        Me.درآمدToolStripMenuItem.Text = "درآمد"
        Me.درآمدToolStripMenuItem.Visible = False
        '
        'ثبتدرآمدToolStripMenuItem
        '
        Me.ثبتدرآمدToolStripMenuItem.Name = "ثبتدرآمدToolStripMenuItem"
        Me.ثبتدرآمدToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.ثبتدرآمدToolStripMenuItem.Text = "ثبت درآمد"
        '
        'ثبتفیشToolStripMenuItem
        '
        Me.ثبتفیشToolStripMenuItem.Name = "ثبتفیشToolStripMenuItem"
        Me.ثبتفیشToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.ثبتفیشToolStripMenuItem.Text = "ثبت فیش"
        '
        'مروردرآمدToolStripMenuItem
        '
        Me.مروردرآمدToolStripMenuItem.Name = "مروردرآمدToolStripMenuItem"
        Me.مروردرآمدToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.مروردرآمدToolStripMenuItem.Text = "مرور درآمد"
        '
        'مروردرآمدریزToolStripMenuItem
        '
        Me.مروردرآمدریزToolStripMenuItem.Name = "مروردرآمدریزToolStripMenuItem"
        Me.مروردرآمدریزToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.مروردرآمدریزToolStripMenuItem.Text = "ریز درآمد"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ثبتدرآمدپایانهمودیانToolStripMenuItem1, Me.گزارشدرآمدپایانهمودیانToolStripMenuItem1})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(87, 22)
        Me.ToolStripMenuItem3.Text = "پایانه مودیان"
        '
        'ثبتدرآمدپایانهمودیانToolStripMenuItem1
        '
        Me.ثبتدرآمدپایانهمودیانToolStripMenuItem1.Name = "ثبتدرآمدپایانهمودیانToolStripMenuItem1"
        Me.ثبتدرآمدپایانهمودیانToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.ثبتدرآمدپایانهمودیانToolStripMenuItem1.Text = "ثبت درآمد پایانه مودیان"
        '
        'گزارشدرآمدپایانهمودیانToolStripMenuItem1
        '
        Me.گزارشدرآمدپایانهمودیانToolStripMenuItem1.Name = "گزارشدرآمدپایانهمودیانToolStripMenuItem1"
        Me.گزارشدرآمدپایانهمودیانToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.گزارشدرآمدپایانهمودیانToolStripMenuItem1.Text = "گزارش درآمد پایانه مودیان"
        '
        'امکاناتToolStripMenuItem
        '
        Me.امکاناتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.انتخابشرکتToolStripMenuItem, Me.ToolStripSeparator12, Me.تعریفشرکتToolStripMenuItem, Me.برگشتToolStripMenuItem, Me.عودتToolStripMenuItem, Me.ToolStripSeparator13, Me.اولدورهToolStripMenuItem, Me.اولدورهبرگشتیToolStripMenuItem})
        Me.امکاناتToolStripMenuItem.Name = "امکاناتToolStripMenuItem"
        Me.امکاناتToolStripMenuItem.Size = New System.Drawing.Size(59, 22)
        Me.امکاناتToolStripMenuItem.Text = "پرداخت"
        Me.امکاناتToolStripMenuItem.Visible = False
        '
        'انتخابشرکتToolStripMenuItem
        '
        Me.انتخابشرکتToolStripMenuItem.Name = "انتخابشرکتToolStripMenuItem"
        Me.انتخابشرکتToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.انتخابشرکتToolStripMenuItem.Text = "پرداخت"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(171, 6)
        '
        'تعریفشرکتToolStripMenuItem
        '
        Me.تعریفشرکتToolStripMenuItem.Name = "تعریفشرکتToolStripMenuItem"
        Me.تعریفشرکتToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.تعریفشرکتToolStripMenuItem.Text = "پاس"
        '
        'برگشتToolStripMenuItem
        '
        Me.برگشتToolStripMenuItem.Name = "برگشتToolStripMenuItem"
        Me.برگشتToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.برگشتToolStripMenuItem.Text = "برگشت"
        '
        'عودتToolStripMenuItem
        '
        Me.عودتToolStripMenuItem.Name = "عودتToolStripMenuItem"
        Me.عودتToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.عودتToolStripMenuItem.Text = "عودت"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(171, 6)
        '
        'اولدورهToolStripMenuItem
        '
        Me.اولدورهToolStripMenuItem.Name = "اولدورهToolStripMenuItem"
        Me.اولدورهToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.اولدورهToolStripMenuItem.Text = "اول دوره نزد صندق"
        '
        'اولدورهبرگشتیToolStripMenuItem
        '
        Me.اولدورهبرگشتیToolStripMenuItem.Name = "اولدورهبرگشتیToolStripMenuItem"
        Me.اولدورهبرگشتیToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.اولدورهبرگشتیToolStripMenuItem.Text = "اول دوره برگشتی"
        '
        'emkanat
        '
        Me.emkanat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.صورتوضعیتToolStripMenuItem, Me.گزارشمعاملاتفصلیToolStripMenuItem, Me.tagiir_ramze_karbar, Me.آدرسToolStripMenuItem, Me.ToolStripSeparator15, Me.گزارشصورتریزاقلامToolStripMenuItem, Me.گزارشمعاملاتفصلیToolStripMenuItem1, Me.قراردادToolStripMenuItem})
        Me.emkanat.Name = "emkanat"
        Me.emkanat.Size = New System.Drawing.Size(101, 22)
        Me.emkanat.Text = "زیر سیستم ها"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(196, 22)
        Me.ToolStripMenuItem2.Text = "صورت ریز اقلام"
        '
        'صورتوضعیتToolStripMenuItem
        '
        Me.صورتوضعیتToolStripMenuItem.Name = "صورتوضعیتToolStripMenuItem"
        Me.صورتوضعیتToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.صورتوضعیتToolStripMenuItem.Text = "صورت وضعیت"
        '
        'گزارشمعاملاتفصلیToolStripMenuItem
        '
        Me.گزارشمعاملاتفصلیToolStripMenuItem.Name = "گزارشمعاملاتفصلیToolStripMenuItem"
        Me.گزارشمعاملاتفصلیToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.گزارشمعاملاتفصلیToolStripMenuItem.Text = "گزارش معاملات فصلی"
        '
        'tagiir_ramze_karbar
        '
        Me.tagiir_ramze_karbar.Name = "tagiir_ramze_karbar"
        Me.tagiir_ramze_karbar.Size = New System.Drawing.Size(196, 22)
        Me.tagiir_ramze_karbar.Text = "مغایرت بانکی"
        '
        'آدرسToolStripMenuItem
        '
        Me.آدرسToolStripMenuItem.Name = "آدرسToolStripMenuItem"
        Me.آدرسToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.آدرسToolStripMenuItem.Text = "آدرس"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(193, 6)
        '
        'گزارشصورتریزاقلامToolStripMenuItem
        '
        Me.گزارشصورتریزاقلامToolStripMenuItem.Name = "گزارشصورتریزاقلامToolStripMenuItem"
        Me.گزارشصورتریزاقلامToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.گزارشصورتریزاقلامToolStripMenuItem.Text = "گزارش صورت ریز اقلام"
        '
        'گزارشمعاملاتفصلیToolStripMenuItem1
        '
        Me.گزارشمعاملاتفصلیToolStripMenuItem1.Name = "گزارشمعاملاتفصلیToolStripMenuItem1"
        Me.گزارشمعاملاتفصلیToolStripMenuItem1.Size = New System.Drawing.Size(196, 22)
        Me.گزارشمعاملاتفصلیToolStripMenuItem1.Text = "گزارش معاملات فصلی"
        '
        'قراردادToolStripMenuItem
        '
        Me.قراردادToolStripMenuItem.Name = "قراردادToolStripMenuItem"
        Me.قراردادToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.قراردادToolStripMenuItem.Text = "قرارداد"
        '
        'امکاناتToolStripMenuItem1
        '
        Me.امکاناتToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تهیهنسخهپشتیبانToolStripMenuItem, Me.بازیابینسخهپشتیبانToolStripMenuItem, Me.انتخابعکسپسزمینهToolStripMenuItem, Me.حذفعکسپسزمینهToolStripMenuItem, Me.ToolStripSeparator2, Me.FToolStripMenuItem, Me.خالیکردنپایکاهدادهToolStripMenuItem, Me.تعویضکدToolStripMenuItem, Me.ارسالاطاعاتToolStripMenuItem, Me.تعویضToolStripMenuItem, Me.بازسازیکدحسابهاToolStripMenuItem, Me.آپدیتکدینکToolStripMenuItem, Me.ماشینحسابToolStripMenuItem, Me.ارسالبهسامانهکشورToolStripMenuItem})
        Me.امکاناتToolStripMenuItem1.Name = "امکاناتToolStripMenuItem1"
        Me.امکاناتToolStripMenuItem1.Size = New System.Drawing.Size(60, 22)
        Me.امکاناتToolStripMenuItem1.Text = "امکانات"
        '
        'تهیهنسخهپشتیبانToolStripMenuItem
        '
        Me.تهیهنسخهپشتیبانToolStripMenuItem.Name = "تهیهنسخهپشتیبانToolStripMenuItem"
        Me.تهیهنسخهپشتیبانToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.تهیهنسخهپشتیبانToolStripMenuItem.Text = "تهیه نسخه پشتیبان"
        Me.تهیهنسخهپشتیبانToolStripMenuItem.Visible = False
        '
        'بازیابینسخهپشتیبانToolStripMenuItem
        '
        Me.بازیابینسخهپشتیبانToolStripMenuItem.Name = "بازیابینسخهپشتیبانToolStripMenuItem"
        Me.بازیابینسخهپشتیبانToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.بازیابینسخهپشتیبانToolStripMenuItem.Text = "بازیابی نسخه پشتیبان"
        Me.بازیابینسخهپشتیبانToolStripMenuItem.Visible = False
        '
        'انتخابعکسپسزمینهToolStripMenuItem
        '
        Me.انتخابعکسپسزمینهToolStripMenuItem.Name = "انتخابعکسپسزمینهToolStripMenuItem"
        Me.انتخابعکسپسزمینهToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.انتخابعکسپسزمینهToolStripMenuItem.Text = "انتخاب عکس پس زمینه"
        Me.انتخابعکسپسزمینهToolStripMenuItem.Visible = False
        '
        'حذفعکسپسزمینهToolStripMenuItem
        '
        Me.حذفعکسپسزمینهToolStripMenuItem.Name = "حذفعکسپسزمینهToolStripMenuItem"
        Me.حذفعکسپسزمینهToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.حذفعکسپسزمینهToolStripMenuItem.Text = "حذف عکس پس زمینه"
        Me.حذفعکسپسزمینهToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(203, 6)
        Me.ToolStripSeparator2.Visible = False
        '
        'FToolStripMenuItem
        '
        Me.FToolStripMenuItem.Name = "FToolStripMenuItem"
        Me.FToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.FToolStripMenuItem.Text = "بازکردن قفل شبکه"
        Me.FToolStripMenuItem.Visible = False
        '
        'خالیکردنپایکاهدادهToolStripMenuItem
        '
        Me.خالیکردنپایکاهدادهToolStripMenuItem.Name = "خالیکردنپایکاهدادهToolStripMenuItem"
        Me.خالیکردنپایکاهدادهToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.خالیکردنپایکاهدادهToolStripMenuItem.Text = "خالی کردن پایکاه داده"
        '
        'تعویضکدToolStripMenuItem
        '
        Me.تعویضکدToolStripMenuItem.Name = "تعویضکدToolStripMenuItem"
        Me.تعویضکدToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.تعویضکدToolStripMenuItem.Text = "تعویض دهیاری"
        '
        'ارسالاطاعاتToolStripMenuItem
        '
        Me.ارسالاطاعاتToolStripMenuItem.Name = "ارسالاطاعاتToolStripMenuItem"
        Me.ارسالاطاعاتToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ارسالاطاعاتToolStripMenuItem.Text = "ارسال اطلاعات"
        '
        'تعویضToolStripMenuItem
        '
        Me.تعویضToolStripMenuItem.Name = "تعویضToolStripMenuItem"
        Me.تعویضToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.تعویضToolStripMenuItem.Text = "تعویض کد حسابها"
        '
        'بازسازیکدحسابهاToolStripMenuItem
        '
        Me.بازسازیکدحسابهاToolStripMenuItem.Name = "بازسازیکدحسابهاToolStripMenuItem"
        Me.بازسازیکدحسابهاToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.بازسازیکدحسابهاToolStripMenuItem.Text = "بازسازی کد حسابها"
        '
        'آپدیتکدینکToolStripMenuItem
        '
        Me.آپدیتکدینکToolStripMenuItem.Name = "آپدیتکدینکToolStripMenuItem"
        Me.آپدیتکدینکToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.آپدیتکدینکToolStripMenuItem.Text = "آپدیت کدینک"
        '
        'ماشینحسابToolStripMenuItem
        '
        Me.ماشینحسابToolStripMenuItem.Name = "ماشینحسابToolStripMenuItem"
        Me.ماشینحسابToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ماشینحسابToolStripMenuItem.Text = "ماشین حساب"
        '
        'ارسالبهسامانهکشورToolStripMenuItem
        '
        Me.ارسالبهسامانهکشورToolStripMenuItem.Name = "ارسالبهسامانهکشورToolStripMenuItem"
        Me.ارسالبهسامانهکشورToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ارسالبهسامانهکشورToolStripMenuItem.Text = "ارسال به سامانه کشور"
        '
        'راهنماToolStripMenuItem
        '
        Me.راهنماToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.نسخهHTMLToolStripMenuItem, Me.نسخهPdfToolStripMenuItem, Me.ToolStripSeparator9, Me.دربارهماToolStripMenuItem})
        Me.راهنماToolStripMenuItem.Name = "راهنماToolStripMenuItem"
        Me.راهنماToolStripMenuItem.Size = New System.Drawing.Size(54, 22)
        Me.راهنماToolStripMenuItem.Text = "راهنما"
        '
        'نسخهHTMLToolStripMenuItem
        '
        Me.نسخهHTMLToolStripMenuItem.Name = "نسخهHTMLToolStripMenuItem"
        Me.نسخهHTMLToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.نسخهHTMLToolStripMenuItem.Text = "مشاهده"
        '
        'نسخهPdfToolStripMenuItem
        '
        Me.نسخهPdfToolStripMenuItem.Name = "نسخهPdfToolStripMenuItem"
        Me.نسخهPdfToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.نسخهPdfToolStripMenuItem.Text = "چاپ"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(122, 6)
        '
        'دربارهماToolStripMenuItem
        '
        Me.دربارهماToolStripMenuItem.Name = "دربارهماToolStripMenuItem"
        Me.دربارهماToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.دربارهماToolStripMenuItem.Text = "در باره ما"
        '
        'exit1
        '
        Me.exit1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exit1.Name = "exit1"
        Me.exit1.Size = New System.Drawing.Size(51, 22)
        Me.exit1.Text = "خروج"
        '
        'RibbonBar3
        '
        Me.RibbonBar3.AutoOverflowEnabled = True
        Me.RibbonBar3.Location = New System.Drawing.Point(0, 0)
        Me.RibbonBar3.Name = "RibbonBar3"
        Me.RibbonBar3.Size = New System.Drawing.Size(0, 0)
        Me.RibbonBar3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar3.TabIndex = 0
        '
        'ControlContainerItem1
        '
        Me.ControlContainerItem1.AllowItemResize = True
        Me.ControlContainerItem1.Control = Me.RibbonBar3
        Me.ControlContainerItem1.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.ControlContainerItem1.Name = "ControlContainerItem1"
        '
        'DockContainerItem5
        '
        Me.DockContainerItem5.Name = "DockContainerItem5"
        Me.DockContainerItem5.Text = "DockContainerItem5"
        '
        'DockContainerItem2
        '
        Me.DockContainerItem2.Name = "DockContainerItem2"
        Me.DockContainerItem2.Text = "DockContainerItem2"
        '
        'DockContainerItem4
        '
        Me.DockContainerItem4.Name = "DockContainerItem4"
        Me.DockContainerItem4.Text = "DockContainerItem4"
        '
        'DockContainerItem10
        '
        Me.DockContainerItem10.Name = "DockContainerItem10"
        Me.DockContainerItem10.Text = " حسابداری"
        '
        'DockContainerItem11
        '
        Me.DockContainerItem11.Name = "DockContainerItem11"
        Me.DockContainerItem11.Text = "خزانه داری"
        '
        'ButtonItem29
        '
        Me.ButtonItem29.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem29.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem29.ImagePaddingHorizontal = 8
        Me.ButtonItem29.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem29.Name = "ButtonItem29"
        Me.ButtonItem29.Text = "مقایسه ماهانه حساب ها"
        '
        'ButtonItem30
        '
        Me.ButtonItem30.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem30.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem30.ImagePaddingHorizontal = 8
        Me.ButtonItem30.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem30.Name = "ButtonItem30"
        Me.ButtonItem30.Text = "مقایسه سالانه حساب ها"
        '
        'ButtonItem31
        '
        Me.ButtonItem31.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem31.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem31.ImagePaddingHorizontal = 8
        Me.ButtonItem31.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem31.Name = "ButtonItem31"
        Me.ButtonItem31.Text = "سود و زیان "
        '
        'ButtonItem32
        '
        Me.ButtonItem32.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem32.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem32.ImagePaddingHorizontal = 8
        Me.ButtonItem32.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem32.Name = "ButtonItem32"
        Me.ButtonItem32.Text = "ترازنامه"
        '
        'DockContainerItem7
        '
        Me.DockContainerItem7.Name = "DockContainerItem7"
        Me.DockContainerItem7.Text = "DockContainerItem7"
        '
        'ControlContainerItem2
        '
        Me.ControlContainerItem2.AllowItemResize = False
        Me.ControlContainerItem2.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.ControlContainerItem2.Name = "ControlContainerItem2"
        '
        'DockContainerItem1
        '
        Me.DockContainerItem1.Name = "DockContainerItem1"
        Me.DockContainerItem1.Text = "DockContainerItem1"
        '
        'DockContainerItem3
        '
        Me.DockContainerItem3.Name = "DockContainerItem3"
        Me.DockContainerItem3.Text = "DockContainerItem3"
        '
        'DockContainerItem8
        '
        Me.DockContainerItem8.Name = "DockContainerItem8"
        Me.DockContainerItem8.Text = "DockContainerItem8"
        '
        'BubbleBar1
        '
        Me.BubbleBar1.Alignment = DevComponents.DotNetBar.eBubbleButtonAlignment.Bottom
        Me.BubbleBar1.AntiAlias = True
        Me.BubbleBar1.BackColor = System.Drawing.SystemColors.Highlight
        '
        '
        '
        Me.BubbleBar1.ButtonBackAreaStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BubbleBar1.ButtonBackAreaStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBar1.ButtonBackAreaStyle.BorderBottomWidth = 1
        Me.BubbleBar1.ButtonBackAreaStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.BubbleBar1.ButtonBackAreaStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBar1.ButtonBackAreaStyle.BorderLeftWidth = 1
        Me.BubbleBar1.ButtonBackAreaStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBar1.ButtonBackAreaStyle.BorderRightWidth = 1
        Me.BubbleBar1.ButtonBackAreaStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBar1.ButtonBackAreaStyle.BorderTopWidth = 1
        Me.BubbleBar1.ButtonBackAreaStyle.PaddingBottom = 3
        Me.BubbleBar1.ButtonBackAreaStyle.PaddingLeft = 3
        Me.BubbleBar1.ButtonBackAreaStyle.PaddingRight = 3
        Me.BubbleBar1.ButtonBackAreaStyle.PaddingTop = 3
        Me.BubbleBar1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BubbleBar1.ImageSizeLarge = New System.Drawing.Size(200, 200)
        Me.BubbleBar1.ImageSizeNormal = New System.Drawing.Size(24, 24)
        Me.BubbleBar1.Location = New System.Drawing.Point(264, 414)
        Me.BubbleBar1.MouseOverTabColors.BorderColor = System.Drawing.SystemColors.Highlight
        Me.BubbleBar1.Name = "BubbleBar1"
        Me.BubbleBar1.SelectedTab = Me.BubbleBarTab1
        Me.BubbleBar1.SelectedTabColors.BorderColor = System.Drawing.Color.Black
        Me.BubbleBar1.Size = New System.Drawing.Size(488, 31)
        Me.BubbleBar1.TabIndex = 72
        Me.BubbleBar1.Tabs.Add(Me.BubbleBarTab1)
        Me.BubbleBar1.TooltipOutlineColor = System.Drawing.SystemColors.InfoText
        Me.BubbleBar1.TooltipTextColor = System.Drawing.SystemColors.InfoText
        Me.BubbleBar1.Visible = False
        '
        'BubbleBarTab1
        '
        Me.BubbleBarTab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.BubbleBarTab1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.BubbleBarTab1.Buttons.AddRange(New DevComponents.DotNetBar.BubbleButton() {Me.BubbleButton4, Me.BubbleButton5, Me.BubbleButton6, Me.BubbleButton7})
        Me.BubbleBarTab1.DarkBorderColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BubbleBarTab1.LightBorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BubbleBarTab1.Name = "BubbleBarTab1"
        Me.BubbleBarTab1.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Blue
        Me.BubbleBarTab1.Text = ""
        Me.BubbleBarTab1.TextColor = System.Drawing.Color.Black
        '
        'BubbleButton4
        '
        Me.BubbleButton4.Image = CType(resources.GetObject("BubbleButton4.Image"), System.Drawing.Image)
        Me.BubbleButton4.ImageLarge = CType(resources.GetObject("BubbleButton4.ImageLarge"), System.Drawing.Image)
        Me.BubbleButton4.Name = "BubbleButton4"
        Me.BubbleButton4.TooltipText = "انتخاب سال مالی"
        '
        'BubbleButton5
        '
        Me.BubbleButton5.Image = CType(resources.GetObject("BubbleButton5.Image"), System.Drawing.Image)
        Me.BubbleButton5.ImageLarge = CType(resources.GetObject("BubbleButton5.ImageLarge"), System.Drawing.Image)
        Me.BubbleButton5.Name = "BubbleButton5"
        Me.BubbleButton5.TooltipText = "ثبت متمم بودجه "
        '
        'BubbleButton6
        '
        Me.BubbleButton6.Image = CType(resources.GetObject("BubbleButton6.Image"), System.Drawing.Image)
        Me.BubbleButton6.ImageLarge = CType(resources.GetObject("BubbleButton6.ImageLarge"), System.Drawing.Image)
        Me.BubbleButton6.Name = "BubbleButton6"
        Me.BubbleButton6.TooltipText = "ثبت بودجه "
        '
        'BubbleButton7
        '
        Me.BubbleButton7.Image = CType(resources.GetObject("BubbleButton7.Image"), System.Drawing.Image)
        Me.BubbleButton7.ImageLarge = CType(resources.GetObject("BubbleButton7.ImageLarge"), System.Drawing.Image)
        Me.BubbleButton7.Name = "BubbleButton7"
        Me.BubbleButton7.Tag = ""
        Me.BubbleButton7.TooltipText = "سند حسابداری"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToolStripTextBox1.Location = New System.Drawing.Point(310, 290)
        Me.ToolStripTextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox1.MaxLength = 30
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(200, 23)
        Me.ToolStripTextBox1.TabIndex = 71
        Me.ToolStripTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTextBox1.Visible = False
        '
        'ToolStripTextBox2
        '
        Me.ToolStripTextBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripTextBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToolStripTextBox2.Location = New System.Drawing.Point(310, 372)
        Me.ToolStripTextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox2.MaxLength = 30
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(107, 23)
        Me.ToolStripTextBox2.TabIndex = 67
        Me.ToolStripTextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTextBox2.Visible = False
        '
        'ToolStripTextBox3
        '
        Me.ToolStripTextBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripTextBox3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToolStripTextBox3.Location = New System.Drawing.Point(274, 332)
        Me.ToolStripTextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox3.MaxLength = 30
        Me.ToolStripTextBox3.Name = "ToolStripTextBox3"
        Me.ToolStripTextBox3.Size = New System.Drawing.Size(200, 23)
        Me.ToolStripTextBox3.TabIndex = 68
        Me.ToolStripTextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTextBox3.Visible = False
        '
        'ToolStripTextBox5
        '
        Me.ToolStripTextBox5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripTextBox5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToolStripTextBox5.Location = New System.Drawing.Point(300, 311)
        Me.ToolStripTextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox5.MaxLength = 30
        Me.ToolStripTextBox5.Name = "ToolStripTextBox5"
        Me.ToolStripTextBox5.Size = New System.Drawing.Size(213, 23)
        Me.ToolStripTextBox5.TabIndex = 70
        Me.ToolStripTextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTextBox5.Visible = False
        '
        'ToolStripTextBox4
        '
        Me.ToolStripTextBox4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripTextBox4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToolStripTextBox4.Location = New System.Drawing.Point(300, 259)
        Me.ToolStripTextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox4.MaxLength = 30
        Me.ToolStripTextBox4.Name = "ToolStripTextBox4"
        Me.ToolStripTextBox4.ShortcutsEnabled = False
        Me.ToolStripTextBox4.Size = New System.Drawing.Size(332, 23)
        Me.ToolStripTextBox4.TabIndex = 69
        Me.ToolStripTextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTextBox4.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(209, 97)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 30
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(47, 21)
        Me.TextBox1.TabIndex = 73
        Me.TextBox1.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Enabled = False
        Me.TextBox5.Location = New System.Drawing.Point(264, 97)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.MaxLength = 30
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(47, 21)
        Me.TextBox5.TabIndex = 74
        Me.TextBox5.Visible = False
        '
        'dlgFileOpenBackground
        '
        Me.dlgFileOpenBackground.FileName = "OpenFileDialog1"
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(194, 28)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(822, 668)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 66
        Me.PictureBox2.TabStop = False
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.DocumentName = "                                                                                                        مالی نمونه  " & _
            ""
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Black
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator26, Me.ToolStripStatusLabel1, Me.ToolStripSeparator25, Me.ToolStripStatusLabel7, Me.ToolStripSeparator18, Me.ToolStripStatusLabel2, Me.ToolStripSeparator24, Me.ToolStripStatusLabel8, Me.ToolStripSeparator19, Me.ToolStripStatusLabel3, Me.ToolStripSeparator23, Me.ToolStripStatusLabel6, Me.ToolStripSeparator20, Me.ToolStripStatusLabel4, Me.ToolStripSeparator22, Me.ToolStripStatusLabel9, Me.ToolStripSeparator21, Me.ToolStripStatusLabel5, Me.ToolStripSeparator7, Me.ToolStripStatusLabel10})
        Me.StatusStrip1.Location = New System.Drawing.Point(194, 673)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(822, 23)
        Me.StatusStrip1.TabIndex = 77
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(119, 18)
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
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(119, 18)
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
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(119, 18)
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
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(119, 18)
        Me.ToolStripStatusLabel4.Text = "ToolStripStatusLabel4"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(25, 18)
        Me.ToolStripStatusLabel9.Text = "      "
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(0, 18)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(125, 18)
        Me.ToolStripStatusLabel10.Text = "ToolStripStatusLabel10"
        '
        't_d_t
        '
        Me.t_d_t.Location = New System.Drawing.Point(797, 48)
        Me.t_d_t.Name = "t_d_t"
        Me.t_d_t.Size = New System.Drawing.Size(94, 21)
        Me.t_d_t.TabIndex = 78
        '
        't_d_s
        '
        Me.t_d_s.Location = New System.Drawing.Point(806, 97)
        Me.t_d_s.Name = "t_d_s"
        Me.t_d_s.Size = New System.Drawing.Size(95, 21)
        Me.t_d_s.TabIndex = 79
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
        Me.DotNetBarManager1.ParentForm = Nothing
        Me.DotNetBarManager1.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.DotNetBarManager1.RightDockSite = Me.DockSite2
        Me.DotNetBarManager1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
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
        Me.DockSite4.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.DockSite4.Location = New System.Drawing.Point(194, 696)
        Me.DockSite4.Name = "DockSite4"
        Me.DockSite4.Size = New System.Drawing.Size(822, 0)
        Me.DockSite4.TabIndex = 100
        Me.DockSite4.TabStop = False
        '
        'DockSite1
        '
        Me.DockSite1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite1.Controls.Add(Me.Bar1)
        Me.DockSite1.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite1.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer(New DevComponents.DotNetBar.DocumentBaseContainer() {New DevComponents.DotNetBar.DocumentBarContainer(Me.Bar1, 191, 696)}, DevComponents.DotNetBar.eOrientation.Horizontal)
        Me.DockSite1.Location = New System.Drawing.Point(0, 0)
        Me.DockSite1.MaximumSize = New System.Drawing.Size(194, 705)
        Me.DockSite1.Name = "DockSite1"
        Me.DockSite1.Size = New System.Drawing.Size(194, 696)
        Me.DockSite1.TabIndex = 97
        Me.DockSite1.TabStop = False
        '
        'Bar1
        '
        Me.Bar1.AccessibleDescription = "DotNetBar Bar (Bar1)"
        Me.Bar1.AccessibleName = "DotNetBar Bar"
        Me.Bar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar1.AutoHide = True
        Me.Bar1.CanDockBottom = False
        Me.Bar1.CanDockLeft = False
        Me.Bar1.CanDockRight = False
        Me.Bar1.CanDockTop = False
        Me.Bar1.CanUndock = False
        Me.Bar1.CloseSingleTab = True
        Me.Bar1.Controls.Add(Me.PanelDockContainer3)
        Me.Bar1.Controls.Add(Me.PanelDockContainer1)
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Bar1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar1.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.Office2003
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.DockContainerItem6, Me.DockContainerItem9})
        Me.Bar1.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.SelectedDockTab = 1
        Me.Bar1.Size = New System.Drawing.Size(191, 696)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Bar1.TabIndex = 0
        Me.Bar1.TabNavigation = True
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "             گزارشات"
        '
        'PanelDockContainer3
        '
        Me.PanelDockContainer3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelDockContainer3.Controls.Add(Me.SideBar1)
        Me.PanelDockContainer3.Location = New System.Drawing.Point(3, 26)
        Me.PanelDockContainer3.Name = "PanelDockContainer3"
        Me.PanelDockContainer3.Size = New System.Drawing.Size(185, 642)
        '
        '
        '
        Me.PanelDockContainer3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelDockContainer3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.PanelDockContainer3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelDockContainer3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelDockContainer3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer3.Style.GradientAngle = 90
        Me.PanelDockContainer3.StyleMouseDown.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer3.StyleMouseDown.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.PanelDockContainer3.StyleMouseDown.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.PanelDockContainer3.StyleMouseDown.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.PanelDockContainer3.StyleMouseDown.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedText
        Me.PanelDockContainer3.StyleMouseOver.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer3.StyleMouseOver.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotBackground
        Me.PanelDockContainer3.StyleMouseOver.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotBackground2
        Me.PanelDockContainer3.StyleMouseOver.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotBorder
        Me.PanelDockContainer3.StyleMouseOver.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotText
        Me.PanelDockContainer3.TabIndex = 2
        '
        'SideBar1
        '
        Me.SideBar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.SideBar1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SideBar1.BorderStyle = DevComponents.DotNetBar.eBorderType.None
        Me.SideBar1.ExpandedPanel = Me.SideBarPanelItem6
        Me.SideBar1.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.SideBar1.Location = New System.Drawing.Point(-1, 13)
        Me.SideBar1.Name = "SideBar1"
        Me.SideBar1.Panels.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SideBarPanelItem6})
        Me.SideBar1.Size = New System.Drawing.Size(186, 624)
        Me.SideBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.SideBar1.TabIndex = 14
        Me.SideBar1.Text = "SideBar1"
        Me.SideBar1.UseNativeDragDrop = True
        '
        'SideBarPanelItem6
        '
        Me.SideBarPanelItem6.FontBold = True
        Me.SideBarPanelItem6.Image = CType(resources.GetObject("SideBarPanelItem6.Image"), System.Drawing.Image)
        Me.SideBarPanelItem6.ItemImageSize = DevComponents.DotNetBar.eBarImageSize.Medium
        Me.SideBarPanelItem6.Name = "SideBarPanelItem6"
        Me.SideBarPanelItem6.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem24, Me.ButtonItem28, Me.ButtonItem33, Me.ButtonItem50, Me.ButtonItem58, Me.ButtonItem51, Me.ButtonItem57})
        Me.SideBarPanelItem6.Text = "دریافت"
        '
        'ButtonItem24
        '
        Me.ButtonItem24.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem24.HotFontBold = True
        Me.ButtonItem24.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem24.ImagePaddingHorizontal = 8
        Me.ButtonItem24.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem24.Name = "ButtonItem24"
        Me.ButtonItem24.Text = "دفتر اسناد دریافتنی"
        '
        'ButtonItem28
        '
        Me.ButtonItem28.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem28.HotFontBold = True
        Me.ButtonItem28.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem28.ImagePaddingHorizontal = 8
        Me.ButtonItem28.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem28.Name = "ButtonItem28"
        Me.ButtonItem28.Text = "گزارش سررسید چکها"
        '
        'ButtonItem33
        '
        Me.ButtonItem33.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem33.HotFontBold = True
        Me.ButtonItem33.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem33.ImagePaddingHorizontal = 8
        Me.ButtonItem33.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem33.Name = "ButtonItem33"
        Me.ButtonItem33.Text = "گزارش شورا"
        '
        'ButtonItem50
        '
        Me.ButtonItem50.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem50.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem50.ImagePaddingHorizontal = 8
        Me.ButtonItem50.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem50.Name = "ButtonItem50"
        Me.ButtonItem50.Text = "New Button"
        '
        'ButtonItem58
        '
        Me.ButtonItem58.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem58.ImagePaddingHorizontal = 8
        Me.ButtonItem58.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem58.Name = "ButtonItem58"
        Me.ButtonItem58.Text = "ButtonItem58"
        '
        'ButtonItem51
        '
        Me.ButtonItem51.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem51.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem51.ImagePaddingHorizontal = 8
        Me.ButtonItem51.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem51.Name = "ButtonItem51"
        Me.ButtonItem51.Text = "New Button"
        '
        'ButtonItem57
        '
        Me.ButtonItem57.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem57.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem57.ImagePaddingHorizontal = 8
        Me.ButtonItem57.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem57.Name = "ButtonItem57"
        Me.ButtonItem57.Text = "New Button"
        '
        'PanelDockContainer1
        '
        Me.PanelDockContainer1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelDockContainer1.Controls.Add(Me.PanelDockContainer2)
        Me.PanelDockContainer1.Location = New System.Drawing.Point(3, 26)
        Me.PanelDockContainer1.Name = "PanelDockContainer1"
        Me.PanelDockContainer1.Size = New System.Drawing.Size(185, 642)
        '
        '
        '
        Me.PanelDockContainer1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelDockContainer1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.PanelDockContainer1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelDockContainer1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer1.Style.GradientAngle = 90
        Me.PanelDockContainer1.TabIndex = 0
        '
        'PanelDockContainer2
        '
        Me.PanelDockContainer2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelDockContainer2.Controls.Add(Me.SideBar2)
        Me.PanelDockContainer2.Location = New System.Drawing.Point(-5, 0)
        Me.PanelDockContainer2.Name = "PanelDockContainer2"
        Me.PanelDockContainer2.Size = New System.Drawing.Size(194, 676)
        '
        '
        '
        Me.PanelDockContainer2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelDockContainer2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.PanelDockContainer2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelDockContainer2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer2.Style.GradientAngle = 90
        Me.PanelDockContainer2.TabIndex = 1
        '
        'SideBar2
        '
        Me.SideBar2.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.SideBar2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SideBar2.BorderStyle = DevComponents.DotNetBar.eBorderType.None
        Me.SideBar2.ExpandedPanel = Me.SideBarPanelItem9
        Me.SideBar2.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.SideBar2.Location = New System.Drawing.Point(5, 3)
        Me.SideBar2.Name = "SideBar2"
        Me.SideBar2.Panels.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SideBarPanelItem1, Me.SideBarPanelItem9, Me.SideBarPanelItem10, Me.SideBarPanelItem7, Me.SideBarPanelItem2, Me.SideBarPanelItem8, Me.SideBarPanelItem11, Me.SideBarPanelItem3, Me.SideBarPanelItem4})
        Me.SideBar2.Size = New System.Drawing.Size(186, 624)
        Me.SideBar2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.SideBar2.TabIndex = 13
        Me.SideBar2.Text = "SideBar2"
        Me.SideBar2.UseNativeDragDrop = True
        '
        'SideBarPanelItem9
        '
        Me.SideBarPanelItem9.FontBold = True
        Me.SideBarPanelItem9.Image = CType(resources.GetObject("SideBarPanelItem9.Image"), System.Drawing.Image)
        Me.SideBarPanelItem9.ItemImageSize = DevComponents.DotNetBar.eBarImageSize.Medium
        Me.SideBarPanelItem9.Name = "SideBarPanelItem9"
        Me.SideBarPanelItem9.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem8, Me.ButtonItem9, Me.ButtonItem10, Me.ButtonItem55, Me.ButtonItem56})
        Me.SideBarPanelItem9.Text = "گزارشات اسناد "
        '
        'ButtonItem8
        '
        Me.ButtonItem8.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem8.HotFontBold = True
        Me.ButtonItem8.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem8.ImagePaddingHorizontal = 8
        Me.ButtonItem8.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem8.Name = "ButtonItem8"
        Me.ButtonItem8.Text = "مرور اسناد حسابداری"
        '
        'ButtonItem9
        '
        Me.ButtonItem9.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem9.HotFontBold = True
        Me.ButtonItem9.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem9.ImagePaddingHorizontal = 8
        Me.ButtonItem9.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem9.Name = "ButtonItem9"
        Me.ButtonItem9.Text = "گزارش اسناد حسابداری "
        '
        'ButtonItem10
        '
        Me.ButtonItem10.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem10.HotFontBold = True
        Me.ButtonItem10.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem10.ImagePaddingHorizontal = 8
        Me.ButtonItem10.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem10.Name = "ButtonItem10"
        Me.ButtonItem10.Text = "چاپ اسناد "
        '
        'ButtonItem55
        '
        Me.ButtonItem55.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem55.ImagePaddingHorizontal = 8
        Me.ButtonItem55.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem55.Name = "ButtonItem55"
        Me.ButtonItem55.Text = "چاپ اسناد هزینه"
        '
        'ButtonItem56
        '
        Me.ButtonItem56.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem56.ImagePaddingHorizontal = 8
        Me.ButtonItem56.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem56.Name = "ButtonItem56"
        Me.ButtonItem56.Text = "اسناد حذف شده"
        '
        'SideBarPanelItem1
        '
        Me.SideBarPanelItem1.FontBold = True
        Me.SideBarPanelItem1.Image = CType(resources.GetObject("SideBarPanelItem1.Image"), System.Drawing.Image)
        Me.SideBarPanelItem1.ItemImageSize = DevComponents.DotNetBar.eBarImageSize.Medium
        Me.SideBarPanelItem1.Name = "SideBarPanelItem1"
        Me.SideBarPanelItem1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem3, Me.ButtonItem15, Me.ButtonItem16, Me.ButtonItem20, Me.ButtonItem21, Me.ButtonItem49})
        Me.SideBarPanelItem1.Text = "عملیات اسناد"
        '
        'ButtonItem3
        '
        Me.ButtonItem3.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem3.HotFontBold = True
        Me.ButtonItem3.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem3.ImagePaddingHorizontal = 8
        Me.ButtonItem3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.Text = "کنترل اسناد "
        '
        'ButtonItem15
        '
        Me.ButtonItem15.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem15.HotFontBold = True
        Me.ButtonItem15.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem15.ImagePaddingHorizontal = 8
        Me.ButtonItem15.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem15.Name = "ButtonItem15"
        Me.ButtonItem15.Text = "درج سند خالی "
        '
        'ButtonItem16
        '
        Me.ButtonItem16.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem16.HotFontBold = True
        Me.ButtonItem16.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem16.ImagePaddingHorizontal = 8
        Me.ButtonItem16.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem16.Name = "ButtonItem16"
        Me.ButtonItem16.Text = "شماره گذاری مجدد اسناد"
        '
        'ButtonItem20
        '
        Me.ButtonItem20.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem20.HotFontBold = True
        Me.ButtonItem20.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem20.ImagePaddingHorizontal = 8
        Me.ButtonItem20.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem20.Name = "ButtonItem20"
        Me.ButtonItem20.Text = "ثبت اسناد "
        '
        'ButtonItem21
        '
        Me.ButtonItem21.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem21.HotFontBold = True
        Me.ButtonItem21.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem21.ImagePaddingHorizontal = 8
        Me.ButtonItem21.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem21.Name = "ButtonItem21"
        Me.ButtonItem21.Text = "برگشت اسناد "
        '
        'ButtonItem49
        '
        Me.ButtonItem49.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem49.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem49.ImagePaddingHorizontal = 8
        Me.ButtonItem49.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem49.Name = "ButtonItem49"
        Me.ButtonItem49.Text = "ثبت اسناد"
        '
        'SideBarPanelItem10
        '
        Me.SideBarPanelItem10.FontBold = True
        Me.SideBarPanelItem10.Image = CType(resources.GetObject("SideBarPanelItem10.Image"), System.Drawing.Image)
        Me.SideBarPanelItem10.ItemImageSize = DevComponents.DotNetBar.eBarImageSize.Medium
        Me.SideBarPanelItem10.Name = "SideBarPanelItem10"
        Me.SideBarPanelItem10.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem37, Me.ButtonItem6, Me.ButtonItem7, Me.ButtonItem13, Me.ButtonItem17})
        Me.SideBarPanelItem10.Text = "گزارشات بودجه "
        '
        'ButtonItem37
        '
        Me.ButtonItem37.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem37.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem37.ImagePaddingHorizontal = 8
        Me.ButtonItem37.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem37.Name = "ButtonItem37"
        Me.ButtonItem37.Text = "بودجه"
        '
        'ButtonItem6
        '
        Me.ButtonItem6.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem6.HotFontBold = True
        Me.ButtonItem6.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem6.ImagePaddingHorizontal = 8
        Me.ButtonItem6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.PopupFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonItem6.Text = "دفتر اعتبارات "
        '
        'ButtonItem7
        '
        Me.ButtonItem7.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem7.HotFontBold = True
        Me.ButtonItem7.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem7.ImagePaddingHorizontal = 8
        Me.ButtonItem7.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem7.Name = "ButtonItem7"
        Me.ButtonItem7.Text = "تفریغ بودجه"
        '
        'ButtonItem13
        '
        Me.ButtonItem13.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem13.HotFontBold = True
        Me.ButtonItem13.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem13.ImagePaddingHorizontal = 8
        Me.ButtonItem13.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem13.Name = "ButtonItem13"
        Me.ButtonItem13.Text = "آمار درآمد وهزینه  "
        '
        'ButtonItem17
        '
        Me.ButtonItem17.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem17.ImagePaddingHorizontal = 8
        Me.ButtonItem17.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem17.Name = "ButtonItem17"
        Me.ButtonItem17.Text = "عملکرد  درآمد و هزینه"
        '
        'SideBarPanelItem7
        '
        Me.SideBarPanelItem7.FontBold = True
        Me.SideBarPanelItem7.Image = CType(resources.GetObject("SideBarPanelItem7.Image"), System.Drawing.Image)
        Me.SideBarPanelItem7.ItemImageSize = DevComponents.DotNetBar.eBarImageSize.Medium
        Me.SideBarPanelItem7.Name = "SideBarPanelItem7"
        Me.SideBarPanelItem7.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem11, Me.ButtonItem12, Me.ButtonItem22, Me.ButtonItem41, Me.ButtonItem42, Me.ButtonItem43})
        Me.SideBarPanelItem7.Text = "گزارشات دفاتر "
        '
        'ButtonItem11
        '
        Me.ButtonItem11.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem11.HotFontBold = True
        Me.ButtonItem11.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem11.ImagePaddingHorizontal = 8
        Me.ButtonItem11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem11.Name = "ButtonItem11"
        Me.ButtonItem11.Text = "دفتر روزنامه "
        '
        'ButtonItem12
        '
        Me.ButtonItem12.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem12.HotFontBold = True
        Me.ButtonItem12.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem12.ImagePaddingHorizontal = 8
        Me.ButtonItem12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem12.Name = "ButtonItem12"
        Me.ButtonItem12.Text = "دفاتر کل "
        '
        'ButtonItem22
        '
        Me.ButtonItem22.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem22.HotFontBold = True
        Me.ButtonItem22.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem22.ImagePaddingHorizontal = 8
        Me.ButtonItem22.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem22.Name = "ButtonItem22"
        Me.ButtonItem22.Text = "دفاتر معین "
        '
        'ButtonItem41
        '
        Me.ButtonItem41.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem41.HotFontBold = True
        Me.ButtonItem41.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem41.ImagePaddingHorizontal = 8
        Me.ButtonItem41.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem41.Name = "ButtonItem41"
        Me.ButtonItem41.Text = "دفاتر تفصیلی"
        '
        'ButtonItem42
        '
        Me.ButtonItem42.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem42.HotFontBold = True
        Me.ButtonItem42.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem42.ImagePaddingHorizontal = 8
        Me.ButtonItem42.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem42.Name = "ButtonItem42"
        Me.ButtonItem42.Text = "دفتر حساب وابسته"
        '
        'ButtonItem43
        '
        Me.ButtonItem43.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem43.ImagePaddingHorizontal = 8
        Me.ButtonItem43.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem43.Name = "ButtonItem43"
        Me.ButtonItem43.Text = "دفتر حساب مراکز هزینه"
        '
        'SideBarPanelItem2
        '
        Me.SideBarPanelItem2.FontBold = True
        Me.SideBarPanelItem2.HotFontBold = True
        Me.SideBarPanelItem2.Image = CType(resources.GetObject("SideBarPanelItem2.Image"), System.Drawing.Image)
        Me.SideBarPanelItem2.ItemImageSize = DevComponents.DotNetBar.eBarImageSize.Medium
        Me.SideBarPanelItem2.Name = "SideBarPanelItem2"
        Me.SideBarPanelItem2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem25, Me.ButtonItem26, Me.ButtonItem27, Me.ButtonItem44, Me.ButtonItem18, Me.ButtonItem19, Me.ButtonItem40, Me.ButtonItem38, Me.ButtonItem45, Me.ButtonItem46})
        Me.SideBarPanelItem2.Text = "گزارش تراز آزمایشی"
        '
        'ButtonItem25
        '
        Me.ButtonItem25.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem25.HotFontBold = True
        Me.ButtonItem25.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem25.ImagePaddingHorizontal = 8
        Me.ButtonItem25.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem25.Name = "ButtonItem25"
        Me.ButtonItem25.Text = "تراز  آزمایشی کل"
        '
        'ButtonItem26
        '
        Me.ButtonItem26.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem26.HotFontBold = True
        Me.ButtonItem26.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem26.ImagePaddingHorizontal = 8
        Me.ButtonItem26.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem26.Name = "ButtonItem26"
        Me.ButtonItem26.Text = "تراز  آزمایشی معین"
        '
        'ButtonItem27
        '
        Me.ButtonItem27.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem27.HotFontBold = True
        Me.ButtonItem27.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem27.ImagePaddingHorizontal = 8
        Me.ButtonItem27.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem27.Name = "ButtonItem27"
        Me.ButtonItem27.Text = "تراز  آزمایشی تفصیلی"
        '
        'ButtonItem44
        '
        Me.ButtonItem44.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem44.HotFontBold = True
        Me.ButtonItem44.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem44.ImagePaddingHorizontal = 8
        Me.ButtonItem44.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem44.Name = "ButtonItem44"
        Me.ButtonItem44.Text = "تراز حسابهای وابسته"
        '
        'ButtonItem18
        '
        Me.ButtonItem18.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem18.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem18.ImagePaddingHorizontal = 8
        Me.ButtonItem18.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem18.Name = "ButtonItem18"
        Me.ButtonItem18.Text = "تراز حساب وابسته"
        '
        'ButtonItem19
        '
        Me.ButtonItem19.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem19.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem19.ImagePaddingHorizontal = 8
        Me.ButtonItem19.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem19.Name = "ButtonItem19"
        Me.ButtonItem19.Text = "تراز جامع"
        '
        'ButtonItem40
        '
        Me.ButtonItem40.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem40.ImagePaddingHorizontal = 8
        Me.ButtonItem40.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem40.Name = "ButtonItem40"
        Me.ButtonItem40.Text = "مرور حساب"
        '
        'ButtonItem38
        '
        Me.ButtonItem38.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem38.ImagePaddingHorizontal = 8
        Me.ButtonItem38.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem38.Name = "ButtonItem38"
        Me.ButtonItem38.Text = "گزارش مقایسه ای"
        '
        'ButtonItem45
        '
        Me.ButtonItem45.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem45.ImagePaddingHorizontal = 8
        Me.ButtonItem45.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem45.Name = "ButtonItem45"
        Me.ButtonItem45.Text = "تراز حسابهای مراکز هزینه"
        '
        'ButtonItem46
        '
        Me.ButtonItem46.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem46.ImagePaddingHorizontal = 8
        Me.ButtonItem46.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem46.Name = "ButtonItem46"
        Me.ButtonItem46.Text = "تراز حساب مراکز هزینه"
        '
        'SideBarPanelItem8
        '
        Me.SideBarPanelItem8.FontBold = True
        Me.SideBarPanelItem8.Image = CType(resources.GetObject("SideBarPanelItem8.Image"), System.Drawing.Image)
        Me.SideBarPanelItem8.ItemImageSize = DevComponents.DotNetBar.eBarImageSize.Medium
        Me.SideBarPanelItem8.Name = "SideBarPanelItem8"
        Me.SideBarPanelItem8.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem14, Me.ButtonItem23})
        Me.SideBarPanelItem8.Text = "گزارشات مقایسه ای "
        Me.SideBarPanelItem8.Visible = False
        '
        'ButtonItem14
        '
        Me.ButtonItem14.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem14.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem14.ImagePaddingHorizontal = 8
        Me.ButtonItem14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem14.Name = "ButtonItem14"
        Me.ButtonItem14.Text = "مقایسه ماهانه حساب ها"
        '
        'ButtonItem23
        '
        Me.ButtonItem23.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem23.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem23.ImagePaddingHorizontal = 8
        Me.ButtonItem23.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem23.Name = "ButtonItem23"
        Me.ButtonItem23.Text = "مقایسه سالانه حساب ها"
        '
        'SideBarPanelItem11
        '
        Me.SideBarPanelItem11.FontBold = True
        Me.SideBarPanelItem11.Image = CType(resources.GetObject("SideBarPanelItem11.Image"), System.Drawing.Image)
        Me.SideBarPanelItem11.ItemImageSize = DevComponents.DotNetBar.eBarImageSize.Medium
        Me.SideBarPanelItem11.Name = "SideBarPanelItem11"
        Me.SideBarPanelItem11.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem34, Me.ButtonItem35, Me.ButtonItem52, Me.ButtonItem53, Me.ButtonItem54})
        Me.SideBarPanelItem11.Text = "صورت های مالی"
        Me.SideBarPanelItem11.Visible = False
        '
        'ButtonItem34
        '
        Me.ButtonItem34.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem34.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem34.ImagePaddingHorizontal = 8
        Me.ButtonItem34.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem34.Name = "ButtonItem34"
        Me.ButtonItem34.Text = "سود و زیان "
        '
        'ButtonItem35
        '
        Me.ButtonItem35.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem35.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem35.ImagePaddingHorizontal = 8
        Me.ButtonItem35.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem35.Name = "ButtonItem35"
        Me.ButtonItem35.Text = "ترازنامه"
        '
        'ButtonItem52
        '
        Me.ButtonItem52.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem52.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem52.ImagePaddingHorizontal = 8
        Me.ButtonItem52.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem52.Name = "ButtonItem52"
        Me.ButtonItem52.Text = "صورت وضعیت مالی"
        '
        'ButtonItem53
        '
        Me.ButtonItem53.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem53.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem53.ImagePaddingHorizontal = 8
        Me.ButtonItem53.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem53.Name = "ButtonItem53"
        Me.ButtonItem53.Text = "صورت دریافت و پرداخت"
        '
        'ButtonItem54
        '
        Me.ButtonItem54.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem54.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem54.ImagePaddingHorizontal = 8
        Me.ButtonItem54.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem54.Name = "ButtonItem54"
        Me.ButtonItem54.Text = "صورت جریان وجوه نقد"
        '
        'SideBarPanelItem3
        '
        Me.SideBarPanelItem3.FontBold = True
        Me.SideBarPanelItem3.Image = CType(resources.GetObject("SideBarPanelItem3.Image"), System.Drawing.Image)
        Me.SideBarPanelItem3.Name = "SideBarPanelItem3"
        Me.SideBarPanelItem3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem36, Me.ButtonItem47})
        Me.SideBarPanelItem3.Text = "گزارش دسته چکها"
        '
        'ButtonItem36
        '
        Me.ButtonItem36.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem36.HotFontBold = True
        Me.ButtonItem36.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem36.ImagePaddingHorizontal = 8
        Me.ButtonItem36.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem36.Name = "ButtonItem36"
        Me.ButtonItem36.Text = "مرور دسته چک"
        '
        'ButtonItem47
        '
        Me.ButtonItem47.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem47.HotFontBold = True
        Me.ButtonItem47.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem47.ImagePaddingHorizontal = 8
        Me.ButtonItem47.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem47.Name = "ButtonItem47"
        Me.ButtonItem47.Text = "دفتر چک"
        '
        'SideBarPanelItem4
        '
        Me.SideBarPanelItem4.FontBold = True
        Me.SideBarPanelItem4.Image = CType(resources.GetObject("SideBarPanelItem4.Image"), System.Drawing.Image)
        Me.SideBarPanelItem4.ItemImageSize = DevComponents.DotNetBar.eBarImageSize.Medium
        Me.SideBarPanelItem4.Name = "SideBarPanelItem4"
        Me.SideBarPanelItem4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem39})
        Me.SideBarPanelItem4.Text = "گزارش کاربران"
        '
        'ButtonItem39
        '
        Me.ButtonItem39.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem39.HotFontBold = True
        Me.ButtonItem39.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem39.ImagePaddingHorizontal = 8
        Me.ButtonItem39.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem39.Name = "ButtonItem39"
        Me.ButtonItem39.Text = "گزارش عملکرد کاربران "
        '
        'DockContainerItem6
        '
        Me.DockContainerItem6.Control = Me.PanelDockContainer1
        Me.DockContainerItem6.Name = "DockContainerItem6"
        Me.DockContainerItem6.Text = " حسابداری"
        '
        'DockContainerItem9
        '
        Me.DockContainerItem9.Control = Me.PanelDockContainer3
        Me.DockContainerItem9.Name = "DockContainerItem9"
        Me.DockContainerItem9.Text = "خزانه داری"
        '
        'DockSite2
        '
        Me.DockSite2.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite2.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite2.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.DockSite2.Location = New System.Drawing.Point(1016, 0)
        Me.DockSite2.Name = "DockSite2"
        Me.DockSite2.Size = New System.Drawing.Size(0, 696)
        Me.DockSite2.TabIndex = 98
        Me.DockSite2.TabStop = False
        '
        'DockSite8
        '
        Me.DockSite8.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite8.Location = New System.Drawing.Point(0, 696)
        Me.DockSite8.Name = "DockSite8"
        Me.DockSite8.Size = New System.Drawing.Size(1016, 0)
        Me.DockSite8.TabIndex = 104
        Me.DockSite8.TabStop = False
        '
        'DockSite5
        '
        Me.DockSite5.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite5.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite5.Location = New System.Drawing.Point(0, 0)
        Me.DockSite5.Name = "DockSite5"
        Me.DockSite5.Size = New System.Drawing.Size(0, 696)
        Me.DockSite5.TabIndex = 101
        Me.DockSite5.TabStop = False
        '
        'DockSite6
        '
        Me.DockSite6.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite6.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite6.Location = New System.Drawing.Point(1016, 0)
        Me.DockSite6.Name = "DockSite6"
        Me.DockSite6.Size = New System.Drawing.Size(0, 696)
        Me.DockSite6.TabIndex = 102
        Me.DockSite6.TabStop = False
        '
        'DockSite7
        '
        Me.DockSite7.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite7.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite7.Location = New System.Drawing.Point(0, 0)
        Me.DockSite7.Name = "DockSite7"
        Me.DockSite7.Size = New System.Drawing.Size(1016, 0)
        Me.DockSite7.TabIndex = 103
        Me.DockSite7.TabStop = False
        '
        'DockSite3
        '
        Me.DockSite3.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite3.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.DockSite3.Location = New System.Drawing.Point(194, 0)
        Me.DockSite3.Name = "DockSite3"
        Me.DockSite3.Size = New System.Drawing.Size(822, 0)
        Me.DockSite3.TabIndex = 99
        Me.DockSite3.TabStop = False
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 200
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 1800000
        '
        'ButtonItem48
        '
        Me.ButtonItem48.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem48.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem48.ImagePaddingHorizontal = 8
        Me.ButtonItem48.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem48.Name = "ButtonItem48"
        Me.ButtonItem48.Text = "حذف اسناد"
        '
        'Form_Main_mali_a1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 696)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.BubbleBar1)
        Me.Controls.Add(Me.ToolStripTextBox1)
        Me.Controls.Add(Me.ToolStripTextBox2)
        Me.Controls.Add(Me.ToolStripTextBox3)
        Me.Controls.Add(Me.ToolStripTextBox5)
        Me.Controls.Add(Me.ToolStripTextBox4)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.t_d_s)
        Me.Controls.Add(Me.t_d_t)
        Me.Controls.Add(Me.DockSite3)
        Me.Controls.Add(Me.DockSite4)
        Me.Controls.Add(Me.DockSite1)
        Me.Controls.Add(Me.DockSite2)
        Me.Controls.Add(Me.DockSite5)
        Me.Controls.Add(Me.DockSite6)
        Me.Controls.Add(Me.DockSite7)
        Me.Controls.Add(Me.DockSite8)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1022, 688)
        Me.Name = "Form_Main_mali_a1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مالی نمونه"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.BubbleBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.DockSite1.ResumeLayout(False)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bar1.ResumeLayout(False)
        Me.PanelDockContainer3.ResumeLayout(False)
        Me.PanelDockContainer1.ResumeLayout(False)
        Me.PanelDockContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
