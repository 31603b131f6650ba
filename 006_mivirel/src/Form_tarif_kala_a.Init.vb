' The controls of Form_tarif_kala_a, whose designer code is missing: each control the code reads,
' created and placed plainly. TabItem1 = goods groups (code TextBox1, name TextBox2, description
' TextBox3, kind ComboBox2: goods / assets / services, searches TextBox16 code and TextBox15 name,
' list DataGridView1); TabItem2 = goods (group TextBox5 + its name TextBox4, code TextBox7, name
' TextBox6, unit ComboBox1 with Button12 opening the units, order point TextBox8, prices 1-4
' TextBox10/11/12/14, TextBox13 m_f, asset kind ComboBox3 shown for asset groups, searches TextBox18
' code and TextBox17 name, list DataGridView2).
Partial Class Form_tarif_kala_a
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button12 = New DevComponents.DotNetBar.ButtonX
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()

        ' Groups tab: a row of caption + box pairs per line.
        Me.Label16.Text = "نوع :"
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Items.AddRange(New Object() {"کالا", "اموال", "خدمات"})
        Me.ComboBox2.Name = "ComboBox2"
        Me.Field(Me.TabControlPanel1, "کد گروه :", Me.TextBox1, "TextBox1", 520, 40, 80)
        Me.Field(Me.TabControlPanel1, "نام گروه :", Me.TextBox2, "TextBox2", 260, 40, 180)
        Me.Field(Me.TabControlPanel1, "شرح :", Me.TextBox3, "TextBox3", 260, 68, 340)
        Me.PlaceLabel(Me.TabControlPanel1, Me.Label16, 520, 96)
        Me.ComboBox2.Location = New System.Drawing.Point(420, 93)
        Me.ComboBox2.Size = New System.Drawing.Size(100, 21)
        Me.TabControlPanel1.Controls.Add(Me.ComboBox2)
        Me.Field(Me.TabControlPanel1, "جستجوی کد :", Me.TextBox16, "TextBox16", 520, 124, 80)
        Me.Field(Me.TabControlPanel1, "جستجوی نام :", Me.TextBox15, "TextBox15", 260, 124, 180)
        Me.Grid(Me.DataGridView1, "DataGridView1", 152, New System.Windows.Forms.DataGridViewTextBoxColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4}, _
                New String() {"کد گروه", "نام گروه", "شرح", "نوع"})
        Me.TabControlPanel1.Controls.Add(Me.DataGridView1)

        ' Goods tab.
        Me.Field(Me.TabControlPanel2, "کد گروه :", Me.TextBox5, "TextBox5", 520, 40, 80)
        Me.TextBox4.ReadOnly = True
        Me.Field(Me.TabControlPanel2, "نام گروه :", Me.TextBox4, "TextBox4", 260, 40, 180)
        Me.Field(Me.TabControlPanel2, "کد کالا :", Me.TextBox7, "TextBox7", 520, 68, 80)
        Me.Field(Me.TabControlPanel2, "نام کالا :", Me.TextBox6, "TextBox6", 260, 68, 180)
        Me.ComboBox1.Name = "ComboBox1"
        Me.Field(Me.TabControlPanel2, "واحد :", Me.ComboBox1, "ComboBox1", 520, 96, 80)
        Me.Button12.Location = New System.Drawing.Point(404, 95)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(28, 22)
        Me.Button12.Text = "..."
        Me.TabControlPanel2.Controls.Add(Me.Button12)
        Me.TextBox9.Location = New System.Drawing.Point(300, 96)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(100, 20)
        Me.TextBox9.Text = "تعریف واحد کالا"
        Me.TextBox9.Visible = False
        Me.TabControlPanel2.Controls.Add(Me.TextBox9)
        Me.Field(Me.TabControlPanel2, "نقطه سفارش :", Me.TextBox8, "TextBox8", 160, 96, 80)
        Me.Field(Me.TabControlPanel2, "قیمت اول :", Me.TextBox10, "TextBox10", 520, 124, 100)
        Me.Field(Me.TabControlPanel2, "قیمت دوم :", Me.TextBox11, "TextBox11", 260, 124, 100)
        Me.Field(Me.TabControlPanel2, "قیمت سوم :", Me.TextBox12, "TextBox12", 520, 152, 100)
        Me.Field(Me.TabControlPanel2, "قیمت چهارم :", Me.TextBox14, "TextBox14", 260, 152, 100)
        Me.Field(Me.TabControlPanel2, "m_f :", Me.TextBox13, "TextBox13", 520, 180, 100)
        ' Noe of an asset item (kala.Noe holds the list position); shown only for asset groups.
        Me.Label18.Text = "نوع اموال :"
        Me.Label18.Visible = False
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Items.AddRange(New Object() {"منقول", "غیر منقول"})
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Visible = False
        Me.PlaceLabel(Me.TabControlPanel2, Me.Label18, 330, 183)
        Me.ComboBox3.Location = New System.Drawing.Point(220, 180)
        Me.ComboBox3.Size = New System.Drawing.Size(100, 21)
        Me.TabControlPanel2.Controls.Add(Me.ComboBox3)
        Me.Field(Me.TabControlPanel2, "جستجوی کد :", Me.TextBox18, "TextBox18", 520, 208, 80)
        Me.Field(Me.TabControlPanel2, "جستجوی نام :", Me.TextBox17, "TextBox17", 260, 208, 180)
        Me.Grid(Me.DataGridView2, "DataGridView2", 236, New System.Windows.Forms.DataGridViewTextBoxColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.Column5, Me.Column6}, _
                New String() {"کد گروه", "نام گروه", "کد کالا", "نام کالا", "واحد"})
        Me.TabControlPanel2.Controls.Add(Me.DataGridView2)

        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Tabs.Add(Me.TabItem1)
        Me.TabControl1.Tabs.Add(Me.TabItem2)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.TabItem = Me.TabItem1
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.TabItem = Me.TabItem2
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "گروه کالا"
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "کالا"

        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripButton, Me.NewToolStripButton, Me.ToolStripButton1, Me.BindingNavigatorSeparator, Me.PrintToolStripButton, Me.BindingNavigatorSeparator1, Me.HelpToolStripButton, Me.toolStripSeparator1, Me.ToolStripButton2})
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Text = "ثبت (F4)"
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Text = "جدید (F2)"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "حذف (F5)"
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Text = "چاپ (F6)"
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Text = "راهنما"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "خروج"
        Me.Button9.Name = "Button9"
        Me.Button9.Text = "خروج"
        Me.Button9.Visible = False

        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.Controls.Add(Me.Button9)
        Me.KeyPreview = True
        Me.Name = "Form_tarif_kala_a"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعریف کالا"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ''' <summary>Places a caption at x (its right edge) and the box to its left.</summary>
    Private Sub Field(ByVal panel As System.Windows.Forms.Control, ByVal caption As String, ByVal box As System.Windows.Forms.Control, ByVal name As String, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer)
        Dim label As New System.Windows.Forms.Label
        label.Text = caption
        PlaceLabel(panel, label, x, y + 3)
        box.Name = name
        box.Location = New System.Drawing.Point(x - width - 4, y)
        box.Size = New System.Drawing.Size(width, 20)
        panel.Controls.Add(box)
    End Sub

    Private Sub PlaceLabel(ByVal panel As System.Windows.Forms.Control, ByVal label As System.Windows.Forms.Label, ByVal x As Integer, ByVal y As Integer)
        label.AutoSize = False
        label.Location = New System.Drawing.Point(x, y)
        label.Size = New System.Drawing.Size(100, 18)
        panel.Controls.Add(label)
    End Sub

    Private Sub Grid(ByVal grid As System.Windows.Forms.DataGridView, ByVal name As String, ByVal y As Integer, ByVal columns As System.Windows.Forms.DataGridViewTextBoxColumn(), ByVal headers As String())
        For i As Integer = 0 To columns.Length - 1
            columns(i).HeaderText = headers(i)
            columns(i).Name = "Column" & name & i
        Next
        grid.AllowUserToAddRows = False
        grid.AllowUserToDeleteRows = False
        grid.AutoGenerateColumns = False
        grid.Columns.AddRange(columns)
        grid.Location = New System.Drawing.Point(8, y)
        grid.Name = name
        grid.ReadOnly = True
        grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        grid.Size = New System.Drawing.Size(620, 420 - y)
        grid.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
    End Sub
End Class
