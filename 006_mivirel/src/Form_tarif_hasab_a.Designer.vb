<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_tarif_hasab_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer

    ' The account window: general accounts (TabItem1: code, name, description, their list in
    ' DataGridView1) and sub-accounts (TabItem2: the sub-account's card, the list in DataGridView2),
    ' with the navigator's save / new / delete / print buttons acting on the open tab.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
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
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.RadioButton1 = New System.Windows.Forms.CheckBox
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.BindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(530, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "کد حساب کل :"
        Me.TextBox1.Location = New System.Drawing.Point(444, 8)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(80, 20)
        Me.TabControlPanel1.Controls.Add(Me.Label1)
        Me.TabControlPanel1.Controls.Add(Me.TextBox1)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(530, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "نام حساب کل :"
        Me.TextBox2.Location = New System.Drawing.Point(264, 36)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(260, 20)
        Me.TabControlPanel1.Controls.Add(Me.Label2)
        Me.TabControlPanel1.Controls.Add(Me.TextBox2)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(530, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "شرح :"
        Me.TextBox3.Location = New System.Drawing.Point(264, 64)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(260, 20)
        Me.TabControlPanel1.Controls.Add(Me.Label3)
        Me.TabControlPanel1.Controls.Add(Me.TextBox3)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(530, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "جستجوی کد :"
        Me.TextBox20.Location = New System.Drawing.Point(444, 92)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(80, 20)
        Me.TabControlPanel1.Controls.Add(Me.Label4)
        Me.TabControlPanel1.Controls.Add(Me.TextBox20)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(210, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "جستجوی نام :"
        Me.TextBox19.Location = New System.Drawing.Point(44, 92)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(160, 20)
        Me.TabControlPanel1.Controls.Add(Me.Label5)
        Me.TabControlPanel1.Controls.Add(Me.TextBox19)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(530, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "کد حساب کل :"
        Me.TextBox14.Location = New System.Drawing.Point(444, 8)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(80, 20)
        Me.TabControlPanel2.Controls.Add(Me.Label6)
        Me.TabControlPanel2.Controls.Add(Me.TextBox14)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(210, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "نام حساب کل :"
        Me.TextBox13.Location = New System.Drawing.Point(24, 8)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(180, 20)
        Me.TabControlPanel2.Controls.Add(Me.Label7)
        Me.TabControlPanel2.Controls.Add(Me.TextBox13)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(530, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "کد معین :"
        Me.TextBox11.Location = New System.Drawing.Point(444, 36)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(80, 20)
        Me.TabControlPanel2.Controls.Add(Me.Label8)
        Me.TabControlPanel2.Controls.Add(Me.TextBox11)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(210, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "نام معین :"
        Me.TextBox4.Location = New System.Drawing.Point(24, 36)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(180, 20)
        Me.TabControlPanel2.Controls.Add(Me.Label9)
        Me.TabControlPanel2.Controls.Add(Me.TextBox4)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(530, 67)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "تلفن :"
        Me.TextBox6.Location = New System.Drawing.Point(404, 64)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(120, 20)
        Me.TabControlPanel2.Controls.Add(Me.Label10)
        Me.TabControlPanel2.Controls.Add(Me.TextBox6)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(210, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "فاکس :"
        Me.TextBox5.Location = New System.Drawing.Point(84, 64)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(120, 20)
        Me.TabControlPanel2.Controls.Add(Me.Label11)
        Me.TabControlPanel2.Controls.Add(Me.TextBox5)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(530, 95)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "موبایل :"
        Me.TextBox8.Location = New System.Drawing.Point(404, 92)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(120, 20)
        Me.TabControlPanel2.Controls.Add(Me.Label12)
        Me.TabControlPanel2.Controls.Add(Me.TextBox8)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(210, 95)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "سقف اعتبار :"
        Me.TextBox10.Location = New System.Drawing.Point(84, 92)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(120, 20)
        Me.TabControlPanel2.Controls.Add(Me.Label13)
        Me.TabControlPanel2.Controls.Add(Me.TextBox10)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(530, 123)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "مانده مجاز :"
        Me.TextBox9.Location = New System.Drawing.Point(404, 120)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(120, 20)
        Me.TabControlPanel2.Controls.Add(Me.Label14)
        Me.TabControlPanel2.Controls.Add(Me.TextBox9)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(210, 123)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "درصد :"
        Me.TextBox12.Location = New System.Drawing.Point(144, 120)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(60, 20)
        Me.TabControlPanel2.Controls.Add(Me.Label15)
        Me.TabControlPanel2.Controls.Add(Me.TextBox12)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(530, 151)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "کد بازاریاب :"
        Me.TextBox15.Location = New System.Drawing.Point(444, 148)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(80, 20)
        Me.TabControlPanel2.Controls.Add(Me.Label16)
        Me.TabControlPanel2.Controls.Add(Me.TextBox15)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(210, 151)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "نام بازاریاب :"
        Me.TextBox16.Location = New System.Drawing.Point(24, 148)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(180, 20)
        Me.TabControlPanel2.Controls.Add(Me.Label17)
        Me.TabControlPanel2.Controls.Add(Me.TextBox16)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(530, 179)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "آدرس :"
        Me.TextBox7.Location = New System.Drawing.Point(104, 176)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(420, 20)
        Me.TabControlPanel2.Controls.Add(Me.Label18)
        Me.TabControlPanel2.Controls.Add(Me.TextBox7)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(530, 235)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "جستجوی کد :"
        Me.TextBox18.Location = New System.Drawing.Point(444, 232)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(80, 20)
        Me.TabControlPanel2.Controls.Add(Me.Label19)
        Me.TabControlPanel2.Controls.Add(Me.TextBox18)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(210, 235)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "جستجوی نام :"
        Me.TextBox17.Location = New System.Drawing.Point(44, 232)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(160, 20)
        Me.TabControlPanel2.Controls.Add(Me.Label20)
        Me.TabControlPanel2.Controls.Add(Me.TextBox17)
        Me.TextBox13.ReadOnly = True
        '
        'ComboBox1: the price level of the sub-account
        '
        Me.ComboBox1.Items.AddRange(New Object() {"قیمت اول", "قیمت دوم", "قیمت سوم", "قیمت چهارم"})
        Me.ComboBox1.Location = New System.Drawing.Point(330, 204)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(120, 21)
        Me.TabControlPanel2.Controls.Add(Me.ComboBox1)
        '
        'RadioButton1: gofl (the account is locked)
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(200, 206)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Text = "قفل"
        Me.TabControlPanel2.Controls.Add(Me.RadioButton1)
        '
        'DataGridView1: general accounts (code, name, description)
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.DataGridView1.Location = New System.Drawing.Point(8, 122)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(620, 280)
        Me.TabControlPanel1.Controls.Add(Me.DataGridView1)
        Me.Column1.DataPropertyName = "code"
        Me.Column1.HeaderText = "کد"
        Me.Column2.DataPropertyName = "name"
        Me.Column2.HeaderText = "نام حساب کل"
        Me.Column3.DataPropertyName = "sharh"
        Me.Column3.HeaderText = "شرح"
        '
        'DataGridView2: sub-accounts (general code, general name, code, name)
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        Me.DataGridView2.Location = New System.Drawing.Point(8, 262)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(620, 140)
        Me.TabControlPanel2.Controls.Add(Me.DataGridView2)
        Me.Column4.DataPropertyName = "code1"
        Me.Column4.HeaderText = "کد کل"
        Me.Column5.DataPropertyName = "name"
        Me.Column5.HeaderText = "نام حساب کل"
        Me.Column6.DataPropertyName = "code2"
        Me.Column6.HeaderText = "کد معین"
        Me.Column7.DataPropertyName = "name2"
        Me.Column7.HeaderText = "نام معین"
        '
        'TabControl1
        '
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
        Me.TabItem1.Text = "حساب کل"
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "حساب معین"
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripButton, Me.NewToolStripButton, Me.ToolStripButton1, Me.PrintToolStripButton, Me.HelpToolStripButton})
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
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
        '
        'Form_tarif_hasab_a
        '
        Me.ClientSize = New System.Drawing.Size(640, 460)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.Name = "Form_tarif_hasab_a"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعریف حسابها"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
