<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Entekhabe_Hesab
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanelSearch As System.Windows.Forms.Panel

    ''' <summary>
    ''' The account picker: a code box (TextBox1) and a name search box (TextBox2) over the list
    ''' (DataGridView1, its columns taken from the list shown); Enter or a double-click picks.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanelSearch = New System.Windows.Forms.Panel()
        Me.TextBox1 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.TextBox2 = New calriro.fensaroTexbox.TextboxX_fensaro()
        Me.PanelSearch.SuspendLayout()
        Me.SuspendLayout()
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
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'DataGridView1
        '
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'Form_Entekhabe_Hesab
        '
        Me.ClientSize = New System.Drawing.Size(700, 450)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.PanelSearch)
        Me.Name = "Form_Entekhabe_Hesab"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "انتخاب حساب"
        Me.PanelSearch.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

        AddHandler Me.Shown, AddressOf Form_Entekhabe_Hesab_Shown
        AddHandler Me.TextBox2.TextChanged, AddressOf TextBox2_TextChanged
        AddHandler Me.TextBox2.Enter, AddressOf TextBox2_Enter
        AddHandler Me.TextBox1.Enter, AddressOf TextBox1_Enter
        AddHandler Me.DataGridView1.KeyDown, AddressOf DataGridView1_KeyDown
        AddHandler Me.DataGridView1.RowDoubleClick, AddressOf DataGridView1_RowDoubleClick
    End Sub

    ''' <summary>Opens on the list the calling form needs, unfiltered.</summary>
    Private Sub Form_Entekhabe_Hesab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox2_TextChanged(TextBox2, System.EventArgs.Empty)
        Me.ActiveControl = DataGridView1
    End Sub

End Class
