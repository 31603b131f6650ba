<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_entakhab_hasab_asli
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents BindingNavigator1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelOptions As System.Windows.Forms.Panel

    ''' <summary>
    ''' The account picker: the chart list (DataGridView1, a GridEX whose filter row searches any
    ''' column), "all accounts" (ch1), "select all" for the linked ledger (CheckBoxX1), and a toolbar
    ''' with Select (F12, Enter, double-click) and New account (F2).
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BindingNavigator1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PanelOptions = New System.Windows.Forms.Panel()
        Me.ch1 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxX1 = New System.Windows.Forms.CheckBox()
        Me.DataGridView1 = New Janus.Windows.GridEX.GridEX()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.PanelOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.NewToolStripButton})
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "انتخاب - F12"
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Text = "حساب جدید - F2"
        '
        'PanelOptions
        '
        Me.PanelOptions.Controls.Add(Me.CheckBoxX1)
        Me.PanelOptions.Controls.Add(Me.ch1)
        Me.PanelOptions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelOptions.Height = 28
        Me.PanelOptions.Name = "PanelOptions"
        Me.ch1.Name = "ch1"
        Me.ch1.Text = "همه حسابها"
        Me.ch1.AutoSize = True
        Me.ch1.Dock = System.Windows.Forms.DockStyle.Right
        Me.CheckBoxX1.Name = "CheckBoxX1"
        Me.CheckBoxX1.Text = "انتخاب همه"
        Me.CheckBoxX1.AutoSize = True
        Me.CheckBoxX1.Dock = System.Windows.Forms.DockStyle.Left
        '
        'DataGridView1
        '
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.DataGridView1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        '
        'Form_entakhab_hasab_asli
        '
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.PanelOptions)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.KeyPreview = True
        Me.Name = "Form_entakhab_hasab_asli"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "انتخاب حساب"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.PanelOptions.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

        AddHandler Me.Load, AddressOf Form_entakhab_hasab_asli_Load
        AddHandler Me.Shown, AddressOf Form_entakhab_hasab_Shown
        AddHandler Me.FormClosing, AddressOf Form_entakhab_hasab_asli_FormClosing
        AddHandler Me.KeyDown, AddressOf Form_entakhab_hasab1_KeyDown
        AddHandler Me.BindingNavigator1.KeyDown, AddressOf BindingNavigator1_KeyDown
        AddHandler Me.ToolStripButton1.Click, AddressOf ToolStripButton1_Click
        AddHandler Me.NewToolStripButton.Click, AddressOf NewToolStripButton_Click
        AddHandler Me.CheckBoxX1.CheckedChanged, AddressOf CheckBoxX1_CheckedChanged
        AddHandler Me.ch1.CheckedChanged, AddressOf ch1_CheckedChanged
        AddHandler Me.DataGridView1.KeyDown, AddressOf DataGridView1_KeyDown
        AddHandler Me.DataGridView1.RowDoubleClick, AddressOf DataGridView1_RowDoubleClick
    End Sub

    ''' <summary>"All accounts" widens or narrows the list, so it is loaded again.</summary>
    Private Sub ch1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.Visible Then db_goroh_show()
    End Sub

End Class
