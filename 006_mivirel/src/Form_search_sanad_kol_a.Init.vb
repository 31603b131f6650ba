' The controls of Form_search_sanad_kol_a (voucher search and voucher printing), whose designer code
' is missing: each control the code declares, created and placed plainly. TabItem1 holds the search
' that Form_yafte_sanad_kol_a reads: voucher numbers (TextBox16 to TextBox15) or dates (TextBox17 to
' TextBox3, or a month of ComboBox5 when ComboBox4 asks for a monthly voucher), ledger and
' sub-account range (TextBox6/TextBox7 to TextBox13/TextBox12, names in TextBox8, TextBox9,
' TextBox11, TextBox10), amounts (TextBox5 to TextBox4), refer numbers (TextBox2 to TextBox19) and
' kind (ComboBox1, its items in the order Form_yafte_sanad_kol_a compares them), descriptions
' (TextBox1 voucher, TextBox18 line), state (ComboBox2) and side (ComboBox3). TabItem2 prints the
' vouchers of a number (TextBox22 to TextBox21) or date range (TextBox23 to TextBox20) in the form
' ComboBox7 names (its items by the position preint_k compares; the fourth is the monthly voucher,
' whose month is ComboBox6).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_search_sanad_kol_a
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.Button
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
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
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()

        ' Lists.
        Me.ComboBox1.Items.AddRange(New Object() {"همه", "خريد", "بر خريد", "فروش", "بر فروش", "ح.م.د", "دريافت", "پرداخت", "نقد کردن چک", "در جريان وصول", "برگشت چک", "وصول چک", "وصول چک-خ", "برگشت چک-خ"})
        Me.ComboBox2.Items.AddRange(New Object() {"همه", "پیش نویس", "موقت", "قطعی"})
        Me.ComboBox3.Items.AddRange(New Object() {"هردو", "بدهکار", "بستانکار"})
        Me.ComboBox4.Items.AddRange(New Object() {"مطابق باسند", "سند ماهانه"})
        Me.ComboBox7.Items.AddRange(New Object() {"مطابق باسند", "سند کل", "سند معین", "سند ماهانه"})
        For month As Integer = 1 To 12
            Me.ComboBox5.Items.Add(CStr(month))
            Me.ComboBox6.Items.Add(CStr(month))
        Next
        Me.ComboBox5.Visible = False
        Me.ComboBox6.Visible = False
        Me.Label18.Visible = False
        Me.Label24.Visible = False

        ' TabItem1: the search.
        Dim search As New System.Windows.Forms.FlowLayoutPanel
        search.Dock = System.Windows.Forms.DockStyle.Fill
        search.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton1.Text = "شماره سند از"
        Me.RadioButton2.Text = "تاریخ از"
        Me.RadioButton1.AutoSize = True
        Me.RadioButton2.AutoSize = True
        Me.GroupBox5.Text = "محدوده"
        Me.GroupBox5.Width = 760
        Me.GroupBox5.Height = 80
        Dim range As New System.Windows.Forms.FlowLayoutPanel
        range.Dock = System.Windows.Forms.DockStyle.Fill
        range.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        range.Controls.Add(Me.RadioButton1)
        PlaceSearch(range, Nothing, "", Me.TextBox16, "TextBox16")
        PlaceSearch(range, Nothing, "تا", Me.TextBox15, "TextBox15")
        range.SetFlowBreak(Me.TextBox15, True)
        range.Controls.Add(Me.RadioButton2)
        PlaceSearch(range, Nothing, "", Me.TextBox17, "TextBox17")
        PlaceSearch(range, Nothing, "تا", Me.TextBox3, "TextBox3")
        range.Controls.Add(Me.ComboBox4)
        Me.Label18.Text = "ماه :"
        Me.Label18.AutoSize = True
        range.Controls.Add(Me.Label18)
        range.Controls.Add(Me.ComboBox5)
        Me.GroupBox5.Controls.Add(range)
        search.Controls.Add(Me.GroupBox5)
        search.SetFlowBreak(Me.GroupBox5, True)
        For Each name As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {Me.TextBox8, Me.TextBox9, Me.TextBox11, Me.TextBox10}
            name.ReadOnly = True
            name.Width = 170
        Next
        PlaceSearch(search, Me.Label17, "از حساب کل :", Me.TextBox6, "TextBox6")
        PlaceSearch(search, Nothing, "", Me.TextBox8, "TextBox8")
        PlaceSearch(search, Nothing, "معین :", Me.TextBox7, "TextBox7")
        PlaceSearch(search, Nothing, "", Me.TextBox9, "TextBox9")
        search.SetFlowBreak(Me.TextBox9, True)
        PlaceSearch(search, Nothing, "تا حساب کل :", Me.TextBox13, "TextBox13")
        PlaceSearch(search, Nothing, "", Me.TextBox11, "TextBox11")
        PlaceSearch(search, Nothing, "معین :", Me.TextBox12, "TextBox12")
        PlaceSearch(search, Nothing, "", Me.TextBox10, "TextBox10")
        search.SetFlowBreak(Me.TextBox10, True)
        PlaceSearch(search, Nothing, "مبلغ از :", Me.TextBox5, "TextBox5")
        PlaceSearch(search, Nothing, "تا :", Me.TextBox4, "TextBox4")
        PlaceSearch(search, Nothing, "بدهکار / بستانکار :", Me.ComboBox3, "ComboBox3")
        search.SetFlowBreak(Me.ComboBox3, True)
        PlaceSearch(search, Me.Label19, "شماره عطف از :", Me.TextBox2, "TextBox2")
        PlaceSearch(search, Nothing, "تا :", Me.TextBox19, "TextBox19")
        PlaceSearch(search, Nothing, "نوع عطف :", Me.ComboBox1, "ComboBox1")
        search.SetFlowBreak(Me.ComboBox1, True)
        Me.TextBox1.Width = 250
        Me.TextBox18.Width = 250
        PlaceSearch(search, Nothing, "شرح سند :", Me.TextBox1, "TextBox1")
        PlaceSearch(search, Nothing, "شرح آرتیکل :", Me.TextBox18, "TextBox18")
        search.SetFlowBreak(Me.TextBox18, True)
        PlaceSearch(search, Me.Label25, "وضعیت سند :", Me.ComboBox2, "ComboBox2")
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Controls.Add(search)
        Me.TabControlPanel1.Controls.Add(Me.PanelEx2)

        ' TabItem2: printing vouchers.
        Dim print As New System.Windows.Forms.FlowLayoutPanel
        print.Dock = System.Windows.Forms.DockStyle.Fill
        print.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Text = "محدوده"
        Me.GroupBox4.Width = 760
        Me.GroupBox4.Height = 80
        Dim range2 As New System.Windows.Forms.FlowLayoutPanel
        range2.Dock = System.Windows.Forms.DockStyle.Fill
        range2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton4.Text = "شماره سند از"
        Me.RadioButton3.Text = "تاریخ از"
        Me.RadioButton4.AutoSize = True
        Me.RadioButton3.AutoSize = True
        range2.Controls.Add(Me.RadioButton4)
        PlaceSearch(range2, Me.Label20, "", Me.TextBox22, "TextBox22")
        PlaceSearch(range2, Me.Label21, "تا", Me.TextBox21, "TextBox21")
        range2.SetFlowBreak(Me.TextBox21, True)
        range2.Controls.Add(Me.RadioButton3)
        PlaceSearch(range2, Me.Label22, "", Me.TextBox23, "TextBox23")
        PlaceSearch(range2, Me.Label23, "تا", Me.TextBox20, "TextBox20")
        Me.GroupBox4.Controls.Add(range2)
        print.Controls.Add(Me.GroupBox4)
        print.SetFlowBreak(Me.GroupBox4, True)
        Me.ComboBox7.Width = 200
        PlaceSearch(print, Nothing, "نوع چاپ :", Me.ComboBox7, "ComboBox7")
        Me.Label24.Text = "ماه :"
        Me.Label24.AutoSize = True
        print.Controls.Add(Me.Label24)
        print.Controls.Add(Me.ComboBox6)
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx3.Controls.Add(print)
        Me.TabControlPanel2.Controls.Add(Me.PanelEx3)

        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Tabs.Add(Me.TabItem1)
        Me.TabControl1.Tabs.Add(Me.TabItem2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.TabItem = Me.TabItem1
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.TabItem = Me.TabItem2
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "جستجوی اسناد"
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "چاپ اسناد"

        ' Tool bar: back, search (F9), print (F6), help.
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "بازگشت -Esc"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "جستجو - F9"
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Text = "&چاپ - F6"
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
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.BindingNavigatorSeparator, Me.ToolStripButton3, Me.PrintToolStripButton, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.Yes

        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelEx1.Height = 32
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "بازگشت"
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEx1.Controls.Add(Me.Button2)

        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.ClientSize = New System.Drawing.Size(800, 480)
        Me.Name = "Form_search_sanad_kol_a"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "جستجو و چاپ اسناد"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ' A caption (on the given label, or a new one; none when blank) and its box, in the row.
    Private Sub PlaceSearch(row As System.Windows.Forms.Control, label As System.Windows.Forms.Label, caption As String, box As System.Windows.Forms.Control, name As String)
        If label Is Nothing AndAlso caption <> "" Then label = New System.Windows.Forms.Label
        If label IsNot Nothing Then
            label.Text = caption
            label.AutoSize = True
            row.Controls.Add(label)
        End If
        box.Name = name
        row.Controls.Add(box)
    End Sub
End Class
