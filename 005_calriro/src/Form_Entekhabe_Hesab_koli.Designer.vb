<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Entekhabe_Hesab_koli
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelSearch As System.Windows.Forms.Panel

    ''' <summary>
    ''' The account picker: a code search box (TextBox1) and a name search box (TextBox2) over the
    ''' list (DataGridView1, its columns taken from the list shown), a toolbar with New account (F2)
    ''' and Select (F12, Enter, double-click).
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.PanelSearch = New System.Windows.Forms.Panel()
        Me.TextBox1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TextBox2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.ToolStripButton1})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Text = "حساب جدید - F2"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "انتخاب - F12"
        '
        'PanelSearch
        '
        Me.PanelSearch.Controls.Add(Me.TextBox2)
        Me.PanelSearch.Controls.Add(Me.TextBox1)
        Me.PanelSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSearch.Height = 28
        Me.PanelSearch.Name = "PanelSearch"
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.TextBox1.Width = 150
        Me.TextBox1.WatermarkText = "کد حساب"
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox2.WatermarkText = "نام حساب"
        '
        'DataGridView1
        '
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.MultiSelect = False
        '
        'Form_Entekhabe_Hesab_koli
        '
        Me.ClientSize = New System.Drawing.Size(700, 450)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.PanelSearch)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "Form_Entekhabe_Hesab_koli"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "انتخاب حساب"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.PanelSearch.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

        AddHandler Me.Shown, AddressOf Form_Entekhabe_Hesab_Shown
        AddHandler Me.FormClosing, AddressOf Form_Entekhabe_Hesab_koli_FormClosing
        AddHandler Me.KeyDown, AddressOf Form_Entekhabe_Hesab_KeyDown
        AddHandler Me.NewToolStripButton.Click, AddressOf NewToolStripButton_Click
        AddHandler Me.ToolStripButton1.Click, AddressOf ToolStripButton1_Click
        AddHandler Me.TextBox1.TextChanged, AddressOf TextBox1_TextChanged
        AddHandler Me.TextBox1.Enter, AddressOf TextBox1_Enter
        AddHandler Me.TextBox2.TextChanged, AddressOf TextBox2_TextChanged
        AddHandler Me.TextBox2.Enter, AddressOf TextBox2_Enter
        AddHandler Me.DataGridView1.KeyUp, AddressOf Button1_KeyUp
        AddHandler Me.DataGridView1.KeyDown, AddressOf DataGridView1_KeyDown
        AddHandler Me.DataGridView1.CellDoubleClick, AddressOf DataGridView1_CellDoubleClick
    End Sub

    ''' <summary>Enter on the list picks the current row, as F12 does.</summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            entakab()
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then entakab()
    End Sub

End Class
