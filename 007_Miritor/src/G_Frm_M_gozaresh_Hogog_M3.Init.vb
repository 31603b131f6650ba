' The controls of G_Frm_M_gozaresh_Hogog_M3, whose designer code is missing: each control the code declares,
' created and placed plainly (inputs in a row, grids below, tool bars on top).
Partial Class G_Frm_M_gozaresh_Hogog_M3
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel
        Me.SuspendLayout()
        Dim inputs As New System.Windows.Forms.FlowLayoutPanel
        inputs.Dock = System.Windows.Forms.DockStyle.Top
        inputs.AutoSize = True
        inputs.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(inputs)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.HelpToolStripButton.Text = "HelpToolStripButton"
        Me.ToolStripButton3.Text = "ToolStripButton3"
        Me.ToolStripButton7.Text = "ToolStripButton7"
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton4.Text = "ToolStripButton4"
        Me.ToolStripLabel1.Text = "ToolStripLabel1"
        Me.ToolStripLabel2.Text = "ToolStripLabel2"
        Me.ToolStripLabel3.Text = "ToolStripLabel3"
        Me.ToolStripButton9.Text = "ToolStripButton9"
        Me.ToolStripLabel4.Text = "ToolStripLabel4"
        Me.ToolStripLabel5.Text = "ToolStripLabel5"
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ResumeLayout(False)
    End Sub
End Class
