Partial Class Frm_Main_payroll
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Main_payroll))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.ExplorerBarGroupItem1 = New DevComponents.DotNetBar.ExplorerBarGroupItem()
        Me.ButtonItem4 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem5 = New DevComponents.DotNetBar.ButtonItem()
        Me.ExplorerBarGroupItem2 = New DevComponents.DotNetBar.ExplorerBarGroupItem()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar3 = New DevComponents.DotNetBar.RibbonBar()
        Me.ControlContainerItem1 = New DevComponents.DotNetBar.ControlContainerItem()
        Me.DockContainerItem5 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockContainerItem2 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockContainerItem4 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockContainerItem7 = New DevComponents.DotNetBar.DockContainerItem()
        Me.ControlContainerItem2 = New DevComponents.DotNetBar.ControlContainerItem()
        Me.DockContainerItem1 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockContainerItem3 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockContainerItem8 = New DevComponents.DotNetBar.DockContainerItem()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.E_paeh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ایجادسالمالیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مشخصاتشهرداریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعرفسنواتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.معرفیشهرهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.معرفیبانکهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.جدولمالیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.اطلاعاتبیمهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.شیفتهایکاریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تقویمکاریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مراکزهزینهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.کارتساعتزنToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تنظیماتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sazeman = New System.Windows.Forms.ToolStripMenuItem()
        Me.واحدهایسازمانیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.پستهایسازمانیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مشاغلبیمهایToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.محلخدمتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.E_personal = New System.Windows.Forms.ToolStripMenuItem()
        Me.سازمانهایمرتبطToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.انواعاستخدامToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.مدرکتحصیلیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.رشتههایتحصیلیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.اطلاعاتپرسنلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.A_hogog = New System.Windows.Forms.ToolStripMenuItem()
        Me.معرفیکارکردToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.معرفیمزایاوکسواتToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.معرفیکسوراتToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.معرفیتعهداتکارفرماToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.معرفیوامToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.وامفردیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.وامگروهیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.معرفیوامToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.عیدیوپاداشToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ذخیرهسنواتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.معرفیذخیرهسنواتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تاریخمبنایمحاسبهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.اولدورهذخیرهسنواتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مرخصیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مجوزمرخصیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.معرفیمرخصیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.اولدورهمرخصیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.خصوصیاتعواملحقوقیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.وامToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.اطلاعاتورودیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.اطلاعاتپرسنلToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.وروداطلاعاتماهانهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.وروداطلاعاتماهانهگروهیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.عیدیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.اصلاحاطلاعاتورودیماهانهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.انواعحکمToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.حکمکارگزینیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.حکمانفرادیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.حکمگروهیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.حکمکسوروتعهداتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.انفرادیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.گروهیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.حکمماموریتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.سازمانهایمرتبطToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Asnad = New System.Windows.Forms.ToolStripMenuItem()
        Me.sanadeHogog = New System.Windows.Forms.ToolStripMenuItem()
        Me.PardakhteHogog = New System.Windows.Forms.ToolStripMenuItem()
        Me.سندپرداختعلیالحسابToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.سندپرداختمزایاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.pardakhteBinemah = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.pardakhteMaliat = New System.Windows.Forms.ToolStripMenuItem()
        Me.pardakhteBime = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.pardakhteEydi = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.AsnadSadershodeh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.راهنماToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tayin_magader_pish_farz = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ریستشبکهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.تهیهنسخهشتیبانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.بازیابینسخهپشتیبانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.خالیکردنپایگاهدادهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.بروزرسانیپایگاهدادهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mohasebat = New System.Windows.Forms.ToolStripMenuItem()
        Me.محاسبهحقوقToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.گزارشمعوقهحقوقToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.محاسبهذخیرهعیدیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.علیالحسابعیدیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.محاسبهعیدیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.محاسبهذخیرهسنواتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.محاسبهمرخصیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.لیستحقوقجهتبانکToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.محاسباتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.محاسبهمعوقهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.پرداختToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.پرداختبینماهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.پرداختحقوقToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.پرداختمالیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.پرداختبیمهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.پرداختعیدیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.rahnema = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.dlgFileOpenBackground = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.DockContainerItem6 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockContainerItem9 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockContainerItem10 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockSite5 = New DevComponents.DotNetBar.DockSite()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.DockContainerItem11 = New DevComponents.DotNetBar.DockContainerItem()
        Me.PanelDockContainer1 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.SideBar2 = New DevComponents.DotNetBar.SideBar()
        Me.SideBarPanelItem2 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem13 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem7 = New DevComponents.DotNetBar.ButtonItem()
        Me.SideBarPanelItem1 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem()
        Me.SideBarPanelItem8 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem30 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem29 = New DevComponents.DotNetBar.ButtonItem()
        Me.SideBarPanelItem7 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem11 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem12 = New DevComponents.DotNetBar.ButtonItem()
        Me.SideBarPanelItem9 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem14 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem10 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem9 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem8 = New DevComponents.DotNetBar.ButtonItem()
        Me.SideBarPanelItem4 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem39 = New DevComponents.DotNetBar.ButtonItem()
        Me.DockSite6 = New DevComponents.DotNetBar.DockSite()
        Me.ToolStripTextBox1 = New System.Windows.Forms.TextBox()
        Me.ToolStripTextBox2 = New System.Windows.Forms.TextBox()
        Me.ToolStripTextBox3 = New System.Windows.Forms.TextBox()
        Me.ToolStripTextBox5 = New System.Windows.Forms.TextBox()
        Me.ToolStripTextBox4 = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DotNetBarManager1 = New DevComponents.DotNetBar.DotNetBarManager(Me.components)
        Me.DockSite4 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite1 = New DevComponents.DotNetBar.DockSite()
        Me.Bar2 = New DevComponents.DotNetBar.Bar()
        Me.PanelDockContainer2 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.SideBar1 = New DevComponents.DotNetBar.SideBar()
        Me.SideBarPanelItem5 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem16 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem18 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem17 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem19 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem31 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem32 = New DevComponents.DotNetBar.ButtonItem()
        Me.SideBarPanelItem6 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem20 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem21 = New DevComponents.DotNetBar.ButtonItem()
        Me.SideBarPanelItem10 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem23 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem25 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem22 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem33 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem28 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem34 = New DevComponents.DotNetBar.ButtonItem()
        Me.SideBarPanelItem11 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem24 = New DevComponents.DotNetBar.ButtonItem()
        Me.SideBarPanelItem12 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem26 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem27 = New DevComponents.DotNetBar.ButtonItem()
        Me.SideBarPanelItem3 = New DevComponents.DotNetBar.SideBarPanelItem()
        Me.ButtonItem15 = New DevComponents.DotNetBar.ButtonItem()
        Me.DockContainerItem12 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockSite2 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite10 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite7 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite8 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite9 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite3 = New DevComponents.DotNetBar.DockSite()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.DockSite1.SuspendLayout()
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bar2.SuspendLayout()
        Me.PanelDockContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.DocumentName = "                                                                                                                          حقوق و دستمزد "
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Silver
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Transparent
        Me.OfficeFormAdorner1.TitleBarFont = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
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
        Me.ExplorerBarGroupItem1.StockStyle = DevComponents.DotNetBar.eExplorerBarStockStyle.Custom
        Me.ExplorerBarGroupItem1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem4, Me.ButtonItem5})
        Me.ExplorerBarGroupItem1.Text = "New Group"
        Me.ExplorerBarGroupItem1.TitleHotStyle.BackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem1.TitleHotStyle.BackColor2 = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem1.TitleHotStyle.CornerDiameter = 3
        Me.ExplorerBarGroupItem1.TitleHotStyle.CornerTypeTopLeft = DevComponents.DotNetBar.eCornerType.Rounded
        Me.ExplorerBarGroupItem1.TitleHotStyle.CornerTypeTopRight = DevComponents.DotNetBar.eCornerType.Rounded
        Me.ExplorerBarGroupItem1.TitleHotStyle.TextColor = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem1.TitleStyle.BackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem1.TitleStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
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
        Me.ButtonItem4.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.ButtonItem4.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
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
        Me.ButtonItem5.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.ButtonItem5.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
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
        Me.ExplorerBarGroupItem2.StockStyle = DevComponents.DotNetBar.eExplorerBarStockStyle.Custom
        Me.ExplorerBarGroupItem2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1, Me.ButtonItem2})
        Me.ExplorerBarGroupItem2.Text = "New Group"
        Me.ExplorerBarGroupItem2.TitleHotStyle.BackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem2.TitleHotStyle.BackColor2 = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem2.TitleHotStyle.CornerDiameter = 3
        Me.ExplorerBarGroupItem2.TitleHotStyle.CornerTypeTopLeft = DevComponents.DotNetBar.eCornerType.Rounded
        Me.ExplorerBarGroupItem2.TitleHotStyle.CornerTypeTopRight = DevComponents.DotNetBar.eCornerType.Rounded
        Me.ExplorerBarGroupItem2.TitleHotStyle.TextColor = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem2.TitleStyle.BackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem2.TitleStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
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
        Me.ButtonItem1.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.ButtonItem1.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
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
        Me.ButtonItem2.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.ButtonItem2.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem2.ImagePaddingHorizontal = 8
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.Text = "New Button"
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
        'MenuStrip2
        '
        Me.MenuStrip2.BackColor = System.Drawing.Color.Lavender
        Me.MenuStrip2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.E_paeh, Me.sazeman, Me.E_personal, Me.A_hogog, Me.اطلاعاتورودیToolStripMenuItem, Me.Asnad, Me.ToolStripMenuItem1, Me.mohasebat, Me.محاسباتToolStripMenuItem, Me.پرداختToolStripMenuItem, Me.rahnema})
        Me.MenuStrip2.Location = New System.Drawing.Point(217, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.MenuStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MenuStrip2.Size = New System.Drawing.Size(796, 26)
        Me.MenuStrip2.TabIndex = 47
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'E_paeh
        '
        Me.E_paeh.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ایجادسالمالیToolStripMenuItem, Me.مشخصاتشهرداریToolStripMenuItem, Me.تعرفسنواتToolStripMenuItem, Me.ToolStripSeparator1, Me.ToolStripSeparator3, Me.معرفیشهرهToolStripMenuItem, Me.معرفیبانکهاToolStripMenuItem, Me.جدولمالیاتToolStripMenuItem, Me.اطلاعاتبیمهToolStripMenuItem, Me.شیفتهایکاریToolStripMenuItem, Me.تقویمکاریToolStripMenuItem, Me.مراکزهزینهToolStripMenuItem, Me.ToolStripSeparator4, Me.کارتساعتزنToolStripMenuItem, Me.تنظیماتToolStripMenuItem})
        Me.E_paeh.Name = "E_paeh"
        Me.E_paeh.ShortcutKeyDisplayString = ""
        Me.E_paeh.Size = New System.Drawing.Size(91, 20)
        Me.E_paeh.Text = "اطلاعات پایه "
        '
        'ایجادسالمالیToolStripMenuItem
        '
        Me.ایجادسالمالیToolStripMenuItem.Name = "ایجادسالمالیToolStripMenuItem"
        Me.ایجادسالمالیToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ایجادسالمالیToolStripMenuItem.Text = "مدیریت سال مالی"
        '
        'مشخصاتشهرداریToolStripMenuItem
        '
        Me.مشخصاتشهرداریToolStripMenuItem.Name = "مشخصاتشهرداریToolStripMenuItem"
        Me.مشخصاتشهرداریToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.مشخصاتشهرداریToolStripMenuItem.Text = "مدیریت دهیاری"
        '
        'تعرفسنواتToolStripMenuItem
        '
        Me.تعرفسنواتToolStripMenuItem.Name = "تعرفسنواتToolStripMenuItem"
        Me.تعرفسنواتToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.تعرفسنواتToolStripMenuItem.Text = "تعرف سنوات"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(173, 6)
        Me.ToolStripSeparator1.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(173, 6)
        '
        'معرفیشهرهToolStripMenuItem
        '
        Me.معرفیشهرهToolStripMenuItem.Name = "معرفیشهرهToolStripMenuItem"
        Me.معرفیشهرهToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.معرفیشهرهToolStripMenuItem.Text = "معرفی شهرها"
        '
        'معرفیبانکهاToolStripMenuItem
        '
        Me.معرفیبانکهاToolStripMenuItem.Name = "معرفیبانکهاToolStripMenuItem"
        Me.معرفیبانکهاToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.معرفیبانکهاToolStripMenuItem.Text = "معرفی بانکها "
        '
        'جدولمالیاتToolStripMenuItem
        '
        Me.جدولمالیاتToolStripMenuItem.Name = "جدولمالیاتToolStripMenuItem"
        Me.جدولمالیاتToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.جدولمالیاتToolStripMenuItem.Text = "اطلاعات مالیات "
        '
        'اطلاعاتبیمهToolStripMenuItem
        '
        Me.اطلاعاتبیمهToolStripMenuItem.Name = "اطلاعاتبیمهToolStripMenuItem"
        Me.اطلاعاتبیمهToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.اطلاعاتبیمهToolStripMenuItem.Text = "اطلاعات بیمه "
        '
        'شیفتهایکاریToolStripMenuItem
        '
        Me.شیفتهایکاریToolStripMenuItem.Name = "شیفتهایکاریToolStripMenuItem"
        Me.شیفتهایکاریToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.شیفتهایکاریToolStripMenuItem.Text = "شیفت کاری "
        Me.شیفتهایکاریToolStripMenuItem.Visible = False
        '
        'تقویمکاریToolStripMenuItem
        '
        Me.تقویمکاریToolStripMenuItem.Name = "تقویمکاریToolStripMenuItem"
        Me.تقویمکاریToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.تقویمکاریToolStripMenuItem.Text = "تقویم کاری "
        '
        'مراکزهزینهToolStripMenuItem
        '
        Me.مراکزهزینهToolStripMenuItem.Name = "مراکزهزینهToolStripMenuItem"
        Me.مراکزهزینهToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.مراکزهزینهToolStripMenuItem.Text = "مراکز هزینه "
        Me.مراکزهزینهToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(173, 6)
        Me.ToolStripSeparator4.Visible = False
        '
        'کارتساعتزنToolStripMenuItem
        '
        Me.کارتساعتزنToolStripMenuItem.Name = "کارتساعتزنToolStripMenuItem"
        Me.کارتساعتزنToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.کارتساعتزنToolStripMenuItem.Text = "کارت ساعت زن "
        Me.کارتساعتزنToolStripMenuItem.Visible = False
        '
        'تنظیماتToolStripMenuItem
        '
        Me.تنظیماتToolStripMenuItem.Name = "تنظیماتToolStripMenuItem"
        Me.تنظیماتToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.تنظیماتToolStripMenuItem.Text = "تنظیمات"
        '
        'sazeman
        '
        Me.sazeman.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.واحدهایسازمانیToolStripMenuItem, Me.پستهایسازمانیToolStripMenuItem, Me.مشاغلبیمهایToolStripMenuItem, Me.محلخدمتToolStripMenuItem})
        Me.sazeman.Name = "sazeman"
        Me.sazeman.Size = New System.Drawing.Size(125, 20)
        Me.sazeman.Text = "سازمان و تشکیلات"
        '
        'واحدهایسازمانیToolStripMenuItem
        '
        Me.واحدهایسازمانیToolStripMenuItem.Name = "واحدهایسازمانیToolStripMenuItem"
        Me.واحدهایسازمانیToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.واحدهایسازمانیToolStripMenuItem.Text = "واحدهای سازمانی "
        '
        'پستهایسازمانیToolStripMenuItem
        '
        Me.پستهایسازمانیToolStripMenuItem.Name = "پستهایسازمانیToolStripMenuItem"
        Me.پستهایسازمانیToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.پستهایسازمانیToolStripMenuItem.Text = "پستهای سازمانی "
        '
        'مشاغلبیمهایToolStripMenuItem
        '
        Me.مشاغلبیمهایToolStripMenuItem.Name = "مشاغلبیمهایToolStripMenuItem"
        Me.مشاغلبیمهایToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.مشاغلبیمهایToolStripMenuItem.Text = "مشاغل "
        '
        'محلخدمتToolStripMenuItem
        '
        Me.محلخدمتToolStripMenuItem.Name = "محلخدمتToolStripMenuItem"
        Me.محلخدمتToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.محلخدمتToolStripMenuItem.Text = "محل خدمت"
        '
        'E_personal
        '
        Me.E_personal.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.سازمانهایمرتبطToolStripMenuItem1, Me.انواعاستخدامToolStripMenuItem1, Me.ToolStripSeparator33, Me.مدرکتحصیلیToolStripMenuItem, Me.رشتههایتحصیلیToolStripMenuItem, Me.ToolStripSeparator6, Me.اطلاعاتپرسنلToolStripMenuItem})
        Me.E_personal.Name = "E_personal"
        Me.E_personal.Size = New System.Drawing.Size(117, 20)
        Me.E_personal.Text = "اطلاعات پرسنلی "
        '
        'سازمانهایمرتبطToolStripMenuItem1
        '
        Me.سازمانهایمرتبطToolStripMenuItem1.Name = "سازمانهایمرتبطToolStripMenuItem1"
        Me.سازمانهایمرتبطToolStripMenuItem1.Size = New System.Drawing.Size(188, 22)
        Me.سازمانهایمرتبطToolStripMenuItem1.Text = "سازمانهای مرتبط"
        '
        'انواعاستخدامToolStripMenuItem1
        '
        Me.انواعاستخدامToolStripMenuItem1.Name = "انواعاستخدامToolStripMenuItem1"
        Me.انواعاستخدامToolStripMenuItem1.Size = New System.Drawing.Size(188, 22)
        Me.انواعاستخدامToolStripMenuItem1.Text = "انواع استخدام "
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(185, 6)
        '
        'مدرکتحصیلیToolStripMenuItem
        '
        Me.مدرکتحصیلیToolStripMenuItem.Name = "مدرکتحصیلیToolStripMenuItem"
        Me.مدرکتحصیلیToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.مدرکتحصیلیToolStripMenuItem.Text = "مدارک تحصیلی "
        '
        'رشتههایتحصیلیToolStripMenuItem
        '
        Me.رشتههایتحصیلیToolStripMenuItem.Name = "رشتههایتحصیلیToolStripMenuItem"
        Me.رشتههایتحصیلیToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.رشتههایتحصیلیToolStripMenuItem.Text = "رشته های تحصیلی "
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(185, 6)
        '
        'اطلاعاتپرسنلToolStripMenuItem
        '
        Me.اطلاعاتپرسنلToolStripMenuItem.Name = "اطلاعاتپرسنلToolStripMenuItem"
        Me.اطلاعاتپرسنلToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.اطلاعاتپرسنلToolStripMenuItem.Text = "اطلاعات پرسنل "
        '
        'A_hogog
        '
        Me.A_hogog.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.معرفیکارکردToolStripMenuItem, Me.معرفیمزایاوکسواتToolStripMenuItem1, Me.معرفیکسوراتToolStripMenuItem1, Me.معرفیتعهداتکارفرماToolStripMenuItem, Me.ToolStripSeparator14, Me.معرفیوامToolStripMenuItem, Me.عیدیوپاداشToolStripMenuItem, Me.ذخیرهسنواتToolStripMenuItem, Me.مرخصیToolStripMenuItem, Me.خصوصیاتعواملحقوقیToolStripMenuItem, Me.وامToolStripMenuItem})
        Me.A_hogog.Name = "A_hogog"
        Me.A_hogog.Size = New System.Drawing.Size(94, 20)
        Me.A_hogog.Text = "عوامل حقوق "
        '
        'معرفیکارکردToolStripMenuItem
        '
        Me.معرفیکارکردToolStripMenuItem.Name = "معرفیکارکردToolStripMenuItem"
        Me.معرفیکارکردToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.معرفیکارکردToolStripMenuItem.Text = "معرفی کارکرد"
        '
        'معرفیمزایاوکسواتToolStripMenuItem1
        '
        Me.معرفیمزایاوکسواتToolStripMenuItem1.Name = "معرفیمزایاوکسواتToolStripMenuItem1"
        Me.معرفیمزایاوکسواتToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.معرفیمزایاوکسواتToolStripMenuItem1.Text = "معرفی مزایا"
        '
        'معرفیکسوراتToolStripMenuItem1
        '
        Me.معرفیکسوراتToolStripMenuItem1.Name = "معرفیکسوراتToolStripMenuItem1"
        Me.معرفیکسوراتToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.معرفیکسوراتToolStripMenuItem1.Text = "معرفی کسورات"
        '
        'معرفیتعهداتکارفرماToolStripMenuItem
        '
        Me.معرفیتعهداتکارفرماToolStripMenuItem.Name = "معرفیتعهداتکارفرماToolStripMenuItem"
        Me.معرفیتعهداتکارفرماToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.معرفیتعهداتکارفرماToolStripMenuItem.Text = "معرفی تعهدات کارفرما"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(202, 6)
        '
        'معرفیوامToolStripMenuItem
        '
        Me.معرفیوامToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.وامفردیToolStripMenuItem, Me.وامگروهیToolStripMenuItem, Me.ToolStripSeparator7, Me.معرفیوامToolStripMenuItem1})
        Me.معرفیوامToolStripMenuItem.Name = "معرفیوامToolStripMenuItem"
        Me.معرفیوامToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.معرفیوامToolStripMenuItem.Text = " وام"
        '
        'وامفردیToolStripMenuItem
        '
        Me.وامفردیToolStripMenuItem.Name = "وامفردیToolStripMenuItem"
        Me.وامفردیToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.وامفردیToolStripMenuItem.Text = "وام"
        '
        'وامگروهیToolStripMenuItem
        '
        Me.وامگروهیToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.وامگروهیToolStripMenuItem.Name = "وامگروهیToolStripMenuItem"
        Me.وامگروهیToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.وامگروهیToolStripMenuItem.Text = "وام گروهی"
        Me.وامگروهیToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(131, 6)
        '
        'معرفیوامToolStripMenuItem1
        '
        Me.معرفیوامToolStripMenuItem1.Name = "معرفیوامToolStripMenuItem1"
        Me.معرفیوامToolStripMenuItem1.Size = New System.Drawing.Size(134, 22)
        Me.معرفیوامToolStripMenuItem1.Text = "معرفی وام"
        '
        'عیدیوپاداشToolStripMenuItem
        '
        Me.عیدیوپاداشToolStripMenuItem.Name = "عیدیوپاداشToolStripMenuItem"
        Me.عیدیوپاداشToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.عیدیوپاداشToolStripMenuItem.Text = "عیدی "
        Me.عیدیوپاداشToolStripMenuItem.Visible = False
        '
        'ذخیرهسنواتToolStripMenuItem
        '
        Me.ذخیرهسنواتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.معرفیذخیرهسنواتToolStripMenuItem, Me.تاریخمبنایمحاسبهToolStripMenuItem, Me.ToolStripSeparator21, Me.اولدورهذخیرهسنواتToolStripMenuItem})
        Me.ذخیرهسنواتToolStripMenuItem.Name = "ذخیرهسنواتToolStripMenuItem"
        Me.ذخیرهسنواتToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ذخیرهسنواتToolStripMenuItem.Text = "ذخیره سنوات"
        Me.ذخیرهسنواتToolStripMenuItem.Visible = False
        '
        'معرفیذخیرهسنواتToolStripMenuItem
        '
        Me.معرفیذخیرهسنواتToolStripMenuItem.Name = "معرفیذخیرهسنواتToolStripMenuItem"
        Me.معرفیذخیرهسنواتToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.معرفیذخیرهسنواتToolStripMenuItem.Text = "معرفی ذخیره سنوات"
        '
        'تاریخمبنایمحاسبهToolStripMenuItem
        '
        Me.تاریخمبنایمحاسبهToolStripMenuItem.Name = "تاریخمبنایمحاسبهToolStripMenuItem"
        Me.تاریخمبنایمحاسبهToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.تاریخمبنایمحاسبهToolStripMenuItem.Text = "تاریخ مبنای محاسبه"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(192, 6)
        '
        'اولدورهذخیرهسنواتToolStripMenuItem
        '
        Me.اولدورهذخیرهسنواتToolStripMenuItem.Name = "اولدورهذخیرهسنواتToolStripMenuItem"
        Me.اولدورهذخیرهسنواتToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.اولدورهذخیرهسنواتToolStripMenuItem.Text = "اول دوره ذخیره سنوات"
        '
        'مرخصیToolStripMenuItem
        '
        Me.مرخصیToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.مجوزمرخصیToolStripMenuItem, Me.معرفیمرخصیToolStripMenuItem, Me.ToolStripSeparator9, Me.اولدورهمرخصیToolStripMenuItem})
        Me.مرخصیToolStripMenuItem.Name = "مرخصیToolStripMenuItem"
        Me.مرخصیToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.مرخصیToolStripMenuItem.Text = "مرخصی"
        Me.مرخصیToolStripMenuItem.Visible = False
        '
        'مجوزمرخصیToolStripMenuItem
        '
        Me.مجوزمرخصیToolStripMenuItem.Name = "مجوزمرخصیToolStripMenuItem"
        Me.مجوزمرخصیToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.مجوزمرخصیToolStripMenuItem.Text = "مجوز مرخصی"
        '
        'معرفیمرخصیToolStripMenuItem
        '
        Me.معرفیمرخصیToolStripMenuItem.Name = "معرفیمرخصیToolStripMenuItem"
        Me.معرفیمرخصیToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.معرفیمرخصیToolStripMenuItem.Text = "معرفی مرخصی"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(163, 6)
        '
        'اولدورهمرخصیToolStripMenuItem
        '
        Me.اولدورهمرخصیToolStripMenuItem.Name = "اولدورهمرخصیToolStripMenuItem"
        Me.اولدورهمرخصیToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.اولدورهمرخصیToolStripMenuItem.Text = "اول دوره مرخصی"
        '
        'خصوصیاتعواملحقوقیToolStripMenuItem
        '
        Me.خصوصیاتعواملحقوقیToolStripMenuItem.Name = "خصوصیاتعواملحقوقیToolStripMenuItem"
        Me.خصوصیاتعواملحقوقیToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.خصوصیاتعواملحقوقیToolStripMenuItem.Text = "خصوصیات عوامل حقوق"
        '
        'وامToolStripMenuItem
        '
        Me.وامToolStripMenuItem.Name = "وامToolStripMenuItem"
        Me.وامToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.وامToolStripMenuItem.Text = "وام"
        '
        'اطلاعاتورودیToolStripMenuItem
        '
        Me.اطلاعاتورودیToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.اطلاعاتپرسنلToolStripMenuItem1, Me.وروداطلاعاتماهانهToolStripMenuItem, Me.وروداطلاعاتماهانهگروهیToolStripMenuItem, Me.عیدیToolStripMenuItem, Me.اصلاحاطلاعاتورودیماهانهToolStripMenuItem, Me.ToolStripSeparator18, Me.انواعحکمToolStripMenuItem, Me.حکمکارگزینیToolStripMenuItem, Me.حکمکسوروتعهداتToolStripMenuItem, Me.ToolStripSeparator17, Me.حکمماموریتToolStripMenuItem, Me.سازمانهایمرتبطToolStripMenuItem})
        Me.اطلاعاتورودیToolStripMenuItem.Name = "اطلاعاتورودیToolStripMenuItem"
        Me.اطلاعاتورودیToolStripMenuItem.Size = New System.Drawing.Size(100, 20)
        Me.اطلاعاتورودیToolStripMenuItem.Text = "اطلاعات ورودی"
        '
        'اطلاعاتپرسنلToolStripMenuItem1
        '
        Me.اطلاعاتپرسنلToolStripMenuItem1.Name = "اطلاعاتپرسنلToolStripMenuItem1"
        Me.اطلاعاتپرسنلToolStripMenuItem1.Size = New System.Drawing.Size(233, 22)
        Me.اطلاعاتپرسنلToolStripMenuItem1.Text = "اطلاعات پرسنل "
        '
        'وروداطلاعاتماهانهToolStripMenuItem
        '
        Me.وروداطلاعاتماهانهToolStripMenuItem.Name = "وروداطلاعاتماهانهToolStripMenuItem"
        Me.وروداطلاعاتماهانهToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.وروداطلاعاتماهانهToolStripMenuItem.Text = "ورود اطلاعات ماهانه فردی"
        '
        'وروداطلاعاتماهانهگروهیToolStripMenuItem
        '
        Me.وروداطلاعاتماهانهگروهیToolStripMenuItem.Name = "وروداطلاعاتماهانهگروهیToolStripMenuItem"
        Me.وروداطلاعاتماهانهگروهیToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.وروداطلاعاتماهانهگروهیToolStripMenuItem.Text = "ورود اطلاعات ماهانه گروهی"
        '
        'عیدیToolStripMenuItem
        '
        Me.عیدیToolStripMenuItem.Name = "عیدیToolStripMenuItem"
        Me.عیدیToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.عیدیToolStripMenuItem.Text = "عیدی"
        '
        'اصلاحاطلاعاتورودیماهانهToolStripMenuItem
        '
        Me.اصلاحاطلاعاتورودیماهانهToolStripMenuItem.Name = "اصلاحاطلاعاتورودیماهانهToolStripMenuItem"
        Me.اصلاحاطلاعاتورودیماهانهToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.اصلاحاطلاعاتورودیماهانهToolStripMenuItem.Text = " اصلاح اطلاعات ورودی ماهانه"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(230, 6)
        '
        'انواعحکمToolStripMenuItem
        '
        Me.انواعحکمToolStripMenuItem.Name = "انواعحکمToolStripMenuItem"
        Me.انواعحکمToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.انواعحکمToolStripMenuItem.Text = "انواع حکم"
        '
        'حکمکارگزینیToolStripMenuItem
        '
        Me.حکمکارگزینیToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.حکمانفرادیToolStripMenuItem, Me.حکمگروهیToolStripMenuItem})
        Me.حکمکارگزینیToolStripMenuItem.Name = "حکمکارگزینیToolStripMenuItem"
        Me.حکمکارگزینیToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.حکمکارگزینیToolStripMenuItem.Text = "حکم کارگزینی"
        '
        'حکمانفرادیToolStripMenuItem
        '
        Me.حکمانفرادیToolStripMenuItem.Name = "حکمانفرادیToolStripMenuItem"
        Me.حکمانفرادیToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.حکمانفرادیToolStripMenuItem.Text = "حکم انفرادی"
        Me.حکمانفرادیToolStripMenuItem.Visible = False
        '
        'حکمگروهیToolStripMenuItem
        '
        Me.حکمگروهیToolStripMenuItem.Name = "حکمگروهیToolStripMenuItem"
        Me.حکمگروهیToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.حکمگروهیToolStripMenuItem.Text = "حکم گروهی"
        Me.حکمگروهیToolStripMenuItem.Visible = False
        '
        'حکمکسوروتعهداتToolStripMenuItem
        '
        Me.حکمکسوروتعهداتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.انفرادیToolStripMenuItem, Me.گروهیToolStripMenuItem})
        Me.حکمکسوروتعهداتToolStripMenuItem.Name = "حکمکسوروتعهداتToolStripMenuItem"
        Me.حکمکسوروتعهداتToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.حکمکسوروتعهداتToolStripMenuItem.Text = "حکم کسور و تعهدات"
        '
        'انفرادیToolStripMenuItem
        '
        Me.انفرادیToolStripMenuItem.Name = "انفرادیToolStripMenuItem"
        Me.انفرادیToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.انفرادیToolStripMenuItem.Text = "حکم انفرادی"
        Me.انفرادیToolStripMenuItem.Visible = False
        '
        'گروهیToolStripMenuItem
        '
        Me.گروهیToolStripMenuItem.Name = "گروهیToolStripMenuItem"
        Me.گروهیToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.گروهیToolStripMenuItem.Text = "حکم گروهی"
        Me.گروهیToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(230, 6)
        Me.ToolStripSeparator17.Visible = False
        '
        'حکمماموریتToolStripMenuItem
        '
        Me.حکمماموریتToolStripMenuItem.Name = "حکمماموریتToolStripMenuItem"
        Me.حکمماموریتToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.حکمماموریتToolStripMenuItem.Text = "حکم ماموریت"
        '
        'سازمانهایمرتبطToolStripMenuItem
        '
        Me.سازمانهایمرتبطToolStripMenuItem.Name = "سازمانهایمرتبطToolStripMenuItem"
        Me.سازمانهایمرتبطToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.سازمانهایمرتبطToolStripMenuItem.Text = "سازمانهای مرتبط"
        '
        'Asnad
        '
        Me.Asnad.BackColor = System.Drawing.Color.Lavender
        Me.Asnad.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sanadeHogog, Me.PardakhteHogog, Me.سندپرداختعلیالحسابToolStripMenuItem, Me.سندپرداختمزایاToolStripMenuItem, Me.ToolStripSeparator12, Me.pardakhteBinemah, Me.ToolStripSeparator30, Me.pardakhteMaliat, Me.pardakhteBime, Me.ToolStripSeparator31, Me.pardakhteEydi, Me.ToolStripSeparator32, Me.AsnadSadershodeh})
        Me.Asnad.Name = "Asnad"
        Me.Asnad.Size = New System.Drawing.Size(51, 20)
        Me.Asnad.Text = "اسناد"
        '
        'sanadeHogog
        '
        Me.sanadeHogog.Name = "sanadeHogog"
        Me.sanadeHogog.Size = New System.Drawing.Size(223, 22)
        Me.sanadeHogog.Text = "سند حقوق"
        '
        'PardakhteHogog
        '
        Me.PardakhteHogog.Name = "PardakhteHogog"
        Me.PardakhteHogog.Size = New System.Drawing.Size(223, 22)
        Me.PardakhteHogog.Text = "سند پرداخت حقوق"
        '
        'سندپرداختعلیالحسابToolStripMenuItem
        '
        Me.سندپرداختعلیالحسابToolStripMenuItem.Name = "سندپرداختعلیالحسابToolStripMenuItem"
        Me.سندپرداختعلیالحسابToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.سندپرداختعلیالحسابToolStripMenuItem.Text = "سند پرداخت علی الحساب"
        '
        'سندپرداختمزایاToolStripMenuItem
        '
        Me.سندپرداختمزایاToolStripMenuItem.Name = "سندپرداختمزایاToolStripMenuItem"
        Me.سندپرداختمزایاToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.سندپرداختمزایاToolStripMenuItem.Text = "سند پرداخت مزایا"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(220, 6)
        Me.ToolStripSeparator12.Visible = False
        '
        'pardakhteBinemah
        '
        Me.pardakhteBinemah.Name = "pardakhteBinemah"
        Me.pardakhteBinemah.Size = New System.Drawing.Size(223, 22)
        Me.pardakhteBinemah.Text = "پرداخت بین ماه"
        Me.pardakhteBinemah.Visible = False
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(220, 6)
        '
        'pardakhteMaliat
        '
        Me.pardakhteMaliat.Name = "pardakhteMaliat"
        Me.pardakhteMaliat.Size = New System.Drawing.Size(223, 22)
        Me.pardakhteMaliat.Text = "پرداخت مالیات"
        '
        'pardakhteBime
        '
        Me.pardakhteBime.Name = "pardakhteBime"
        Me.pardakhteBime.Size = New System.Drawing.Size(223, 22)
        Me.pardakhteBime.Text = "پرداخت بیمه"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(220, 6)
        Me.ToolStripSeparator31.Visible = False
        '
        'pardakhteEydi
        '
        Me.pardakhteEydi.Name = "pardakhteEydi"
        Me.pardakhteEydi.Size = New System.Drawing.Size(223, 22)
        Me.pardakhteEydi.Text = "پرداخت عیدی"
        Me.pardakhteEydi.Visible = False
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(220, 6)
        Me.ToolStripSeparator32.Visible = False
        '
        'AsnadSadershodeh
        '
        Me.AsnadSadershodeh.Name = "AsnadSadershodeh"
        Me.AsnadSadershodeh.Size = New System.Drawing.Size(223, 22)
        Me.AsnadSadershodeh.Text = "اسناد صادر شده"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.راهنماToolStripMenuItem, Me.tayin_magader_pish_farz, Me.ToolStripSeparator2, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripSeparator8, Me.ریستشبکهToolStripMenuItem, Me.ToolStripSeparator10, Me.تهیهنسخهشتیبانToolStripMenuItem, Me.بازیابینسخهپشتیبانToolStripMenuItem, Me.خالیکردنپایگاهدادهToolStripMenuItem, Me.بروزرسانیپایگاهدادهToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(60, 20)
        Me.ToolStripMenuItem1.Text = "امکانات"
        '
        'راهنماToolStripMenuItem
        '
        Me.راهنماToolStripMenuItem.Name = "راهنماToolStripMenuItem"
        Me.راهنماToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.راهنماToolStripMenuItem.Text = "راهنما"
        Me.راهنماToolStripMenuItem.Visible = False
        '
        'tayin_magader_pish_farz
        '
        Me.tayin_magader_pish_farz.Name = "tayin_magader_pish_farz"
        Me.tayin_magader_pish_farz.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.tayin_magader_pish_farz.Size = New System.Drawing.Size(252, 22)
        Me.tayin_magader_pish_farz.Text = "تعیین مقادیر پیش فرض"
        Me.tayin_magader_pish_farz.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(249, 6)
        Me.ToolStripSeparator2.Visible = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(252, 22)
        Me.ToolStripMenuItem2.Text = "تعریف کاربر"
        Me.ToolStripMenuItem2.Visible = False
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(252, 22)
        Me.ToolStripMenuItem3.Text = "تغییر رمز کاربر"
        Me.ToolStripMenuItem3.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(249, 6)
        Me.ToolStripSeparator8.Visible = False
        '
        'ریستشبکهToolStripMenuItem
        '
        Me.ریستشبکهToolStripMenuItem.Name = "ریستشبکهToolStripMenuItem"
        Me.ریستشبکهToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.ریستشبکهToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ریستشبکهToolStripMenuItem.Text = "باز کردن قفل شبکه"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(249, 6)
        Me.ToolStripSeparator10.Visible = False
        '
        'تهیهنسخهشتیبانToolStripMenuItem
        '
        Me.تهیهنسخهشتیبانToolStripMenuItem.Name = "تهیهنسخهشتیبانToolStripMenuItem"
        Me.تهیهنسخهشتیبانToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.تهیهنسخهشتیبانToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.تهیهنسخهشتیبانToolStripMenuItem.Text = "تهیه نسخه پشتیبان"
        Me.تهیهنسخهشتیبانToolStripMenuItem.Visible = False
        '
        'بازیابینسخهپشتیبانToolStripMenuItem
        '
        Me.بازیابینسخهپشتیبانToolStripMenuItem.Name = "بازیابینسخهپشتیبانToolStripMenuItem"
        Me.بازیابینسخهپشتیبانToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.بازیابینسخهپشتیبانToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.بازیابینسخهپشتیبانToolStripMenuItem.Text = "بازیابی نسخه پشتیبان"
        Me.بازیابینسخهپشتیبانToolStripMenuItem.Visible = False
        '
        'خالیکردنپایگاهدادهToolStripMenuItem
        '
        Me.خالیکردنپایگاهدادهToolStripMenuItem.Name = "خالیکردنپایگاهدادهToolStripMenuItem"
        Me.خالیکردنپایگاهدادهToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.خالیکردنپایگاهدادهToolStripMenuItem.Text = "خالی کردن پایگاه داده"
        '
        'بروزرسانیپایگاهدادهToolStripMenuItem
        '
        Me.بروزرسانیپایگاهدادهToolStripMenuItem.Name = "بروزرسانیپایگاهدادهToolStripMenuItem"
        Me.بروزرسانیپایگاهدادهToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.بروزرسانیپایگاهدادهToolStripMenuItem.Text = "بروز رسانی پایگاه داده"
        Me.بروزرسانیپایگاهدادهToolStripMenuItem.Visible = False
        '
        'mohasebat
        '
        Me.mohasebat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.محاسبهحقوقToolStripMenuItem, Me.گزارشمعوقهحقوقToolStripMenuItem, Me.ToolStripSeparator13, Me.محاسبهذخیرهعیدیToolStripMenuItem, Me.علیالحسابعیدیToolStripMenuItem, Me.محاسبهعیدیToolStripMenuItem, Me.ToolStripSeparator19, Me.محاسبهذخیرهسنواتToolStripMenuItem, Me.محاسبهمرخصیToolStripMenuItem, Me.لیستحقوقجهتبانکToolStripMenuItem})
        Me.mohasebat.Name = "mohasebat"
        Me.mohasebat.Size = New System.Drawing.Size(67, 20)
        Me.mohasebat.Text = "گزارشات"
        Me.mohasebat.Visible = False
        '
        'محاسبهحقوقToolStripMenuItem
        '
        Me.محاسبهحقوقToolStripMenuItem.Name = "محاسبهحقوقToolStripMenuItem"
        Me.محاسبهحقوقToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.محاسبهحقوقToolStripMenuItem.Text = "گزارش حقوق"
        '
        'گزارشمعوقهحقوقToolStripMenuItem
        '
        Me.گزارشمعوقهحقوقToolStripMenuItem.Name = "گزارشمعوقهحقوقToolStripMenuItem"
        Me.گزارشمعوقهحقوقToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.گزارشمعوقهحقوقToolStripMenuItem.Text = "گزارش معوقه حقوق"
        Me.گزارشمعوقهحقوقToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(206, 6)
        Me.ToolStripSeparator13.Visible = False
        '
        'محاسبهذخیرهعیدیToolStripMenuItem
        '
        Me.محاسبهذخیرهعیدیToolStripMenuItem.Name = "محاسبهذخیرهعیدیToolStripMenuItem"
        Me.محاسبهذخیرهعیدیToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.محاسبهذخیرهعیدیToolStripMenuItem.Text = "محاسبه ذخیره عیدی"
        Me.محاسبهذخیرهعیدیToolStripMenuItem.Visible = False
        '
        'علیالحسابعیدیToolStripMenuItem
        '
        Me.علیالحسابعیدیToolStripMenuItem.Name = "علیالحسابعیدیToolStripMenuItem"
        Me.علیالحسابعیدیToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.علیالحسابعیدیToolStripMenuItem.Text = "علی الحساب عیدی"
        Me.علیالحسابعیدیToolStripMenuItem.Visible = False
        '
        'محاسبهعیدیToolStripMenuItem
        '
        Me.محاسبهعیدیToolStripMenuItem.Name = "محاسبهعیدیToolStripMenuItem"
        Me.محاسبهعیدیToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.محاسبهعیدیToolStripMenuItem.Text = "محاسبه عیدی"
        Me.محاسبهعیدیToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(206, 6)
        Me.ToolStripSeparator19.Visible = False
        '
        'محاسبهذخیرهسنواتToolStripMenuItem
        '
        Me.محاسبهذخیرهسنواتToolStripMenuItem.Name = "محاسبهذخیرهسنواتToolStripMenuItem"
        Me.محاسبهذخیرهسنواتToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.محاسبهذخیرهسنواتToolStripMenuItem.Text = "محاسبه ذخیره سنوات"
        Me.محاسبهذخیرهسنواتToolStripMenuItem.Visible = False
        '
        'محاسبهمرخصیToolStripMenuItem
        '
        Me.محاسبهمرخصیToolStripMenuItem.Name = "محاسبهمرخصیToolStripMenuItem"
        Me.محاسبهمرخصیToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.محاسبهمرخصیToolStripMenuItem.Text = "محاسبه مرخصی"
        Me.محاسبهمرخصیToolStripMenuItem.Visible = False
        '
        'لیستحقوقجهتبانکToolStripMenuItem
        '
        Me.لیستحقوقجهتبانکToolStripMenuItem.Name = "لیستحقوقجهتبانکToolStripMenuItem"
        Me.لیستحقوقجهتبانکToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.لیستحقوقجهتبانکToolStripMenuItem.Text = "لیست حقوق جهت بانک"
        '
        'محاسباتToolStripMenuItem
        '
        Me.محاسباتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.محاسبهمعوقهToolStripMenuItem})
        Me.محاسباتToolStripMenuItem.Name = "محاسباتToolStripMenuItem"
        Me.محاسباتToolStripMenuItem.Size = New System.Drawing.Size(73, 20)
        Me.محاسباتToolStripMenuItem.Text = "محاسبات"
        Me.محاسباتToolStripMenuItem.Visible = False
        '
        'محاسبهمعوقهToolStripMenuItem
        '
        Me.محاسبهمعوقهToolStripMenuItem.Name = "محاسبهمعوقهToolStripMenuItem"
        Me.محاسبهمعوقهToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.محاسبهمعوقهToolStripMenuItem.Text = "محاسبه معوقه حقوق"
        '
        'پرداختToolStripMenuItem
        '
        Me.پرداختToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.پرداختبینماهToolStripMenuItem, Me.پرداختحقوقToolStripMenuItem, Me.ToolStripSeparator15, Me.پرداختمالیاتToolStripMenuItem, Me.پرداختبیمهToolStripMenuItem, Me.ToolStripSeparator16, Me.پرداختعیدیToolStripMenuItem})
        Me.پرداختToolStripMenuItem.Name = "پرداختToolStripMenuItem"
        Me.پرداختToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.پرداختToolStripMenuItem.Text = "پرداخت"
        Me.پرداختToolStripMenuItem.Visible = False
        '
        'پرداختبینماهToolStripMenuItem
        '
        Me.پرداختبینماهToolStripMenuItem.Name = "پرداختبینماهToolStripMenuItem"
        Me.پرداختبینماهToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.پرداختبینماهToolStripMenuItem.Text = "پرداخت بین ماه"
        Me.پرداختبینماهToolStripMenuItem.Visible = False
        '
        'پرداختحقوقToolStripMenuItem
        '
        Me.پرداختحقوقToolStripMenuItem.Name = "پرداختحقوقToolStripMenuItem"
        Me.پرداختحقوقToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.پرداختحقوقToolStripMenuItem.Text = "پرداخت حقوق"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(156, 6)
        '
        'پرداختمالیاتToolStripMenuItem
        '
        Me.پرداختمالیاتToolStripMenuItem.Name = "پرداختمالیاتToolStripMenuItem"
        Me.پرداختمالیاتToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.پرداختمالیاتToolStripMenuItem.Text = "پرداخت مالیات"
        '
        'پرداختبیمهToolStripMenuItem
        '
        Me.پرداختبیمهToolStripMenuItem.Name = "پرداختبیمهToolStripMenuItem"
        Me.پرداختبیمهToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.پرداختبیمهToolStripMenuItem.Text = "پرداخت بیمه"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(156, 6)
        '
        'پرداختعیدیToolStripMenuItem
        '
        Me.پرداختعیدیToolStripMenuItem.Name = "پرداختعیدیToolStripMenuItem"
        Me.پرداختعیدیToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.پرداختعیدیToolStripMenuItem.Text = "پرداخت عیدی"
        '
        'rahnema
        '
        Me.rahnema.Name = "rahnema"
        Me.rahnema.Size = New System.Drawing.Size(54, 20)
        Me.rahnema.Text = "راهنما"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'dlgFileOpenBackground
        '
        Me.dlgFileOpenBackground.FileName = "OpenFileDialog1"
        '
        'DockContainerItem6
        '
        Me.DockContainerItem6.Name = "DockContainerItem6"
        Me.DockContainerItem6.Text = "DockContainerItem6"
        '
        'DockContainerItem9
        '
        Me.DockContainerItem9.Name = "DockContainerItem9"
        Me.DockContainerItem9.Text = "DockContainerItem9"
        '
        'DockContainerItem10
        '
        Me.DockContainerItem10.Name = "DockContainerItem10"
        Me.DockContainerItem10.Text = "DockContainerItem10"
        '
        'DockSite5
        '
        Me.DockSite5.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite5.Location = New System.Drawing.Point(404, 0)
        Me.DockSite5.Name = "DockSite5"
        Me.DockSite5.Size = New System.Drawing.Size(0, 0)
        Me.DockSite5.TabIndex = 0
        Me.DockSite5.TabStop = False
        '
        'Bar1
        '
        Me.Bar1.DockSide = DevComponents.DotNetBar.eDockSide.Top
        Me.Bar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(0, 24)
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.Bar1.TabIndex = 0
        Me.Bar1.TabStop = False
        '
        'DockContainerItem11
        '
        Me.DockContainerItem11.Name = "DockContainerItem11"
        '
        'PanelDockContainer1
        '
        Me.PanelDockContainer1.Location = New System.Drawing.Point(0, 0)
        Me.PanelDockContainer1.Name = "PanelDockContainer1"
        Me.PanelDockContainer1.Size = New System.Drawing.Size(200, 100)
        Me.PanelDockContainer1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelDockContainer1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelDockContainer1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelDockContainer1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelDockContainer1.Style.GradientAngle = 90
        Me.PanelDockContainer1.TabIndex = 0
        '
        'SideBar2
        '
        Me.SideBar2.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.SideBar2.ExpandedPanel = Nothing
        Me.SideBar2.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.SideBar2.Location = New System.Drawing.Point(0, 0)
        Me.SideBar2.Name = "SideBar2"
        Me.SideBar2.Size = New System.Drawing.Size(0, 0)
        Me.SideBar2.TabIndex = 0
        '
        'SideBarPanelItem2
        '
        Me.SideBarPanelItem2.Name = "SideBarPanelItem2"
        '
        'ButtonItem13
        '
        Me.ButtonItem13.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem13.ImagePaddingHorizontal = 8
        Me.ButtonItem13.Name = "ButtonItem13"
        '
        'ButtonItem7
        '
        Me.ButtonItem7.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem7.ImagePaddingHorizontal = 8
        Me.ButtonItem7.Name = "ButtonItem7"
        '
        'SideBarPanelItem1
        '
        Me.SideBarPanelItem1.Name = "SideBarPanelItem1"
        '
        'ButtonItem6
        '
        Me.ButtonItem6.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem6.ImagePaddingHorizontal = 8
        Me.ButtonItem6.Name = "ButtonItem6"
        '
        'ButtonItem3
        '
        Me.ButtonItem3.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem3.ImagePaddingHorizontal = 8
        Me.ButtonItem3.Name = "ButtonItem3"
        '
        'SideBarPanelItem8
        '
        Me.SideBarPanelItem8.Name = "SideBarPanelItem8"
        '
        'ButtonItem30
        '
        Me.ButtonItem30.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem30.ImagePaddingHorizontal = 8
        Me.ButtonItem30.Name = "ButtonItem30"
        '
        'ButtonItem29
        '
        Me.ButtonItem29.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem29.ImagePaddingHorizontal = 8
        Me.ButtonItem29.Name = "ButtonItem29"
        '
        'SideBarPanelItem7
        '
        Me.SideBarPanelItem7.Name = "SideBarPanelItem7"
        '
        'ButtonItem11
        '
        Me.ButtonItem11.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem11.ImagePaddingHorizontal = 8
        Me.ButtonItem11.Name = "ButtonItem11"
        '
        'ButtonItem12
        '
        Me.ButtonItem12.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem12.ImagePaddingHorizontal = 8
        Me.ButtonItem12.Name = "ButtonItem12"
        '
        'SideBarPanelItem9
        '
        Me.SideBarPanelItem9.Name = "SideBarPanelItem9"
        '
        'ButtonItem14
        '
        Me.ButtonItem14.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem14.ImagePaddingHorizontal = 8
        Me.ButtonItem14.Name = "ButtonItem14"
        '
        'ButtonItem10
        '
        Me.ButtonItem10.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem10.ImagePaddingHorizontal = 8
        Me.ButtonItem10.Name = "ButtonItem10"
        '
        'ButtonItem9
        '
        Me.ButtonItem9.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem9.ImagePaddingHorizontal = 8
        Me.ButtonItem9.Name = "ButtonItem9"
        '
        'ButtonItem8
        '
        Me.ButtonItem8.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem8.ImagePaddingHorizontal = 8
        Me.ButtonItem8.Name = "ButtonItem8"
        '
        'SideBarPanelItem4
        '
        Me.SideBarPanelItem4.Name = "SideBarPanelItem4"
        '
        'ButtonItem39
        '
        Me.ButtonItem39.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem39.ImagePaddingHorizontal = 8
        Me.ButtonItem39.Name = "ButtonItem39"
        '
        'DockSite6
        '
        Me.DockSite6.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite6.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite6.Location = New System.Drawing.Point(217, 0)
        Me.DockSite6.Name = "DockSite6"
        Me.DockSite6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DockSite6.Size = New System.Drawing.Size(0, 708)
        Me.DockSite6.TabIndex = 64
        Me.DockSite6.TabStop = False
        Me.DockSite6.Text = "ئدذذذ"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToolStripTextBox1.Location = New System.Drawing.Point(254, 554)
        Me.ToolStripTextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox1.MaxLength = 30
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(53, 23)
        Me.ToolStripTextBox1.TabIndex = 82
        Me.ToolStripTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTextBox1.Visible = False
        '
        'ToolStripTextBox2
        '
        Me.ToolStripTextBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripTextBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToolStripTextBox2.Location = New System.Drawing.Point(254, 638)
        Me.ToolStripTextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox2.MaxLength = 30
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(53, 23)
        Me.ToolStripTextBox2.TabIndex = 78
        Me.ToolStripTextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTextBox2.Visible = False
        '
        'ToolStripTextBox3
        '
        Me.ToolStripTextBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripTextBox3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToolStripTextBox3.Location = New System.Drawing.Point(254, 610)
        Me.ToolStripTextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox3.MaxLength = 30
        Me.ToolStripTextBox3.Name = "ToolStripTextBox3"
        Me.ToolStripTextBox3.Size = New System.Drawing.Size(53, 23)
        Me.ToolStripTextBox3.TabIndex = 79
        Me.ToolStripTextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTextBox3.Visible = False
        '
        'ToolStripTextBox5
        '
        Me.ToolStripTextBox5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripTextBox5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToolStripTextBox5.Location = New System.Drawing.Point(254, 582)
        Me.ToolStripTextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox5.MaxLength = 30
        Me.ToolStripTextBox5.Name = "ToolStripTextBox5"
        Me.ToolStripTextBox5.Size = New System.Drawing.Size(53, 23)
        Me.ToolStripTextBox5.TabIndex = 81
        Me.ToolStripTextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTextBox5.Visible = False
        '
        'ToolStripTextBox4
        '
        Me.ToolStripTextBox4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripTextBox4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToolStripTextBox4.Location = New System.Drawing.Point(254, 526)
        Me.ToolStripTextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox4.MaxLength = 30
        Me.ToolStripTextBox4.Name = "ToolStripTextBox4"
        Me.ToolStripTextBox4.ShortcutsEnabled = False
        Me.ToolStripTextBox4.Size = New System.Drawing.Size(53, 23)
        Me.ToolStripTextBox4.TabIndex = 80
        Me.ToolStripTextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTextBox4.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(217, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(796, 708)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 83
        Me.PictureBox2.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator26, Me.ToolStripStatusLabel1, Me.ToolStripSeparator25, Me.ToolStripStatusLabel7, Me.ToolStripSeparator11, Me.ToolStripStatusLabel2, Me.ToolStripSeparator24, Me.ToolStripStatusLabel8, Me.ToolStripSeparator20, Me.ToolStripStatusLabel3, Me.ToolStripSeparator23, Me.ToolStripStatusLabel6, Me.ToolStripSeparator22, Me.ToolStripStatusLabel4, Me.ToolStripSeparator27, Me.ToolStripStatusLabel9, Me.ToolStripSeparator28, Me.ToolStripStatusLabel5, Me.ToolStripSeparator29, Me.ToolStripStatusLabel10})
        Me.StatusStrip1.Location = New System.Drawing.Point(217, 685)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(796, 23)
        Me.StatusStrip1.TabIndex = 88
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
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 23)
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
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 23)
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
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(119, 18)
        Me.ToolStripStatusLabel4.Text = "ToolStripStatusLabel4"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(25, 18)
        Me.ToolStripStatusLabel9.Text = "      "
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(0, 18)
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(125, 18)
        Me.ToolStripStatusLabel10.Text = "ToolStripStatusLabel10"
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
        Me.DotNetBarManager1.RightDockSite = Me.DockSite2
        Me.DotNetBarManager1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.DotNetBarManager1.ToolbarBottomDockSite = Me.DockSite10
        Me.DotNetBarManager1.ToolbarLeftDockSite = Me.DockSite7
        Me.DotNetBarManager1.ToolbarRightDockSite = Me.DockSite8
        Me.DotNetBarManager1.ToolbarTopDockSite = Me.DockSite9
        Me.DotNetBarManager1.TopDockSite = Me.DockSite3
        '
        'DockSite4
        '
        Me.DockSite4.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite4.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.DockSite4.Location = New System.Drawing.Point(217, 708)
        Me.DockSite4.Name = "DockSite4"
        Me.DockSite4.Size = New System.Drawing.Size(796, 0)
        Me.DockSite4.TabIndex = 96
        Me.DockSite4.TabStop = False
        '
        'DockSite1
        '
        Me.DockSite1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite1.Controls.Add(Me.Bar2)
        Me.DockSite1.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite1.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer(New DevComponents.DotNetBar.DocumentBaseContainer() {New DevComponents.DotNetBar.DocumentBarContainer(Me.Bar2, 214, 708)}, DevComponents.DotNetBar.eOrientation.Horizontal)
        Me.DockSite1.Location = New System.Drawing.Point(0, 0)
        Me.DockSite1.Name = "DockSite1"
        Me.DockSite1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DockSite1.Size = New System.Drawing.Size(217, 708)
        Me.DockSite1.TabIndex = 93
        Me.DockSite1.TabStop = False
        Me.DockSite1.Text = "ئدذذذ"
        '
        'Bar2
        '
        Me.Bar2.AccessibleDescription = "DotNetBar Bar (Bar2)"
        Me.Bar2.AccessibleName = "DotNetBar Bar"
        Me.Bar2.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar2.AutoHide = True
        Me.Bar2.CanCustomize = False
        Me.Bar2.CanDockBottom = False
        Me.Bar2.CanDockLeft = False
        Me.Bar2.CanDockRight = False
        Me.Bar2.CanDockTab = False
        Me.Bar2.CanDockTop = False
        Me.Bar2.CanUndock = False
        Me.Bar2.CloseSingleTab = True
        Me.Bar2.Controls.Add(Me.PanelDockContainer2)
        Me.Bar2.DockOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.Bar2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar2.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.Caption
        Me.Bar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.DockContainerItem12})
        Me.Bar2.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Bar2.Location = New System.Drawing.Point(0, 0)
        Me.Bar2.Name = "Bar2"
        Me.Bar2.Size = New System.Drawing.Size(214, 708)
        Me.Bar2.Stretch = True
        Me.Bar2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Bar2.TabIndex = 0
        Me.Bar2.TabStop = False
        Me.Bar2.Text = "              گزارشات "
        '
        'PanelDockContainer2
        '
        Me.PanelDockContainer2.AllowDrop = True
        Me.PanelDockContainer2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelDockContainer2.Controls.Add(Me.SideBar1)
        Me.PanelDockContainer2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PanelDockContainer2.Location = New System.Drawing.Point(3, 26)
        Me.PanelDockContainer2.Name = "PanelDockContainer2"
        Me.PanelDockContainer2.Size = New System.Drawing.Size(208, 679)
        Me.PanelDockContainer2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelDockContainer2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelDockContainer2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelDockContainer2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelDockContainer2.Style.GradientAngle = 90
        Me.PanelDockContainer2.TabIndex = 0
        '
        'SideBar1
        '
        Me.SideBar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.SideBar1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SideBar1.BorderStyle = DevComponents.DotNetBar.eBorderType.None
        Me.SideBar1.Cursor = System.Windows.Forms.Cursors.Default
        Me.SideBar1.ExpandedPanel = Me.SideBarPanelItem5
        Me.SideBar1.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.SideBar1.Location = New System.Drawing.Point(5, 3)
        Me.SideBar1.Name = "SideBar1"
        Me.SideBar1.Panels.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SideBarPanelItem5, Me.SideBarPanelItem6, Me.SideBarPanelItem10, Me.SideBarPanelItem11, Me.SideBarPanelItem12, Me.SideBarPanelItem3})
        Me.SideBar1.Size = New System.Drawing.Size(200, 491)
        Me.SideBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.SideBar1.TabIndex = 13
        Me.SideBar1.Text = "SideBar1"
        Me.SideBar1.UseNativeDragDrop = True
        Me.SideBar1.UsingSystemColors = True
        '
        'SideBarPanelItem5
        '
        Me.SideBarPanelItem5.FontBold = True
        Me.SideBarPanelItem5.Image = CType(resources.GetObject("SideBarPanelItem5.Image"), System.Drawing.Image)
        Me.SideBarPanelItem5.ItemImageSize = DevComponents.DotNetBar.eBarImageSize.Medium
        Me.SideBarPanelItem5.Name = "SideBarPanelItem5"
        Me.SideBarPanelItem5.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem16, Me.ButtonItem18, Me.ButtonItem17, Me.ButtonItem19, Me.ButtonItem31, Me.ButtonItem32})
        Me.SideBarPanelItem5.Text = "لیست و فیش حقوق"
        '
        'ButtonItem16
        '
        Me.ButtonItem16.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem16.HotFontBold = True
        Me.ButtonItem16.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem16.ImagePaddingHorizontal = 8
        Me.ButtonItem16.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem16.Name = "ButtonItem16"
        Me.ButtonItem16.Text = "لیست حقوق و فیش ماهانه"
        '
        'ButtonItem18
        '
        Me.ButtonItem18.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem18.HotFontBold = True
        Me.ButtonItem18.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem18.ImagePaddingHorizontal = 8
        Me.ButtonItem18.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem18.Name = "ButtonItem18"
        Me.ButtonItem18.Text = "لیست سالیانه"
        '
        'ButtonItem17
        '
        Me.ButtonItem17.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem17.HotFontBold = True
        Me.ButtonItem17.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem17.ImagePaddingHorizontal = 8
        Me.ButtonItem17.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem17.Name = "ButtonItem17"
        Me.ButtonItem17.Text = "لیست حقوق شخص "
        '
        'ButtonItem19
        '
        Me.ButtonItem19.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem19.HotFontBold = True
        Me.ButtonItem19.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem19.ImagePaddingHorizontal = 8
        Me.ButtonItem19.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem19.Name = "ButtonItem19"
        Me.ButtonItem19.Text = "لیست عوامل حقوق"
        '
        'ButtonItem31
        '
        Me.ButtonItem31.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem31.HotFontBold = True
        Me.ButtonItem31.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem31.ImagePaddingHorizontal = 8
        Me.ButtonItem31.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem31.Name = "ButtonItem31"
        Me.ButtonItem31.Text = "آیتم های عوامل حقوق"
        '
        'ButtonItem32
        '
        Me.ButtonItem32.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem32.HotFontBold = True
        Me.ButtonItem32.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem32.ImagePaddingHorizontal = 8
        Me.ButtonItem32.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem32.Name = "ButtonItem32"
        Me.ButtonItem32.Text = "خصوصیات عوامل حقوق"
        '
        'SideBarPanelItem6
        '
        Me.SideBarPanelItem6.FontBold = True
        Me.SideBarPanelItem6.Image = CType(resources.GetObject("SideBarPanelItem6.Image"), System.Drawing.Image)
        Me.SideBarPanelItem6.ItemImageSize = DevComponents.DotNetBar.eBarImageSize.Medium
        Me.SideBarPanelItem6.Name = "SideBarPanelItem6"
        Me.SideBarPanelItem6.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem20, Me.ButtonItem21})
        Me.SideBarPanelItem6.Text = "کارکرد - احکام"
        Me.SideBarPanelItem6.Visible = False
        '
        'ButtonItem20
        '
        Me.ButtonItem20.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem20.HotFontBold = True
        Me.ButtonItem20.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem20.ImagePaddingHorizontal = 8
        Me.ButtonItem20.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem20.Name = "ButtonItem20"
        Me.ButtonItem20.Text = "کارکرد پرسنل"
        '
        'ButtonItem21
        '
        Me.ButtonItem21.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem21.HotFontBold = True
        Me.ButtonItem21.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem21.ImagePaddingHorizontal = 8
        Me.ButtonItem21.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem21.Name = "ButtonItem21"
        Me.ButtonItem21.Text = "احکام پرسنل"
        '
        'SideBarPanelItem10
        '
        Me.SideBarPanelItem10.FontBold = True
        Me.SideBarPanelItem10.Image = CType(resources.GetObject("SideBarPanelItem10.Image"), System.Drawing.Image)
        Me.SideBarPanelItem10.ItemImageSize = DevComponents.DotNetBar.eBarImageSize.Medium
        Me.SideBarPanelItem10.Name = "SideBarPanelItem10"
        Me.SideBarPanelItem10.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem23, Me.ButtonItem25, Me.ButtonItem22, Me.ButtonItem33, Me.ButtonItem28, Me.ButtonItem34})
        Me.SideBarPanelItem10.Text = "تهیه دیسکت"
        '
        'ButtonItem23
        '
        Me.ButtonItem23.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem23.HotFontBold = True
        Me.ButtonItem23.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem23.ImagePaddingHorizontal = 8
        Me.ButtonItem23.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem23.Name = "ButtonItem23"
        Me.ButtonItem23.Text = "بیمه تامین اجتماعی"
        '
        'ButtonItem25
        '
        Me.ButtonItem25.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem25.HotFontBold = True
        Me.ButtonItem25.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem25.ImagePaddingHorizontal = 8
        Me.ButtonItem25.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem25.Name = "ButtonItem25"
        Me.ButtonItem25.Text = "دارایی "
        '
        'ButtonItem22
        '
        Me.ButtonItem22.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem22.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem22.ImagePaddingHorizontal = 8
        Me.ButtonItem22.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem22.Name = "ButtonItem22"
        Me.ButtonItem22.Text = "بانک ملی"
        '
        'ButtonItem33
        '
        Me.ButtonItem33.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem33.ImagePaddingHorizontal = 8
        Me.ButtonItem33.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem33.Name = "ButtonItem33"
        Me.ButtonItem33.Text = "پس انداز"
        '
        'ButtonItem28
        '
        Me.ButtonItem28.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem28.ImagePaddingHorizontal = 8
        Me.ButtonItem28.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem28.Name = "ButtonItem28"
        Me.ButtonItem28.Text = "بازنشستگی"
        '
        'ButtonItem34
        '
        Me.ButtonItem34.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem34.ImagePaddingHorizontal = 8
        Me.ButtonItem34.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem34.Name = "ButtonItem34"
        Me.ButtonItem34.Text = "بیمه خدمات درمانی"
        '
        'SideBarPanelItem11
        '
        Me.SideBarPanelItem11.FontBold = True
        Me.SideBarPanelItem11.Image = CType(resources.GetObject("SideBarPanelItem11.Image"), System.Drawing.Image)
        Me.SideBarPanelItem11.Name = "SideBarPanelItem11"
        Me.SideBarPanelItem11.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem24})
        Me.SideBarPanelItem11.Text = "مالیات"
        Me.SideBarPanelItem11.Visible = False
        '
        'ButtonItem24
        '
        Me.ButtonItem24.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem24.HotFontBold = True
        Me.ButtonItem24.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem24.ImagePaddingHorizontal = 8
        Me.ButtonItem24.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem24.Name = "ButtonItem24"
        Me.ButtonItem24.Text = "لیست مالیات "
        '
        'SideBarPanelItem12
        '
        Me.SideBarPanelItem12.FontBold = True
        Me.SideBarPanelItem12.Image = CType(resources.GetObject("SideBarPanelItem12.Image"), System.Drawing.Image)
        Me.SideBarPanelItem12.Name = "SideBarPanelItem12"
        Me.SideBarPanelItem12.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem26, Me.ButtonItem27})
        Me.SideBarPanelItem12.Text = "بانکها"
        Me.SideBarPanelItem12.Visible = False
        '
        'ButtonItem26
        '
        Me.ButtonItem26.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem26.HotFontBold = True
        Me.ButtonItem26.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem26.ImagePaddingHorizontal = 8
        Me.ButtonItem26.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem26.Name = "ButtonItem26"
        Me.ButtonItem26.Text = "لیست بانکها"
        '
        'ButtonItem27
        '
        Me.ButtonItem27.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem27.HotFontBold = True
        Me.ButtonItem27.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem27.ImagePaddingHorizontal = 8
        Me.ButtonItem27.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem27.Name = "ButtonItem27"
        Me.ButtonItem27.Text = "دیسکت بانکها"
        Me.ButtonItem27.Visible = False
        '
        'SideBarPanelItem3
        '
        Me.SideBarPanelItem3.FontBold = True
        Me.SideBarPanelItem3.Image = CType(resources.GetObject("SideBarPanelItem3.Image"), System.Drawing.Image)
        Me.SideBarPanelItem3.ItemImageSize = DevComponents.DotNetBar.eBarImageSize.Medium
        Me.SideBarPanelItem3.Name = "SideBarPanelItem3"
        Me.SideBarPanelItem3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem15})
        Me.SideBarPanelItem3.Text = "گزارش کاربران"
        Me.SideBarPanelItem3.Visible = False
        '
        'ButtonItem15
        '
        Me.ButtonItem15.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem15.HotFontBold = True
        Me.ButtonItem15.ImageListSizeSelection = CType(-1, DevComponents.DotNetBar.eButtonImageListSelection)
        Me.ButtonItem15.ImagePaddingHorizontal = 8
        Me.ButtonItem15.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem15.Name = "ButtonItem15"
        Me.ButtonItem15.Text = "عملکرد کاربران "
        '
        'DockContainerItem12
        '
        Me.DockContainerItem12.Control = Me.PanelDockContainer2
        Me.DockContainerItem12.Name = "DockContainerItem12"
        Me.DockContainerItem12.Text = "گزارشات  حقوق  و  دستمزد   "
        '
        'DockSite2
        '
        Me.DockSite2.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite2.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite2.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.DockSite2.Location = New System.Drawing.Point(1013, 0)
        Me.DockSite2.Name = "DockSite2"
        Me.DockSite2.Size = New System.Drawing.Size(0, 708)
        Me.DockSite2.TabIndex = 94
        Me.DockSite2.TabStop = False
        '
        'DockSite10
        '
        Me.DockSite10.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite10.Location = New System.Drawing.Point(0, 708)
        Me.DockSite10.Name = "DockSite10"
        Me.DockSite10.Size = New System.Drawing.Size(1013, 0)
        Me.DockSite10.TabIndex = 100
        Me.DockSite10.TabStop = False
        '
        'DockSite7
        '
        Me.DockSite7.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite7.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite7.Location = New System.Drawing.Point(0, 0)
        Me.DockSite7.Name = "DockSite7"
        Me.DockSite7.Size = New System.Drawing.Size(0, 708)
        Me.DockSite7.TabIndex = 97
        Me.DockSite7.TabStop = False
        '
        'DockSite8
        '
        Me.DockSite8.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite8.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite8.Location = New System.Drawing.Point(1013, 0)
        Me.DockSite8.Name = "DockSite8"
        Me.DockSite8.Size = New System.Drawing.Size(0, 708)
        Me.DockSite8.TabIndex = 98
        Me.DockSite8.TabStop = False
        '
        'DockSite9
        '
        Me.DockSite9.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite9.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite9.Location = New System.Drawing.Point(0, 0)
        Me.DockSite9.Name = "DockSite9"
        Me.DockSite9.Size = New System.Drawing.Size(1013, 0)
        Me.DockSite9.TabIndex = 99
        Me.DockSite9.TabStop = False
        '
        'DockSite3
        '
        Me.DockSite3.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite3.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.DockSite3.Location = New System.Drawing.Point(217, 0)
        Me.DockSite3.Name = "DockSite3"
        Me.DockSite3.Size = New System.Drawing.Size(796, 0)
        Me.DockSite3.TabIndex = 95
        Me.DockSite3.TabStop = False
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 200
        '
        'Frm_Main_payroll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1013, 708)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.DockSite5)
        Me.Controls.Add(Me.DockSite6)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.DockSite3)
        Me.Controls.Add(Me.DockSite4)
        Me.Controls.Add(Me.DockSite1)
        Me.Controls.Add(Me.DockSite2)
        Me.Controls.Add(Me.DockSite7)
        Me.Controls.Add(Me.DockSite8)
        Me.Controls.Add(Me.DockSite9)
        Me.Controls.Add(Me.DockSite10)
        Me.Controls.Add(Me.ToolStripTextBox1)
        Me.Controls.Add(Me.ToolStripTextBox2)
        Me.Controls.Add(Me.ToolStripTextBox3)
        Me.Controls.Add(Me.ToolStripTextBox5)
        Me.Controls.Add(Me.ToolStripTextBox4)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Main_payroll"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "حقوق دستمزد"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.DockSite1.ResumeLayout(False)
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bar2.ResumeLayout(False)
        Me.PanelDockContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
