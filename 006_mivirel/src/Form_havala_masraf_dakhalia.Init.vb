' The controls of Form_havala_masraf_dakhalia (internal consumption issue), whose designer code is
' missing: each control the code declares, created and placed plainly after the warehouse issue
' (Form_Havale_Anbar_riyali): header (number TextBox1, date TextBox2, consumer account code
' TextBox6 and its name TextBox8, description TextBox3, voucher number TextBox9 with ButtonX1 that
' shows it, ButtonX3 that defines an account), the lines grid with the eleven columns db_show binds
' by position (warehouse and goods codes, quantity and unit price typed, the rest read), the sums
' (quantity TextBox5, amount TextBox4), the unit price read from the goods card (TextBox21) and
' the tool bar with the keys me_KeyUp answers. TextBox22 (the number this window holds) is state;
' TextBox13 and TextBox14 are the hints the two buttons show while the mouse is over them.
' Timer1 keeps the sums and the number's lock current while the window is shown.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_havala_masraf_dakhalia
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفکالاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفانبارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX
        Me.Button7 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()

        ' The lines: r, code_a, name_a, code_k, name_k, vahad, tadad, mablag_v, mablag_k, code_k_g,
        ' code_k_k.
        Dim headers As String() = {"ردیف", "کد انبار", "نام انبار", "کد کالا", "نام کالا", "واحد کالا", "تعداد", "مبلغ واحد", "مبلغ کل", "code_k_g", "code_k_k"}
        For i As Integer = 0 To headers.Length - 1
            Dim column As New System.Windows.Forms.DataGridViewTextBoxColumn
            column.HeaderText = headers(i)
            column.Name = "Column" & (i + 1)
            column.ReadOnly = Not (i = 1 Or i = 3 Or i = 6 Or i = 7)
            column.Visible = i < 9
            Me.DataGridView1.Columns.Add(column)
        Next
        Me.DataGridView1.Columns(4).Width = 200
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False

        Dim menu As New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1.Text = "ایجاد سطر"
        Me.ToolStripMenuItem2.Text = "حذف سطر"
        Me.تعریفکالاToolStripMenuItem.Text = "تعریف کالا"
        Me.تعریفانبارToolStripMenuItem.Text = "تعریف انبار"
        menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.تعریفکالاToolStripMenuItem, Me.تعریفانبارToolStripMenuItem})
        Me.DataGridView1.ContextMenuStrip = menu

        Me.ToolStripButton2.Text = "بازگشت -Esc"
        Me.SaveToolStripButton.Text = "&ثبت - F4"
        Me.ToolStripButton1.Text = "برگشت ثبت - F8"
        Me.ToolStripButton4.Text = "&حذف - F5"
        Me.NewToolStripButton.Text = "&جدید - F2"
        Me.PrintToolStripButton.Text = "&چاپ - F6"
        Me.ToolStripButton5.Text = "&آخرین"
        Me.ToolStripButton6.Text = "&بعدی"
        Me.ToolStripButton8.Text = "&قبلی"
        Me.ToolStripButton7.Text = "&اولین"
        Me.HelpToolStripButton.Text = "راهنما"
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.SaveToolStripButton, Me.ToolStripButton1, Me.ToolStripButton4, Me.NewToolStripButton, Me.PrintToolStripButton, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton8, Me.ToolStripButton7, Me.toolStripSeparator, Me.HelpToolStripButton})
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.Yes

        ' Header.
        Me.GroupPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupPanel1.Height = 90
        Dim header As New System.Windows.Forms.FlowLayoutPanel
        header.Dock = System.Windows.Forms.DockStyle.Fill
        header.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Dim boxes As System.Windows.Forms.TextBox() = {Me.TextBox1, Me.TextBox2, Me.TextBox6, Me.TextBox8, Me.TextBox3, Me.TextBox9}
        Dim names As String() = {"TextBox1", "TextBox2", "TextBox6", "TextBox8", "TextBox3", "TextBox9"}
        Dim captions As String() = {"شماره :", "تاریخ :", "مصرف کننده :", "", "شرح :", "شماره سند :"}
        For i As Integer = 0 To boxes.Length - 1
            If captions(i) <> "" Then header.Controls.Add(New System.Windows.Forms.Label With {.Text = captions(i), .AutoSize = True})
            boxes(i).Name = names(i)
            header.Controls.Add(boxes(i))
        Next
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Width = 200
        Me.TextBox3.Width = 350
        Me.TextBox9.ReadOnly = True
        Me.ButtonX3.Text = "..."
        Me.ButtonX1.Text = "سند"
        header.Controls.Add(Me.ButtonX3)
        header.Controls.Add(Me.ButtonX1)
        Me.TextBox13.Text = "تعریف حساب"
        Me.TextBox14.Text = "نمایش سند"
        For Each hint As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {Me.TextBox13, Me.TextBox14}
            hint.ReadOnly = True
            hint.Visible = False
            header.Controls.Add(hint)
        Next
        Me.GroupPanel1.Controls.Add(header)

        ' Sums, the unit price from the goods card, the close button and the held number.
        Me.GroupPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupPanel2.Height = 40
        Dim totals As New System.Windows.Forms.FlowLayoutPanel
        totals.Dock = System.Windows.Forms.DockStyle.Fill
        totals.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        totals.Controls.Add(New System.Windows.Forms.Label With {.Text = "جمع تعداد :", .AutoSize = True})
        totals.Controls.Add(Me.TextBox5)
        totals.Controls.Add(New System.Windows.Forms.Label With {.Text = "جمع کل :", .AutoSize = True})
        totals.Controls.Add(Me.TextBox4)
        totals.Controls.Add(New System.Windows.Forms.Label With {.Text = "مبلغ واحد :", .AutoSize = True})
        totals.Controls.Add(Me.TextBox21)
        Me.TextBox4.Width = 150
        Me.TextBox5.ReadOnly = True
        Me.TextBox4.ReadOnly = True
        Me.TextBox21.ReadOnly = True
        Me.Button7.Text = "بازگشت-Esc"
        totals.Controls.Add(Me.Button7)
        Me.TextBox22.Visible = False
        totals.Controls.Add(Me.TextBox22)
        Me.GroupPanel2.Controls.Add(totals)

        Me.Timer1.Interval = 1000
        AddHandler Me.VisibleChanged, Sub() Me.Timer1.Enabled = Me.Visible

        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupPanel2)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.KeyPreview = True
        Me.Name = "Form_havala_masraf_dakhalia"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "حواله مصرف داخلی"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
