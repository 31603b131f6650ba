Partial Class Form_main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ToolStripTextBox5 = New System.Windows.Forms.TextBox
        Me.ToolStripTextBox4 = New System.Windows.Forms.TextBox
        Me.ToolStripTextBox3 = New System.Windows.Forms.TextBox
        Me.ToolStripTextBox2 = New System.Windows.Forms.TextBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.tarif = New System.Windows.Forms.ToolStripMenuItem
        Me.moshakhasat_shercat = New System.Windows.Forms.ToolStripMenuItem
        Me.sal_mali = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.anbar = New System.Windows.Forms.ToolStripMenuItem
        Me.vahad_kala = New System.Windows.Forms.ToolStripMenuItem
        Me.tarif_kala = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tarif_sarfasl = New System.Windows.Forms.ToolStripMenuItem
        Me.خروجازانبارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.درخواستکارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.صToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.درخواستکالاازانبارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.درخواستخریدToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.حوالهانبارمقداریToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.حوالهانبارریالیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator
        Me.انتقالبینانبارهاToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.لیستانبارکردانیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.اموالToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.درخواستکالاازانبارToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.درخواستخریدToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.قبضاموالToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.حوالهاموالToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator
        Me.فروشاموالToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.نقلوانتقالاموالبینواحدهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.لیستاموالگردانیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.تفییروتحولاموالToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.موجودیاولیهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.موجودیاولدورهریالیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.موجودیاولدورهمقداریToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.موجودیاولدورهاموالواحدهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.کاردکسکالاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.گزارشانبارداریToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.دفترانبارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator
        Me.گزارشاموالToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.مرورانبارواموالToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ثبتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.گزارشدرخواستToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.emkanat = New System.Windows.Forms.ToolStripMenuItem
        Me.مقادیرپیشفرضToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tarif_karbar = New System.Windows.Forms.ToolStripMenuItem
        Me.tagiir_ramze_karbar = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.entakhab_backgrand = New System.Windows.Forms.ToolStripMenuItem
        Me.حذفعکسپسزمینهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.mashen_hasab = New System.Windows.Forms.ToolStripMenuItem
        Me.ریستشبکهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.تهیهنسخهشتیبانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.بازیابینسخهپشتیبانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تنظیماتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.راهنماToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.exit1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.ToolStripTextBox1 = New System.Windows.Forms.TextBox
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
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
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.dlgFileOpenBackground = New System.Windows.Forms.OpenFileDialog
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(13, 0)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 30
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(34, 33)
        Me.TextBox1.TabIndex = 15
        Me.TextBox1.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Enabled = False
        Me.TextBox5.Location = New System.Drawing.Point(0, 0)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.MaxLength = 30
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(47, 33)
        Me.TextBox5.TabIndex = 14
        Me.TextBox5.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1053, 737)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 23
        Me.PictureBox1.TabStop = False
        '
        'ToolStripTextBox5
        '
        Me.ToolStripTextBox5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripTextBox5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToolStripTextBox5.Location = New System.Drawing.Point(10, 72)
        Me.ToolStripTextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox5.MaxLength = 30
        Me.ToolStripTextBox5.Name = "ToolStripTextBox5"
        Me.ToolStripTextBox5.Size = New System.Drawing.Size(122, 23)
        Me.ToolStripTextBox5.TabIndex = 27
        Me.ToolStripTextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTextBox5.Visible = False
        '
        'ToolStripTextBox4
        '
        Me.ToolStripTextBox4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripTextBox4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToolStripTextBox4.Location = New System.Drawing.Point(10, 41)
        Me.ToolStripTextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox4.MaxLength = 30
        Me.ToolStripTextBox4.Name = "ToolStripTextBox4"
        Me.ToolStripTextBox4.ShortcutsEnabled = False
        Me.ToolStripTextBox4.Size = New System.Drawing.Size(122, 23)
        Me.ToolStripTextBox4.TabIndex = 26
        Me.ToolStripTextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTextBox4.Visible = False
        '
        'ToolStripTextBox3
        '
        Me.ToolStripTextBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripTextBox3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToolStripTextBox3.Location = New System.Drawing.Point(10, 103)
        Me.ToolStripTextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox3.MaxLength = 30
        Me.ToolStripTextBox3.Name = "ToolStripTextBox3"
        Me.ToolStripTextBox3.Size = New System.Drawing.Size(122, 23)
        Me.ToolStripTextBox3.TabIndex = 25
        Me.ToolStripTextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTextBox3.Visible = False
        '
        'ToolStripTextBox2
        '
        Me.ToolStripTextBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripTextBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToolStripTextBox2.Location = New System.Drawing.Point(10, 134)
        Me.ToolStripTextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox2.MaxLength = 30
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(122, 23)
        Me.ToolStripTextBox2.TabIndex = 24
        Me.ToolStripTextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTextBox2.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tarif, Me.خروجازانبارToolStripMenuItem, Me.اموالToolStripMenuItem, Me.موجودیاولیهToolStripMenuItem, Me.ToolStripMenuItem1, Me.emkanat, Me.راهنماToolStripMenuItem, Me.exit1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(1053, 28)
        Me.MenuStrip1.TabIndex = 29
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tarif
        '
        Me.tarif.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.moshakhasat_shercat, Me.sal_mali, Me.ToolStripSeparator4, Me.anbar, Me.vahad_kala, Me.tarif_kala, Me.ToolStripSeparator1, Me.tarif_sarfasl})
        Me.tarif.Name = "tarif"
        Me.tarif.ShortcutKeyDisplayString = ""
        Me.tarif.Size = New System.Drawing.Size(87, 22)
        Me.tarif.Text = "اطلاعات پایه"
        '
        'moshakhasat_shercat
        '
        Me.moshakhasat_shercat.Name = "moshakhasat_shercat"
        Me.moshakhasat_shercat.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.moshakhasat_shercat.Size = New System.Drawing.Size(242, 22)
        Me.moshakhasat_shercat.Text = "مشخصات شرکت"
        '
        'sal_mali
        '
        Me.sal_mali.Name = "sal_mali"
        Me.sal_mali.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.sal_mali.Size = New System.Drawing.Size(242, 22)
        Me.sal_mali.Text = "مدیریت سال مالی"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(239, 6)
        '
        'anbar
        '
        Me.anbar.Name = "anbar"
        Me.anbar.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.anbar.Size = New System.Drawing.Size(242, 22)
        Me.anbar.Text = "تعریف انبار"
        '
        'vahad_kala
        '
        Me.vahad_kala.Name = "vahad_kala"
        Me.vahad_kala.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.vahad_kala.Size = New System.Drawing.Size(242, 22)
        Me.vahad_kala.Text = "تعریف واحد اندازه گیری"
        '
        'tarif_kala
        '
        Me.tarif_kala.Name = "tarif_kala"
        Me.tarif_kala.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.tarif_kala.Size = New System.Drawing.Size(242, 22)
        Me.tarif_kala.Text = "تعریف کالا"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(239, 6)
        '
        'tarif_sarfasl
        '
        Me.tarif_sarfasl.Name = "tarif_sarfasl"
        Me.tarif_sarfasl.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.tarif_sarfasl.Size = New System.Drawing.Size(242, 22)
        Me.tarif_sarfasl.Text = "تعریف  سرفصل حسابها"
        '
        'خروجازانبارToolStripMenuItem
        '
        Me.خروجازانبارToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.درخواستکارToolStripMenuItem, Me.صToolStripMenuItem, Me.درخواستکالاازانبارToolStripMenuItem, Me.درخواستخریدToolStripMenuItem, Me.حوالهانبارمقداریToolStripMenuItem1, Me.حوالهانبارریالیToolStripMenuItem, Me.ToolStripSeparator29, Me.انتقالبینانبارهاToolStripMenuItem1, Me.لیستانبارکردانیToolStripMenuItem})
        Me.خروجازانبارToolStripMenuItem.Name = "خروجازانبارToolStripMenuItem"
        Me.خروجازانبارToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.خروجازانبارToolStripMenuItem.Text = "ورود و خروج انبار"
        '
        'درخواستکارToolStripMenuItem
        '
        Me.درخواستکارToolStripMenuItem.Name = "درخواستکارToolStripMenuItem"
        Me.درخواستکارToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.درخواستکارToolStripMenuItem.Text = "درخواست کار"
        '
        'صToolStripMenuItem
        '
        Me.صToolStripMenuItem.Name = "صToolStripMenuItem"
        Me.صToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.صToolStripMenuItem.Text = "صورتجلسه تحویل"
        '
        'درخواستکالاازانبارToolStripMenuItem
        '
        Me.درخواستکالاازانبارToolStripMenuItem.Name = "درخواستکالاازانبارToolStripMenuItem"
        Me.درخواستکالاازانبارToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.درخواستکالاازانبارToolStripMenuItem.Text = "درخواست کالا از انبار"
        '
        'درخواستخریدToolStripMenuItem
        '
        Me.درخواستخریدToolStripMenuItem.Name = "درخواستخریدToolStripMenuItem"
        Me.درخواستخریدToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.درخواستخریدToolStripMenuItem.Text = "درخواست خرید"
        '
        'حوالهانبارمقداریToolStripMenuItem1
        '
        Me.حوالهانبارمقداریToolStripMenuItem1.Name = "حوالهانبارمقداریToolStripMenuItem1"
        Me.حوالهانبارمقداریToolStripMenuItem1.Size = New System.Drawing.Size(189, 22)
        Me.حوالهانبارمقداریToolStripMenuItem1.Text = "قبض انبار ریالی"
        '
        'حوالهانبارریالیToolStripMenuItem
        '
        Me.حوالهانبارریالیToolStripMenuItem.Name = "حوالهانبارریالیToolStripMenuItem"
        Me.حوالهانبارریالیToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.حوالهانبارریالیToolStripMenuItem.Text = "حواله انبار ریالی"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(186, 6)
        '
        'انتقالبینانبارهاToolStripMenuItem1
        '
        Me.انتقالبینانبارهاToolStripMenuItem1.Name = "انتقالبینانبارهاToolStripMenuItem1"
        Me.انتقالبینانبارهاToolStripMenuItem1.Size = New System.Drawing.Size(189, 22)
        Me.انتقالبینانبارهاToolStripMenuItem1.Text = "انتقال بین انبارها"
        '
        'لیستانبارکردانیToolStripMenuItem
        '
        Me.لیستانبارکردانیToolStripMenuItem.Name = "لیستانبارکردانیToolStripMenuItem"
        Me.لیستانبارکردانیToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.لیستانبارکردانیToolStripMenuItem.Text = "لیست انبار گردانی"
        '
        'اموالToolStripMenuItem
        '
        Me.اموالToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.درخواستکالاازانبارToolStripMenuItem1, Me.درخواستخریدToolStripMenuItem1, Me.قبضاموالToolStripMenuItem, Me.حوالهاموالToolStripMenuItem, Me.ToolStripSeparator28, Me.فروشاموالToolStripMenuItem, Me.نقلوانتقالاموالبینواحدهاToolStripMenuItem, Me.لیستاموالگردانیToolStripMenuItem, Me.ToolStripSeparator7, Me.تفییروتحولاموالToolStripMenuItem})
        Me.اموالToolStripMenuItem.Name = "اموالToolStripMenuItem"
        Me.اموالToolStripMenuItem.Size = New System.Drawing.Size(47, 22)
        Me.اموالToolStripMenuItem.Text = "اموال"
        '
        'درخواستکالاازانبارToolStripMenuItem1
        '
        Me.درخواستکالاازانبارToolStripMenuItem1.Name = "درخواستکالاازانبارToolStripMenuItem1"
        Me.درخواستکالاازانبارToolStripMenuItem1.Size = New System.Drawing.Size(235, 22)
        Me.درخواستکالاازانبارToolStripMenuItem1.Text = "درخواست کالا از انبار"
        '
        'درخواستخریدToolStripMenuItem1
        '
        Me.درخواستخریدToolStripMenuItem1.Name = "درخواستخریدToolStripMenuItem1"
        Me.درخواستخریدToolStripMenuItem1.Size = New System.Drawing.Size(235, 22)
        Me.درخواستخریدToolStripMenuItem1.Text = "درخواست خرید"
        '
        'قبضاموالToolStripMenuItem
        '
        Me.قبضاموالToolStripMenuItem.Name = "قبضاموالToolStripMenuItem"
        Me.قبضاموالToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.قبضاموالToolStripMenuItem.Text = "قبض اموال"
        '
        'حوالهاموالToolStripMenuItem
        '
        Me.حوالهاموالToolStripMenuItem.Name = "حوالهاموالToolStripMenuItem"
        Me.حوالهاموالToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.حوالهاموالToolStripMenuItem.Text = "حواله اموال"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(232, 6)
        '
        'فروشاموالToolStripMenuItem
        '
        Me.فروشاموالToolStripMenuItem.Name = "فروشاموالToolStripMenuItem"
        Me.فروشاموالToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.فروشاموالToolStripMenuItem.Text = "فروش و اسقاط اموال"
        '
        'نقلوانتقالاموالبینواحدهاToolStripMenuItem
        '
        Me.نقلوانتقالاموالبینواحدهاToolStripMenuItem.Name = "نقلوانتقالاموالبینواحدهاToolStripMenuItem"
        Me.نقلوانتقالاموالبینواحدهاToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.نقلوانتقالاموالبینواحدهاToolStripMenuItem.Text = "نقل و انتقال اموال بین واحدها"
        '
        'لیستاموالگردانیToolStripMenuItem
        '
        Me.لیستاموالگردانیToolStripMenuItem.Name = "لیستاموالگردانیToolStripMenuItem"
        Me.لیستاموالگردانیToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.لیستاموالگردانیToolStripMenuItem.Text = "لیست اموال گردانی"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(232, 6)
        '
        'تفییروتحولاموالToolStripMenuItem
        '
        Me.تفییروتحولاموالToolStripMenuItem.Name = "تفییروتحولاموالToolStripMenuItem"
        Me.تفییروتحولاموالToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.تفییروتحولاموالToolStripMenuItem.Text = "تفییر و تحول اموال"
        '
        'موجودیاولیهToolStripMenuItem
        '
        Me.موجودیاولیهToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.موجودیاولدورهریالیToolStripMenuItem, Me.ToolStripSeparator5, Me.موجودیاولدورهمقداریToolStripMenuItem1, Me.موجودیاولدورهاموالواحدهاToolStripMenuItem})
        Me.موجودیاولیهToolStripMenuItem.Name = "موجودیاولیهToolStripMenuItem"
        Me.موجودیاولیهToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.موجودیاولیهToolStripMenuItem.Text = "موجودی اولیه"
        '
        'موجودیاولدورهریالیToolStripMenuItem
        '
        Me.موجودیاولدورهریالیToolStripMenuItem.Name = "موجودیاولدورهریالیToolStripMenuItem"
        Me.موجودیاولدورهریالیToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.موجودیاولدورهریالیToolStripMenuItem.Text = "موجودی اول دوره انبار"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(236, 6)
        '
        'موجودیاولدورهمقداریToolStripMenuItem1
        '
        Me.موجودیاولدورهمقداریToolStripMenuItem1.Name = "موجودیاولدورهمقداریToolStripMenuItem1"
        Me.موجودیاولدورهمقداریToolStripMenuItem1.Size = New System.Drawing.Size(239, 22)
        Me.موجودیاولدورهمقداریToolStripMenuItem1.Text = "موجودی اول دوره اموال"
        '
        'موجودیاولدورهاموالواحدهاToolStripMenuItem
        '
        Me.موجودیاولدورهاموالواحدهاToolStripMenuItem.Name = "موجودیاولدورهاموالواحدهاToolStripMenuItem"
        Me.موجودیاولدورهاموالواحدهاToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.موجودیاولدورهاموالواحدهاToolStripMenuItem.Text = "موجودی اول دوره اموال واحدها"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.کاردکسکالاToolStripMenuItem, Me.گزارشانبارداریToolStripMenuItem1, Me.دفترانبارToolStripMenuItem, Me.ToolStripSeparator27, Me.گزارشاموالToolStripMenuItem, Me.ToolStripSeparator6, Me.مرورانبارواموالToolStripMenuItem, Me.ثبتToolStripMenuItem, Me.گزارشدرخواستToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripMenuItem1.Text = "گزارشات"
        '
        'کاردکسکالاToolStripMenuItem
        '
        Me.کاردکسکالاToolStripMenuItem.Name = "کاردکسکالاToolStripMenuItem"
        Me.کاردکسکالاToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.کاردکسکالاToolStripMenuItem.Text = "کاردکس"
        '
        'گزارشانبارداریToolStripMenuItem1
        '
        Me.گزارشانبارداریToolStripMenuItem1.Name = "گزارشانبارداریToolStripMenuItem1"
        Me.گزارشانبارداریToolStripMenuItem1.Size = New System.Drawing.Size(179, 22)
        Me.گزارشانبارداریToolStripMenuItem1.Text = "گزارش انبارداری "
        '
        'دفترانبارToolStripMenuItem
        '
        Me.دفترانبارToolStripMenuItem.Name = "دفترانبارToolStripMenuItem"
        Me.دفترانبارToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.دفترانبارToolStripMenuItem.Text = "دفتر انبار"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(176, 6)
        '
        'گزارشاموالToolStripMenuItem
        '
        Me.گزارشاموالToolStripMenuItem.Name = "گزارشاموالToolStripMenuItem"
        Me.گزارشاموالToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.گزارشاموالToolStripMenuItem.Text = "دفتر اموال"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(176, 6)
        '
        'مرورانبارواموالToolStripMenuItem
        '
        Me.مرورانبارواموالToolStripMenuItem.Name = "مرورانبارواموالToolStripMenuItem"
        Me.مرورانبارواموالToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.مرورانبارواموالToolStripMenuItem.Text = "مرور انبار و اموال"
        '
        'ثبتToolStripMenuItem
        '
        Me.ثبتToolStripMenuItem.Name = "ثبتToolStripMenuItem"
        Me.ثبتToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ثبتToolStripMenuItem.Text = " ثبت رسید در سند"
        '
        'گزارشدرخواستToolStripMenuItem
        '
        Me.گزارشدرخواستToolStripMenuItem.Name = "گزارشدرخواستToolStripMenuItem"
        Me.گزارشدرخواستToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.گزارشدرخواستToolStripMenuItem.Text = "گزارش درخواست"
        '
        'emkanat
        '
        Me.emkanat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.مقادیرپیشفرضToolStripMenuItem, Me.ToolStripSeparator2, Me.tarif_karbar, Me.tagiir_ramze_karbar, Me.ToolStripSeparator3, Me.entakhab_backgrand, Me.حذفعکسپسزمینهToolStripMenuItem, Me.ToolStripSeparator8, Me.mashen_hasab, Me.ریستشبکهToolStripMenuItem, Me.ToolStripSeparator10, Me.تهیهنسخهشتیبانToolStripMenuItem, Me.بازیابینسخهپشتیبانToolStripMenuItem, Me.تنظیماتToolStripMenuItem})
        Me.emkanat.Name = "emkanat"
        Me.emkanat.Size = New System.Drawing.Size(60, 22)
        Me.emkanat.Text = "امکانات"
        '
        'مقادیرپیشفرضToolStripMenuItem
        '
        Me.مقادیرپیشفرضToolStripMenuItem.Name = "مقادیرپیشفرضToolStripMenuItem"
        Me.مقادیرپیشفرضToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.مقادیرپیشفرضToolStripMenuItem.Text = "مقادیر پیش فرض"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(253, 6)
        Me.ToolStripSeparator2.Visible = False
        '
        'tarif_karbar
        '
        Me.tarif_karbar.Name = "tarif_karbar"
        Me.tarif_karbar.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.tarif_karbar.Size = New System.Drawing.Size(256, 22)
        Me.tarif_karbar.Text = "تعریف کاربر"
        Me.tarif_karbar.Visible = False
        '
        'tagiir_ramze_karbar
        '
        Me.tagiir_ramze_karbar.Name = "tagiir_ramze_karbar"
        Me.tagiir_ramze_karbar.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.tagiir_ramze_karbar.Size = New System.Drawing.Size(256, 22)
        Me.tagiir_ramze_karbar.Text = "تغییر رمز کاربر"
        Me.tagiir_ramze_karbar.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(253, 6)
        Me.ToolStripSeparator3.Visible = False
        '
        'entakhab_backgrand
        '
        Me.entakhab_backgrand.Name = "entakhab_backgrand"
        Me.entakhab_backgrand.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.entakhab_backgrand.Size = New System.Drawing.Size(256, 22)
        Me.entakhab_backgrand.Text = "انتخاب عکس پس زمینه"
        '
        'حذفعکسپسزمینهToolStripMenuItem
        '
        Me.حذفعکسپسزمینهToolStripMenuItem.Name = "حذفعکسپسزمینهToolStripMenuItem"
        Me.حذفعکسپسزمینهToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.حذفعکسپسزمینهToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.حذفعکسپسزمینهToolStripMenuItem.Text = "حذف عکس پس زمینه"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(253, 6)
        '
        'mashen_hasab
        '
        Me.mashen_hasab.Name = "mashen_hasab"
        Me.mashen_hasab.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mashen_hasab.Size = New System.Drawing.Size(256, 22)
        Me.mashen_hasab.Text = "ماشین حساب"
        '
        'ریستشبکهToolStripMenuItem
        '
        Me.ریستشبکهToolStripMenuItem.Name = "ریستشبکهToolStripMenuItem"
        Me.ریستشبکهToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.ریستشبکهToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.ریستشبکهToolStripMenuItem.Text = "باز کردن قفل شبکه"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(253, 6)
        Me.ToolStripSeparator10.Visible = False
        '
        'تهیهنسخهشتیبانToolStripMenuItem
        '
        Me.تهیهنسخهشتیبانToolStripMenuItem.Name = "تهیهنسخهشتیبانToolStripMenuItem"
        Me.تهیهنسخهشتیبانToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.تهیهنسخهشتیبانToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.تهیهنسخهشتیبانToolStripMenuItem.Text = "تهیه نسخه پشتیبان"
        Me.تهیهنسخهشتیبانToolStripMenuItem.Visible = False
        '
        'بازیابینسخهپشتیبانToolStripMenuItem
        '
        Me.بازیابینسخهپشتیبانToolStripMenuItem.Name = "بازیابینسخهپشتیبانToolStripMenuItem"
        Me.بازیابینسخهپشتیبانToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.بازیابینسخهپشتیبانToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.بازیابینسخهپشتیبانToolStripMenuItem.Text = "بازیابی نسخه پشتیبان"
        Me.بازیابینسخهپشتیبانToolStripMenuItem.Visible = False
        '
        'تنظیماتToolStripMenuItem
        '
        Me.تنظیماتToolStripMenuItem.Name = "تنظیماتToolStripMenuItem"
        Me.تنظیماتToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.تنظیماتToolStripMenuItem.Text = "تنظیمات"
        '
        'راهنماToolStripMenuItem
        '
        Me.راهنماToolStripMenuItem.Name = "راهنماToolStripMenuItem"
        Me.راهنماToolStripMenuItem.Size = New System.Drawing.Size(54, 22)
        Me.راهنماToolStripMenuItem.Text = "راهنما"
        '
        'exit1
        '
        Me.exit1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exit1.Name = "exit1"
        Me.exit1.Size = New System.Drawing.Size(51, 22)
        Me.exit1.Text = "خروج"
        Me.exit1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(55, 196)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.MaxLength = 30
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(21, 33)
        Me.TextBox2.TabIndex = 31
        Me.TextBox2.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Enabled = False
        Me.TextBox3.Location = New System.Drawing.Point(10, 196)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.MaxLength = 30
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(47, 33)
        Me.TextBox3.TabIndex = 30
        Me.TextBox3.Visible = False
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToolStripTextBox1.Location = New System.Drawing.Point(10, 165)
        Me.ToolStripTextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox1.MaxLength = 30
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(122, 23)
        Me.ToolStripTextBox1.TabIndex = 28
        Me.ToolStripTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTextBox1.Visible = False
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.TextBox2)
        Me.PanelEx1.Controls.Add(Me.StatusStrip1)
        Me.PanelEx1.Controls.Add(Me.ToolStripTextBox5)
        Me.PanelEx1.Controls.Add(Me.TextBox3)
        Me.PanelEx1.Controls.Add(Me.PictureBox1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1053, 737)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 32
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator26, Me.ToolStripStatusLabel1, Me.ToolStripSeparator25, Me.ToolStripStatusLabel7, Me.ToolStripSeparator18, Me.ToolStripStatusLabel2, Me.ToolStripSeparator24, Me.ToolStripStatusLabel8, Me.ToolStripSeparator19, Me.ToolStripStatusLabel3, Me.ToolStripSeparator23, Me.ToolStripStatusLabel6, Me.ToolStripSeparator20, Me.ToolStripStatusLabel4, Me.ToolStripSeparator22, Me.ToolStripStatusLabel9, Me.ToolStripSeparator21, Me.ToolStripStatusLabel5, Me.ToolStripSeparator17})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 714)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1053, 23)
        Me.StatusStrip1.TabIndex = 24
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
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 23)
        '
        'dlgFileOpenBackground
        '
        Me.dlgFileOpenBackground.FileName = "OpenFileDialog1"
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Silver
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'Form_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1053, 737)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ToolStripTextBox1)
        Me.Controls.Add(Me.ToolStripTextBox4)
        Me.Controls.Add(Me.ToolStripTextBox3)
        Me.Controls.Add(Me.ToolStripTextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "Form_main"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "  "
        Me.Text = "                                                                                                   سیستم یکپارچه حسابداری نمونه - نسخه انبارداری  و اموال"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
