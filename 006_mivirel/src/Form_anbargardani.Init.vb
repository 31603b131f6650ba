' The controls of Form_anbargardani, whose designer code is missing: each control the code declares,
' created and placed plainly (header fields in a row, the list's grid below, the tool bar on top).
' The grid has the nine columns the code reads by position, as in its twin Form_mojode_aval_dorea_r1:
' row, item code, item name, unit, quantity, unit amount, amount, item group and item codes.
Partial Class Form_anbargardani
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.تToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.جایگذاریسندToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعریفانبارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.کاردکسکالاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.Button7 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()

        Dim menu As New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1.Text = "درج سطر"
        Me.ToolStripMenuItem2.Text = "حذف سطر"
        Me.تToolStripMenuItem.Text = "تعریف کالا"
        Me.جایگذاریسندToolStripMenuItem.Text = "تعریف واحد کالا"
        Me.تعریفانبارToolStripMenuItem.Text = "تعریف انبار"
        Me.کاردکسکالاToolStripMenuItem.Text = "کاردکس کالا"
        menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.تToolStripMenuItem, Me.جایگذاریسندToolStripMenuItem, Me.تعریفانبارToolStripMenuItem, Me.کاردکسکالاToolStripMenuItem})

        Dim headers As String() = {"ردیف", "کد کالا", "نام کالا", "واحد کالا", "تعداد", "مبلغ واحد", "مبلغ کل", "code_k_g", "code_k_k"}
        For i As Integer = 0 To headers.Length - 1
            Dim column As New System.Windows.Forms.DataGridViewTextBoxColumn
            column.HeaderText = headers(i)
            column.Name = "Column" & (i + 1)
            column.Visible = i < 7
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
        Me.PrintToolStripButton.Text = "چاپ"
        Me.ToolStripButton3.Text = "فیلتر"
        Me.ToolStripButton3.Enabled = False
        Me.ToolStripButton7.Text = "اولین"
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
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.SaveToolStripButton, Me.ToolStripButton1, Me.ToolStripButton4, Me.PrintToolStripButton, Me.ToolStripButton3, Me.ToolStripButton7, Me.ToolStripButton5, Me.HelpToolStripButton})
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BindingNavigator1.Name = "BindingNavigator1"

        Dim inputs As New System.Windows.Forms.FlowLayoutPanel
        inputs.Dock = System.Windows.Forms.DockStyle.Top
        inputs.AutoSize = True
        inputs.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Dim fields As System.Windows.Forms.Control() = {Me.TextBox1, Me.TextBox2, Me.TextBox6, Me.TextBox7}
        Dim captions As String() = {"شماره  :", "تاریخ  : ", "انبار :", ""}
        Dim names As String() = {"TextBox1", "TextBox2", "TextBox6", "TextBox7"}
        For i As Integer = 0 To fields.Length - 1
            If captions(i) <> "" Then inputs.Controls.Add(New System.Windows.Forms.Label With {.Text = captions(i), .AutoSize = True})
            fields(i).Name = names(i)
            inputs.Controls.Add(fields(i))
        Next
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Width = 200

        Dim totals As New System.Windows.Forms.FlowLayoutPanel
        totals.Dock = System.Windows.Forms.DockStyle.Bottom
        totals.AutoSize = True
        totals.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        totals.Controls.Add(New System.Windows.Forms.Label With {.Text = "جمع تعداد :", .AutoSize = True})
        totals.Controls.Add(Me.TextBox5)
        totals.Controls.Add(New System.Windows.Forms.Label With {.Text = "جمع کل :", .AutoSize = True})
        totals.Controls.Add(Me.TextBox4)
        totals.Controls.Add(Me.TextBox3)
        totals.Controls.Add(Me.Button7)
        Me.TextBox5.ReadOnly = True
        Me.TextBox4.ReadOnly = True
        Me.TextBox3.Visible = False
        Me.Button7.Text = "خروج"
        ' The posting flag (0/1) and the number this form holds open: state, not shown.
        Me.TextBox10.Visible = False
        Me.TextBox22.Visible = False
        Me.TextBox10.Text = "0"
        totals.Controls.Add(Me.TextBox10)
        totals.Controls.Add(Me.TextBox22)

        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(totals)
        Me.Controls.Add(inputs)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "Form_anbargardani"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
