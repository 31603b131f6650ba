' The controls of Form_Havale_Anbar_magdari (warehouse issue by quantity), whose designer code is
' missing: each control the code declares, created and placed plainly after the issue by amount
' (Form_Havale_Anbar_riyali): header (number TextBox1, date TextBox2, warehouse code TextBox7 and
' name TextBox10, consumer account TextBox6 and name TextBox8, description TextBox3), the lines
' grid with the nine columns db_show binds by position (row, goods code and quantity typed, name
' and unit read, the goods' ledger and sub-account codes hidden), the quantity sum (TextBox5), the
' stock read from the goods card (TextBox21) and the tool bar with the keys me_KeyUp answers.
' TextBox9 (registered), TextBox22 (the number this window holds) are state; TextBox13 is the hint
' ButtonX3 shows while the mouse is over it. Timer1 keeps the sum and the number's lock current
' while the window is shown.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Havale_Anbar_magdari
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX
        Me.Button7 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()

        ' The lines: r, code_h_k, name_k, vahad, tadad, code_k_k, two spare columns, code_m_k.
        Dim row As New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "Column1"}
        Dim columns As System.Windows.Forms.DataGridViewTextBoxColumn() = {row, Me.Column5, Me.Column2, Me.Column6, Me.Column9, Me.Column3, Me.Column4, Me.Column10, Me.Column11}
        Dim headers As String() = {"ردیف", "کد کالا", "نام کالا", "واحد کالا", "تعداد", "code_k_k", "", "", "code_m_k"}
        For i As Integer = 0 To columns.Length - 1
            columns(i).HeaderText = headers(i)
            columns(i).ReadOnly = Not (i = 1 Or i = 4)
            columns(i).Visible = i < 5
        Next
        Me.Column2.Width = 250
        Me.DataGridView1.Columns.AddRange(columns)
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
        Me.ToolStripButton7.Text = "&اولین"
        Me.ToolStripButton5.Text = "&آخرین"
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.SaveToolStripButton, Me.ToolStripButton1, Me.ToolStripButton4, Me.NewToolStripButton, Me.PrintToolStripButton, Me.ToolStripButton5, Me.ToolStripButton7})
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.Yes

        ' Header.
        Dim header As New System.Windows.Forms.FlowLayoutPanel
        header.Dock = System.Windows.Forms.DockStyle.Top
        header.Height = 70
        header.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Dim boxes As System.Windows.Forms.TextBox() = {Me.TextBox1, Me.TextBox2, Me.TextBox7, Me.TextBox10, Me.TextBox6, Me.TextBox8, Me.TextBox3}
        Dim names As String() = {"TextBox1", "TextBox2", "TextBox7", "TextBox10", "TextBox6", "TextBox8", "TextBox3"}
        Dim captions As String() = {"شماره :", "تاریخ :", "انبار :", "", "مصرف کننده :", "", "شرح :"}
        For i As Integer = 0 To boxes.Length - 1
            If captions(i) <> "" Then header.Controls.Add(New System.Windows.Forms.Label With {.Text = captions(i), .AutoSize = True})
            boxes(i).Name = names(i)
            header.Controls.Add(boxes(i))
        Next
        Me.TextBox10.ReadOnly = True
        Me.TextBox8.ReadOnly = True
        Me.TextBox10.Width = 180
        Me.TextBox8.Width = 180
        Me.TextBox3.Width = 350
        Me.ButtonX3.Text = "..."
        header.Controls.Add(Me.ButtonX3)
        Me.TextBox13.Text = "تعریف حساب"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Visible = False
        header.Controls.Add(Me.TextBox13)

        ' Sum, stock, close, state.
        Dim totals As New System.Windows.Forms.FlowLayoutPanel
        totals.Dock = System.Windows.Forms.DockStyle.Bottom
        totals.Height = 36
        totals.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        totals.Controls.Add(New System.Windows.Forms.Label With {.Text = "جمع تعداد :", .AutoSize = True})
        totals.Controls.Add(Me.TextBox5)
        totals.Controls.Add(New System.Windows.Forms.Label With {.Text = "موجودی :", .AutoSize = True})
        totals.Controls.Add(Me.TextBox21)
        Me.TextBox5.ReadOnly = True
        Me.TextBox21.ReadOnly = True
        Me.Button7.Text = "بازگشت-Esc"
        totals.Controls.Add(Me.Button7)
        Me.TextBox9.Visible = False
        Me.TextBox22.Visible = False
        totals.Controls.Add(Me.TextBox9)
        totals.Controls.Add(Me.TextBox22)

        Me.Timer1.Interval = 1000
        AddHandler Me.VisibleChanged, Sub() Me.Timer1.Enabled = Me.Visible

        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(totals)
        Me.Controls.Add(header)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.ClientSize = New System.Drawing.Size(950, 600)
        Me.KeyPreview = True
        Me.Name = "Form_Havale_Anbar_magdari"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "حواله انبار مقداری"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
