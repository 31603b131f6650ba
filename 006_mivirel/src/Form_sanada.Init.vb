' The controls of Form_sanada (the accounting voucher), whose designer code is missing: each control
' the code declares, created and placed plainly after the voucher window of calriro
' (Form_sanad_ha1a): the voucher's header (number TextBox1, date TextBox2, description TextBox3,
' state ticks: balanced CheckBox1, registered CheckBox2, final CheckBox3), the lines grid with the
' eight columns data_show2 binds by position, the account of the current line (ledger TextBox7 and
' TextBox9, sub-account TextBox8 and TextBox10), the sums (debit TextBox5, credit TextBox4,
' difference TextBox11) and the tool bar with the keys me_KeyUp answers. TextBox6 (the number this
' window made) is state. Timer1 keeps the sums current while the window is shown.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_sanada
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.کپیسطرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.جایگذاریسطرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.CopyToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PasteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.Button10 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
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
        Me.SuspendLayout()

        ' The lines: row, account code, description, debit, credit, refer number and kind, cheque
        ' code (r, code_hasab, sharh_artical, mablag_bad, mablag_bas, sh_atf, noe_atf, code_chek).
        Dim headers As String() = {"ردیف", "کد حساب", "شرح آرتیکل", "مبلغ بدهکار", "مبلغ بستانکار", "شماره عطف", "نوع عطف", "code_chek"}
        Dim columns As System.Windows.Forms.DataGridViewTextBoxColumn() = {Me.Column1, Me.Column5, Me.Column2, Me.Column3, Me.Column4, Me.Column6, Me.Column7, Me.Column8}
        For i As Integer = 0 To columns.Length - 1
            columns(i).HeaderText = headers(i)
            columns(i).Name = "Column" & "15234678".Substring(i, 1)
            columns(i).ReadOnly = (i = 0 Or i >= 5)
        Next
        Me.Column2.Width = 300
        Me.Column8.Visible = False
        Me.DataGridView1.Columns.AddRange(columns)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False

        ' The grid's menu: new line (Alt+N), delete line (Alt+D), copy and paste a line.
        Dim menu As New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N
        Me.ToolStripMenuItem1.Text = "ایجاد سطر"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.ShortcutKeys = System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D
        Me.ToolStripMenuItem2.Text = "حذف سطر"
        Me.کپیسطرToolStripMenuItem.Name = "کپیسطرToolStripMenuItem"
        Me.کپیسطرToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C
        Me.کپیسطرToolStripMenuItem.Text = "کپی سطر"
        Me.جایگذاریسطرToolStripMenuItem.Name = "جایگذاریسطرToolStripMenuItem"
        Me.جایگذاریسطرToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V
        Me.جایگذاریسطرToolStripMenuItem.Text = "جایگذاری سطر"
        menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.کپیسطرToolStripMenuItem, Me.جایگذاریسطرToolStripMenuItem})
        Me.DataGridView1.ContextMenuStrip = menu

        ' Tool bar, with the keys the window answers.
        Me.ToolStripButton2.Text = "بازگشت -Esc"
        Me.SaveToolStripButton.Text = "&ثبت - F4"
        Me.ToolStripButton1.Text = "برگشت ثبت - F8"
        Me.ToolStripButton4.Text = "&حذف - F5"
        Me.NewToolStripButton.Text = "&جدید - F2"
        Me.ToolStripButton9.Text = "& پیش نمایش چاپ- F7"
        Me.PrintToolStripButton.Text = "&چاپ - F6"
        Me.ToolStripButton3.Text = "فیلتر - F3"
        Me.CopyToolStripButton.Text = "&   کپی سطر"
        Me.PasteToolStripButton.Text = "& جایگذاری سطر"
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
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.SaveToolStripButton, Me.ToolStripButton1, Me.ToolStripButton4, Me.NewToolStripButton, Me.ToolStripButton9, Me.PrintToolStripButton, Me.ToolStripSeparator5, Me.ToolStripButton3, Me.CopyToolStripButton, Me.PasteToolStripButton, Me.BindingNavigatorSeparator1, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton8, Me.ToolStripButton7, Me.ToolStripSeparator7, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.Yes

        ' Header: number, date, description and the voucher's state.
        Dim header As New System.Windows.Forms.FlowLayoutPanel
        header.Dock = System.Windows.Forms.DockStyle.Top
        header.Height = 60
        header.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox3.Width = 400
        PlaceSanad(header, "شماره", Me.TextBox1, "TextBox1")
        PlaceSanad(header, "تاریخ", Me.TextBox2, "TextBox2")
        PlaceSanad(header, "شرح کلی", Me.TextBox3, "TextBox3")
        Me.CheckBox1.Text = "تراز"
        Me.CheckBox2.Text = "ثبت موقت"
        Me.CheckBox3.Text = "ثبت قطعی"
        For Each box As System.Windows.Forms.CheckBox In New System.Windows.Forms.CheckBox() {Me.CheckBox1, Me.CheckBox2, Me.CheckBox3}
            box.AutoCheck = False
            box.AutoSize = True
            header.Controls.Add(box)
        Next
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox3.Name = "CheckBox3"

        ' Below the lines: the current line's account, the sums, the close button.
        Dim footer As New System.Windows.Forms.FlowLayoutPanel
        footer.Dock = System.Windows.Forms.DockStyle.Bottom
        footer.Height = 70
        footer.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox9.Width = 200
        Me.TextBox10.Width = 200
        PlaceSanad(footer, "حساب کل", Me.TextBox7, "TextBox7")
        PlaceSanad(footer, "", Me.TextBox9, "TextBox9")
        PlaceSanad(footer, "معین", Me.TextBox8, "TextBox8")
        PlaceSanad(footer, "", Me.TextBox10, "TextBox10")
        PlaceSanad(footer, "جمع بدهکار", Me.TextBox5, "TextBox5")
        PlaceSanad(footer, "جمع بستانکار", Me.TextBox4, "TextBox4")
        PlaceSanad(footer, "اختلاف", Me.TextBox11, "TextBox11")
        For Each box As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {Me.TextBox7, Me.TextBox8, Me.TextBox9, Me.TextBox10, Me.TextBox4, Me.TextBox5, Me.TextBox11}
            box.ReadOnly = True
        Next
        Me.Button10.Name = "Button10"
        Me.Button10.Text = "بازگشت"
        footer.Controls.Add(Me.Button10)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Visible = False
        footer.Controls.Add(Me.TextBox6)

        Me.Timer1.Interval = 1000
        AddHandler Me.VisibleChanged, Sub() Me.Timer1.Enabled = Me.Visible

        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(footer)
        Me.Controls.Add(header)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Name = "Form_sanada"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سند حسابداری"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ' A caption (if any) and its box, in the row.
    Private Sub PlaceSanad(row As System.Windows.Forms.Control, caption As String, box As System.Windows.Forms.TextBox, name As String)
        If caption <> "" Then row.Controls.Add(New System.Windows.Forms.Label With {.Text = caption & " :", .AutoSize = True})
        box.Name = name
        row.Controls.Add(box)
    End Sub
End Class
