' The controls of Form_Gabz_Anbar_riyali_amval1 (the older asset receipt), whose designer code is
' missing: each control the code declares, created and placed plainly after its successor
' Form_Gabz_Anbar_riyali_amvalSanad1: header (number TextBox1, date TextBox2, warehouse code
' TextBox7 and name TextBox8, the direct issue's number TextBox6, description TextBox15), the lines
' grid with the twelve columns db_show binds by position (goods code, request, asset number,
' quantity and unit price typed; the goods' ledger and sub-account codes hidden), the stock of the
' current line's goods (TextBox3), the sums (quantity TextBox5, amount TextBox4) and the tool bar.
' TextBox10 (registered) and TextBox22 (the number this window holds) are state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Gabz_Anbar_riyali_amval1
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفکالاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفانبارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()

        ' The lines: r, code_k, name2, sh_darkhast, sh_amval, havale_moshatgim, vahad, tadad, mab_v,
        ' mab_k, code_g_k, code_m_k.
        Dim headers As String() = {"ردیف", "کد کالا", "نام کالا", "شماره درخواست", "شماره اموال", "حواله مستقیم", "واحد کالا", "تعداد", "مبلغ واحد", "مبلغ کل", "code_g_k", "code_m_k"}
        For i As Integer = 0 To headers.Length - 1
            Dim column As New System.Windows.Forms.DataGridViewTextBoxColumn
            column.HeaderText = headers(i)
            column.Name = "Column" & (i + 1)
            column.ReadOnly = Not (i = 1 Or i = 3 Or i = 4 Or i = 7 Or i = 8)
            column.Visible = i < 10
            Me.DataGridView1.Columns.Add(column)
        Next
        Me.DataGridView1.Columns(2).Width = 200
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

        Me.SaveToolStripButton.Text = "&ثبت - F4"
        Me.ToolStripButton1.Text = "برگشت ثبت - F8"
        Me.ToolStripButton4.Text = "&حذف - F5"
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
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripButton, Me.ToolStripButton1, Me.ToolStripButton4, Me.PrintToolStripButton, Me.ToolStripButton5, Me.ToolStripButton7})
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.Yes

        ' Header.
        Dim header As New System.Windows.Forms.FlowLayoutPanel
        header.Dock = System.Windows.Forms.DockStyle.Top
        header.Height = 70
        header.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Dim boxes As System.Windows.Forms.TextBox() = {Me.TextBox1, Me.TextBox2, Me.TextBox7, Me.TextBox8, Me.TextBox6, Me.TextBox15}
        Dim names As String() = {"TextBox1", "TextBox2", "TextBox7", "TextBox8", "TextBox6", "TextBox15"}
        Dim captions As String() = {"شماره :", "تاریخ :", "انبار :", "", "شماره حواله :", "شرح :"}
        For i As Integer = 0 To boxes.Length - 1
            If captions(i) <> "" Then header.Controls.Add(New System.Windows.Forms.Label With {.Text = captions(i), .AutoSize = True})
            boxes(i).Name = names(i)
            header.Controls.Add(boxes(i))
        Next
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Width = 180
        Me.TextBox15.Width = 350

        ' Stock, sums, state.
        Dim totals As New System.Windows.Forms.FlowLayoutPanel
        totals.Dock = System.Windows.Forms.DockStyle.Bottom
        totals.Height = 36
        totals.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        totals.Controls.Add(New System.Windows.Forms.Label With {.Text = "موجودی :", .AutoSize = True})
        totals.Controls.Add(Me.TextBox3)
        totals.Controls.Add(New System.Windows.Forms.Label With {.Text = "جمع تعداد :", .AutoSize = True})
        totals.Controls.Add(Me.TextBox5)
        totals.Controls.Add(New System.Windows.Forms.Label With {.Text = "جمع کل :", .AutoSize = True})
        totals.Controls.Add(Me.TextBox4)
        Me.TextBox4.Width = 150
        For Each box As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {Me.TextBox3, Me.TextBox4, Me.TextBox5}
            box.ReadOnly = True
        Next
        Me.TextBox10.Visible = False
        Me.TextBox22.Visible = False
        totals.Controls.Add(Me.TextBox10)
        totals.Controls.Add(Me.TextBox22)

        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(totals)
        Me.Controls.Add(header)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Name = "Form_Gabz_Anbar_riyali_amval1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "قبض انبار اموال"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
