' The controls of Form_Gabz_Anbar_magdari1 (warehouse receipt by quantity), whose designer code is
' missing: each control the code declares, created and placed plainly after its twin the issue by
' quantity (Form_Havale_Anbar_magdari): header (number TextBox1, date TextBox2, warehouse code
' TextBox7 and name TextBox8, supplier account TextBox11 and name TextBox14, description TextBox15,
' ButtonX3 that defines an account), the lines grid bound by db_show to g_anbar_m2 (row first, as
' the line menu reads it from cell 0; goods code and quantity; the goods' ledger and sub-account
' codes hidden), the quantity sum (TextBox5) and the tool bar. TextBox10 (registered) and TextBox22
' (the number this window holds) are state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Gabz_Anbar_magdari1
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
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()

        ' The lines: r, code_k, tadad, code_g_k, code_m_k.
        Dim headers As String() = {"ردیف", "کد کالا", "تعداد", "code_g_k", "code_m_k"}
        Dim fields As String() = {"r", "code_k", "tadad", "code_g_k", "code_m_k"}
        For i As Integer = 0 To headers.Length - 1
            Dim column As New System.Windows.Forms.DataGridViewTextBoxColumn
            column.HeaderText = headers(i)
            column.DataPropertyName = fields(i)
            column.Name = "Column" & (i + 1)
            column.ReadOnly = Not (i = 1 Or i = 2)
            column.Visible = i < 3
            Me.DataGridView1.Columns.Add(column)
        Next
        Me.DataGridView1.AutoGenerateColumns = False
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

        Dim bar As New System.Windows.Forms.ToolStrip
        bar.Dock = System.Windows.Forms.DockStyle.Top
        bar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PrintToolStripButton.Text = "&چاپ - F6"
        Me.ToolStripButton7.Text = "&اولین"
        Me.ToolStripButton5.Text = "&آخرین"
        bar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripButton, Me.ToolStripButton7, Me.ToolStripButton5})

        ' Header.
        Dim header As New System.Windows.Forms.FlowLayoutPanel
        header.Dock = System.Windows.Forms.DockStyle.Top
        header.Height = 70
        header.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Dim boxes As System.Windows.Forms.TextBox() = {Me.TextBox1, Me.TextBox2, Me.TextBox7, Me.TextBox8, Me.TextBox11, Me.TextBox14, Me.TextBox15}
        Dim names As String() = {"TextBox1", "TextBox2", "TextBox7", "TextBox8", "TextBox11", "TextBox14", "TextBox15"}
        Dim captions As String() = {"شماره :", "تاریخ :", "انبار :", "", "تحویل دهنده :", "", "شرح :"}
        For i As Integer = 0 To boxes.Length - 1
            If captions(i) <> "" Then header.Controls.Add(New System.Windows.Forms.Label With {.Text = captions(i), .AutoSize = True})
            boxes(i).Name = names(i)
            header.Controls.Add(boxes(i))
        Next
        Me.TextBox8.ReadOnly = True
        Me.TextBox14.ReadOnly = True
        Me.TextBox8.Width = 180
        Me.TextBox14.Width = 180
        Me.TextBox15.Width = 350
        Me.ButtonX3.Text = "تعریف حساب"
        header.Controls.Add(Me.ButtonX3)

        Dim totals As New System.Windows.Forms.FlowLayoutPanel
        totals.Dock = System.Windows.Forms.DockStyle.Bottom
        totals.Height = 36
        totals.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        totals.Controls.Add(New System.Windows.Forms.Label With {.Text = "جمع تعداد :", .AutoSize = True})
        Me.TextBox5.ReadOnly = True
        totals.Controls.Add(Me.TextBox5)
        Me.TextBox10.Visible = False
        Me.TextBox22.Visible = False
        totals.Controls.Add(Me.TextBox10)
        totals.Controls.Add(Me.TextBox22)

        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(totals)
        Me.Controls.Add(header)
        Me.Controls.Add(bar)
        Me.ClientSize = New System.Drawing.Size(950, 600)
        Me.Name = "Form_Gabz_Anbar_magdari1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "قبض انبار مقداری"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
