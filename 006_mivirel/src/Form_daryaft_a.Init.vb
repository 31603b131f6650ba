' The controls of Form_daryaft_a, whose designer code is missing: each control the code declares,
' created and placed plainly (header fields in rows, the cheque grid below, the tool bar on top).
' The grid has the seven columns the code reads by position (row, amount, cheque number, due date,
' account number, bank and cheque code), bound to the daryaft2 columns db_show names. TextBox10
' (registered flag), TextBox22 (the number this form holds open) and TextBox19 are state;
' TextBox14, TextBox17 and TextBox18 are the hints the buttons show while the mouse is over them.
Partial Class Form_daryaft_a
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.CopyToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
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
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()

        Dim menu As New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1.Text = "درج سطر"
        Me.ToolStripMenuItem2.Text = "حذف سطر"
        menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Dim headers As String() = {"ردیف", "مبلغ چک", "شماره چک", "تاریخ چک", "شماره حساب", "نام بانک", "code_chek"}
        Dim fields As String() = {"r", "mab_chek", "sh_chek", "date_chek", "sh_jari", "name_bank", "code_chek"}
        Me.DataGridView1.AutoGenerateColumns = False
        For i As Integer = 0 To headers.Length - 1
            Dim column As New System.Windows.Forms.DataGridViewTextBoxColumn
            column.HeaderText = headers(i)
            column.DataPropertyName = fields(i)
            column.Name = "Column" & (i + 1)
            column.Visible = i < 6
            column.ReadOnly = (i = 0)
            Me.DataGridView1.Columns.Add(column)
        Next
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.ContextMenuStrip = menu
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Name = "DataGridView1"

        Me.ToolStripButton2.Text = "خروج"
        Me.SaveToolStripButton.Text = "ثبت"
        Me.ToolStripButton1.Text = "برگشت از ثبت"
        Me.ToolStripButton4.Text = "حذف"
        Me.NewToolStripButton.Text = "جدید"
        Me.PrintToolStripButton.Text = "چاپ"
        Me.CopyToolStripButton.Text = "فاکتور"
        Me.ToolStripButton7.Text = "اولین"
        Me.ToolStripButton6.Text = "قبلی"
        Me.ToolStripButton8.Text = "بعدی"
        Me.ToolStripButton5.Text = "آخرین"
        Me.HelpToolStripButton.Text = "راهنما"
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.BindingNavigatorSeparator, Me.SaveToolStripButton, Me.ToolStripButton1, Me.ToolStripButton4, Me.NewToolStripButton, Me.PrintToolStripButton, Me.toolStripSeparator1, Me.CopyToolStripButton, Me.BindingNavigatorSeparator1, Me.ToolStripButton7, Me.ToolStripButton6, Me.ToolStripButton8, Me.ToolStripButton5, Me.ToolStripSeparator7, Me.HelpToolStripButton, Me.toolStripSeparator})
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BindingNavigator1.Name = "BindingNavigator1"

        ' Header: number, date, payer (ledger TextBox9, account TextBox7, name TextBox6), receiver
        ' (ledger TextBox11, account TextBox8, name TextBox3), cash amount, slip number, description.
        Me.GroupPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupPanel1.Height = 120
        Dim header As New System.Windows.Forms.FlowLayoutPanel
        header.Dock = System.Windows.Forms.DockStyle.Fill
        header.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Dim boxes As System.Windows.Forms.TextBox() = {Me.TextBox1, Me.TextBox2, Me.TextBox9, Me.TextBox7, Me.TextBox6, Me.TextBox11, Me.TextBox8, Me.TextBox3, Me.TextBox12, Me.TextBox21, Me.TextBox13}
        Dim names As String() = {"TextBox1", "TextBox2", "TextBox9", "TextBox7", "TextBox6", "TextBox11", "TextBox8", "TextBox3", "TextBox12", "TextBox21", "TextBox13"}
        Dim captions As String() = {"شماره :", "تاریخ :", "پرداخت کننده :", "", "", "دریافت کننده :", "", "", "مبلغ نقد :", "شماره فیش :", "شرح :"}
        For i As Integer = 0 To boxes.Length - 1
            If captions(i) <> "" Then header.Controls.Add(New System.Windows.Forms.Label With {.Text = captions(i), .AutoSize = True})
            boxes(i).Name = names(i)
            header.Controls.Add(boxes(i))
        Next
        Me.TextBox6.ReadOnly = True
        Me.TextBox3.ReadOnly = True
        Me.TextBox6.Width = 180
        Me.TextBox3.Width = 180
        Me.TextBox13.Width = 300
        Me.ButtonX1.Text = "..."
        Me.ButtonX2.Text = "..."
        Me.ButtonX3.Text = "تعریف حساب"
        header.Controls.Add(Me.ButtonX1)
        header.Controls.Add(Me.ButtonX2)
        header.Controls.Add(Me.ButtonX3)
        Me.GroupPanel1.Controls.Add(header)

        ' Totals: cheques (TextBox5) and cheques plus cash (TextBox4); the hidden state boxes.
        Me.GroupPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupPanel2.Height = 40
        Dim totals As New System.Windows.Forms.FlowLayoutPanel
        totals.Dock = System.Windows.Forms.DockStyle.Fill
        totals.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        totals.Controls.Add(New System.Windows.Forms.Label With {.Text = "جمع چکها :", .AutoSize = True})
        totals.Controls.Add(Me.TextBox5)
        totals.Controls.Add(New System.Windows.Forms.Label With {.Text = "جمع کل :", .AutoSize = True})
        totals.Controls.Add(Me.TextBox4)
        Me.Button1.Text = "خروج"
        totals.Controls.Add(Me.Button1)
        Me.TextBox5.ReadOnly = True
        Me.TextBox4.ReadOnly = True
        For Each hidden As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {Me.TextBox10, Me.TextBox22, Me.TextBox19, Me.TextBox14, Me.TextBox17, Me.TextBox18}
            hidden.Visible = False
            totals.Controls.Add(hidden)
        Next
        Me.TextBox14.Text = "تعریف حساب"
        Me.TextBox17.Text = "انتخاب دریافت کننده"
        Me.TextBox18.Text = "انتخاب پرداخت کننده"
        Me.GroupPanel2.Controls.Add(totals)

        ' Timer1 keeps the totals and the number's lock current, Timer2 the receiver's name; both run
        ' while the form is shown.
        Me.Timer1.Interval = 1000
        Me.Timer2.Interval = 1000
        AddHandler Me.VisibleChanged, Sub()
                                          Me.Timer1.Enabled = Me.Visible
                                          Me.Timer2.Enabled = Me.Visible
                                      End Sub

        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupPanel2)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "Form_daryaft_a"
        Me.Text = "دریافت"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
