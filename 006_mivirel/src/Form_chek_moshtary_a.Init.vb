' The controls of Form_chek_moshtary_a (the customers' cheque book), whose designer code is missing:
' each control the code declares, created and placed plainly, after the company's cheque book
' (Form_chek_sherkat_a). Six tabs, each a grid with its buttons, cheque count and total below:
' TabItem1 cash box (DataGridView1), TabItem2 at the banks (DataGridView2), TabItem3 handed over
' (DataGridView4), TabItem4 cashed (DataGridView3), TabItem5 returned (DataGridView5) and TabItem6
' all cheques (DataGridView6). Each grid holds the columns its show routine adds by position; column
' 7 of the first five is the tick the Shown lock check makes editable. TextBox13 (the job the
' voucher dialog is opened for) and TextBox14 (this window holds the lock) are state.
Partial Public Class Form_chek_moshtary_a

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabControlPanel6 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem5 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem6 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx
        Me.PanelEx7 = New DevComponents.DotNetBar.PanelEx
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.GroupPanel5 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.DataGridView4 = New System.Windows.Forms.DataGridView
        Me.DataGridView5 = New System.Windows.Forms.DataGridView
        Me.DataGridView6 = New System.Windows.Forms.DataGridView
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button46 = New DevComponents.DotNetBar.ButtonX
        Me.Button1 = New DevComponents.DotNetBar.ButtonX
        Me.Button3 = New DevComponents.DotNetBar.ButtonX
        Me.Button4 = New DevComponents.DotNetBar.ButtonX
        Me.Button14 = New DevComponents.DotNetBar.ButtonX
        Me.Button47 = New DevComponents.DotNetBar.ButtonX
        Me.Button13 = New DevComponents.DotNetBar.ButtonX
        Me.Button15 = New DevComponents.DotNetBar.ButtonX
        Me.Button16 = New DevComponents.DotNetBar.ButtonX
        Me.Button17 = New DevComponents.DotNetBar.ButtonX
        Me.Button48 = New DevComponents.DotNetBar.ButtonX
        Me.Button32 = New DevComponents.DotNetBar.ButtonX
        Me.Button33 = New DevComponents.DotNetBar.ButtonX
        Me.Button49 = New DevComponents.DotNetBar.ButtonX
        Me.Button24 = New DevComponents.DotNetBar.ButtonX
        Me.Button25 = New DevComponents.DotNetBar.ButtonX
        Me.Button50 = New DevComponents.DotNetBar.ButtonX
        Me.Button40 = New DevComponents.DotNetBar.ButtonX
        Me.Button41 = New DevComponents.DotNetBar.ButtonX
        Me.Button51 = New DevComponents.DotNetBar.ButtonX
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()

        ' Grid columns, in the order the show routines add their values.
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column5 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column48 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column49 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column50 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column52 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column53 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column46 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column47 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column45 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column41 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column42 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column43 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column44 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column36 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column38 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column39 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column40 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn56 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn57 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn58 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn59 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn60 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn61 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn62 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn63 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn64 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn65 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn66 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn67 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn68 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn69 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn70 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn71 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn72 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.DataGridViewTextBoxColumn73 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn

        Dim head1 As String() = {"ردیف", "مبلغ چک", "شماره چک", "تاریخ چک", "تاریخ دریافت", "شماره حساب", "نام بانک", "انتخاب"}
        ' Cash box (chek_nazde_sandog): payer, receipt and its voucher, cheque code, receiver.
        ChekGrid(Me.DataGridView1, "DataGridView1", head1, New String() {"کد پرداخت کننده", "نام پرداخت کننده", "دریافت", "سند دریافت", "code_chek", "کد دریافت کننده", "نام دریافت کننده", ""}, _
            New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column7, Me.Column8, Me.Column6, Me.Column10, Me.Column9, Me.Column2, Me.Column5, Me.Column3, Me.Column4, Me.Column11, Me.Column12, Me.Column33, Me.Column48, Me.Column49, Me.Column50}, 12)
        ' At the banks (chek_nazde_bank): cell 14 the voucher in progress, cell 15 the cheque code.
        ChekGrid(Me.DataGridView2, "DataGridView2", head1, New String() {"کد پرداخت کننده", "نام پرداخت کننده", "کد بانک", "نام بانک", "دریافت", "سند دریافت", "سند در جریان", "code_chek"}, _
            New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.Column14, Me.Column13, Me.Column15, Me.Column16, Me.Column17, Me.Column35}, 15)
        ' Cashed (chek_vosoly_moshtary): cell 17 the cash-in voucher, cell 19 the cheque code.
        ChekGrid(Me.DataGridView3, "DataGridView3", head1, New String() {"کد پرداخت کننده", "نام پرداخت کننده", "کد صندوق", "نام صندوق", "کد بانک", "نام بانک", "دریافت", "سند دریافت", "سند در جریان", "سند نقد", "سند وصول", "code_chek"}, _
            New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.Column18, Me.Column19, Me.Column52, Me.Column53, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.Column20, Me.Column21, Me.Column22, Me.Column34}, 19)
        ' Handed over (chek_vagozarshode_moshtary): the receiver, the receipt and the payment.
        ChekGrid(Me.DataGridView4, "DataGridView4", head1, New String() {"کد پرداخت کننده", "نام پرداخت کننده", "کد دریافت کننده", "نام دریافت کننده", "دریافت", "سند دریافت", "پرداخت", "سند پرداخت", "code_chek"}, _
            New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewCheckBoxColumn3, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31, Me.Column46, Me.Column47, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33, Me.Column23, Me.Column24, Me.Column45}, 16)
        ' Returned (chek_bargashty): cell 19 the return voucher, cell 20 the cheque code.
        ChekGrid(Me.DataGridView5, "DataGridView5", head1, New String() {"کد پرداخت کننده", "نام پرداخت کننده", "کد دریافت کننده", "نام دریافت کننده", "کد بانک", "نام بانک", "دریافت", "سند دریافت", "پرداخت", "سند پرداخت", "سند در جریان", "سند برگشت", "code_chek"}, _
            New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn40, Me.DataGridViewCheckBoxColumn4, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.Column41, Me.Column42, Me.Column43, Me.Column44, Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.Column36, Me.Column37, Me.Column38, Me.Column39, Me.Column40}, 20)
        ' All cheques (chek_kol_m): the row number, the view's columns as datag6_show adds them and
        ' the state's name last.
        ChekGrid(Me.DataGridView6, "DataGridView6", New String() {"ردیف", "مبلغ چک", "کد چک", "شماره چک", "تاریخ چک", "تاریخ دریافت", "شماره حساب", "نام بانک"}, _
            New String() {"کد پرداخت کننده", "نام پرداخت کننده", "کد دریافت کننده", "نام دریافت کننده", "کد صندوق", "دریافت", "سند دریافت", "پرداخت", "سند پرداخت", "سند نقد", "سند در جریان", "سند وصول", "سند برگشت", "کد بانک", "نام بانک", "نام صندوق", "وضعیت"}, _
            New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn56, Me.DataGridViewTextBoxColumn57, Me.DataGridViewTextBoxColumn58, Me.DataGridViewTextBoxColumn59, Me.DataGridViewTextBoxColumn60, Me.DataGridViewTextBoxColumn61, Me.DataGridViewTextBoxColumn62, Me.DataGridViewTextBoxColumn63, Me.DataGridViewTextBoxColumn64, Me.DataGridViewTextBoxColumn65, Me.DataGridViewTextBoxColumn66, Me.DataGridViewTextBoxColumn67, Me.DataGridViewTextBoxColumn68, Me.DataGridViewTextBoxColumn69, Me.DataGridViewTextBoxColumn70, Me.DataGridViewTextBoxColumn71, Me.Column25, Me.Column26, Me.DataGridViewTextBoxColumn72, Me.DataGridViewTextBoxColumn73, Me.Column27, Me.Column28, Me.Column29}, -1)

        ' The "refer" menu of every grid opens the voucher, receipt or payment of the cell.
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "عطف"
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"

        ' Tabs: grid in a group panel, buttons, count and total in the panel below.
        ChekTab(Me.TabItem1, Me.TabControlPanel1, "TabItem1", "چکهای نزد صندوق", Me.GroupPanel1, Me.DataGridView1, Me.PanelEx6, _
            New DevComponents.DotNetBar.ButtonX() {Me.Button46, Me.Button1, Me.Button3, Me.Button4, Me.Button14}, _
            New String() {"بارگذاری", "انتخاب همه", "واگذاری به بانک", "برگشت چک", "وصول چک"}, Me.Label7, Me.TextBox5, Me.Label6, Me.TextBox4)
        ChekTab(Me.TabItem2, Me.TabControlPanel2, "TabItem2", "نزد بانکها", Me.GroupPanel2, Me.DataGridView2, Me.PanelEx2, _
            New DevComponents.DotNetBar.ButtonX() {Me.Button47, Me.Button13, Me.Button15, Me.Button16, Me.Button17}, _
            New String() {"بارگذاری", "انتخاب همه", "حذف واگذاری", "برگشت چک", "وصول چک"}, Me.Label1, Me.TextBox1, Me.Label2, Me.TextBox2)
        ChekTab(Me.TabItem3, Me.TabControlPanel3, "TabItem3", "واگذار شده", Me.GroupPanel3, Me.DataGridView4, Me.PanelEx3, _
            New DevComponents.DotNetBar.ButtonX() {Me.Button48, Me.Button32, Me.Button33}, _
            New String() {"بارگذاری", "انتخاب همه", "برگشت چک"}, Me.Label5, Me.TextBox7, Me.Label8, Me.TextBox8)
        ChekTab(Me.TabItem4, Me.TabControlPanel4, "TabItem4", "چکهای وصولی", Me.GroupPanel4, Me.DataGridView3, Me.PanelEx4, _
            New DevComponents.DotNetBar.ButtonX() {Me.Button49, Me.Button24, Me.Button25}, _
            New String() {"بارگذاری", "انتخاب همه", "برگشت چک وصولی"}, Me.Label3, Me.TextBox3, Me.Label4, Me.TextBox6)
        ChekTab(Me.TabItem5, Me.TabControlPanel5, "TabItem5", "چکهای برگشتی", Me.GroupPanel5, Me.DataGridView5, Me.PanelEx5, _
            New DevComponents.DotNetBar.ButtonX() {Me.Button50, Me.Button40, Me.Button41}, _
            New String() {"بارگذاری", "انتخاب همه", "حذف برگشت"}, Me.Label9, Me.TextBox9, Me.Label10, Me.TextBox10)
        ChekTab(Me.TabItem6, Me.TabControlPanel6, "TabItem6", "کلیه چکها", Me.GroupPanel6, Me.DataGridView6, Me.PanelEx1, _
            New DevComponents.DotNetBar.ButtonX() {Me.Button51}, _
            New String() {"بارگذاری"}, Me.Label11, Me.TextBox11, Me.Label12, Me.TextBox12)
        For Each panel As DevComponents.DotNetBar.TabControlPanel In New DevComponents.DotNetBar.TabControlPanel() {Me.TabControlPanel1, Me.TabControlPanel2, Me.TabControlPanel3, Me.TabControlPanel4, Me.TabControlPanel5, Me.TabControlPanel6}
            Me.TabControl1.Controls.Add(panel)
        Next
        Me.TabControl1.Tabs.Add(Me.TabItem1)
        Me.TabControl1.Tabs.Add(Me.TabItem2)
        Me.TabControl1.Tabs.Add(Me.TabItem3)
        Me.TabControl1.Tabs.Add(Me.TabItem4)
        Me.TabControl1.Tabs.Add(Me.TabItem5)
        Me.TabControl1.Tabs.Add(Me.TabItem6)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"

        ' Tool bar: back (Esc), print (F6), filter (F3), help.
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "بازگشت -Esc"
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Text = "&چاپ - F6"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "فیلتر - F3"
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Text = "راهنما"
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.BindingNavigatorSeparator, Me.PrintToolStripButton, Me.ToolStripButton3, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.Yes

        ' Bottom strip: the close button and the two state boxes.
        Me.PanelEx7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelEx7.Height = 32
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "بازگشت-Esc"
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEx7.Controls.Add(Me.Button2)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Visible = False
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Visible = False
        Me.PanelEx7.Controls.Add(Me.TextBox13)
        Me.PanelEx7.Controls.Add(Me.TextBox14)

        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelEx7)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.KeyPreview = True
        Me.Name = "Form_chek_moshtary_a"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "دفتر چک مشتریان"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ' One cheque grid: the given columns in order, headed by head1 then head2 (missing headers
    ' left blank); only the tick column (a check column) can be edited, and only once Shown takes
    ' the lock; the cheque-code column is hidden.
    Private Sub ChekGrid(grid As System.Windows.Forms.DataGridView, name As String, head1 As String(), head2 As String(), columns As System.Windows.Forms.DataGridViewColumn(), codeColumn As Integer)
        For i As Integer = 0 To columns.Length - 1
            Dim header As String = ""
            If i < head1.Length Then
                header = head1(i)
            ElseIf i - head1.Length < head2.Length Then
                header = head2(i - head1.Length)
            End If
            columns(i).HeaderText = header
            columns(i).ReadOnly = True
            columns(i).Visible = (header <> "" AndAlso i <> codeColumn)
        Next
        grid.AllowUserToAddRows = False
        grid.AllowUserToDeleteRows = False
        grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        grid.Columns.AddRange(columns)
        grid.ContextMenuStrip = Me.ContextMenuStrip1
        grid.Dock = System.Windows.Forms.DockStyle.Fill
        grid.RowHeadersVisible = False
        grid.Name = name
    End Sub

    ' One tab: its grid (in a group panel) above a panel with the tab's buttons and the cheque
    ' count and total boxes.
    Private Sub ChekTab(item As DevComponents.DotNetBar.TabItem, panel As DevComponents.DotNetBar.TabControlPanel, name As String, text As String, group As DevComponents.DotNetBar.Controls.GroupPanel, grid As System.Windows.Forms.DataGridView, bottom As DevComponents.DotNetBar.PanelEx, buttons As DevComponents.DotNetBar.ButtonX(), texts As String(), countLabel As System.Windows.Forms.Label, count As System.Windows.Forms.TextBox, sumLabel As System.Windows.Forms.Label, sum As System.Windows.Forms.TextBox)
        item.Name = name
        item.Text = text
        item.AttachedControl = panel
        panel.Name = "TabControlPanel" & name.Substring(7)
        panel.TabItem = item
        panel.Dock = System.Windows.Forms.DockStyle.Fill
        group.Dock = System.Windows.Forms.DockStyle.Fill
        group.Controls.Add(grid)
        bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        bottom.Height = 40
        Dim flow As New System.Windows.Forms.FlowLayoutPanel
        flow.Dock = System.Windows.Forms.DockStyle.Fill
        flow.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        For i As Integer = 0 To buttons.Length - 1
            buttons(i).Text = texts(i)
            buttons(i).Width = 110
            flow.Controls.Add(buttons(i))
        Next
        countLabel.Text = "تعداد چک :"
        countLabel.AutoSize = True
        sumLabel.Text = "جمع مبلغ :"
        sumLabel.AutoSize = True
        count.ReadOnly = True
        sum.ReadOnly = True
        sum.Width = 150
        flow.Controls.Add(countLabel)
        flow.Controls.Add(count)
        flow.Controls.Add(sumLabel)
        flow.Controls.Add(sum)
        bottom.Controls.Add(flow)
        panel.Controls.Add(group)
        panel.Controls.Add(bottom)
    End Sub
End Class
