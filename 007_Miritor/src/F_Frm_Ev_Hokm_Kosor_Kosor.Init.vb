' The controls of F_Frm_Ev_Hokm_Kosor_Kosor, whose designer code is missing: each control the code declares,
' created and placed plainly (inputs in a row, grids below, tool bars on top).
Partial Class F_Frm_Ev_Hokm_Kosor_Kosor
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton
        Me.t2 = New fensaro.TextboxX_fensaroAll
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(True)
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.BindingNavigator2 = New System.Windows.Forms.BindingNavigator(True)
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.t1 = New fensaro.TextboxX_fensaroAll
        Me.t4 = New fensaro.TextboxX_fensaroAll
        Me.t5 = New fensaro.TextboxX_fensaroAll
        Me.t6 = New fensaro.TextboxX_fensaroAll
        Me.t3 = New fensaro.TextboxX_fensaroAll
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        ' Each grid's columns in the order its code fills them: name, amount, date in force, then
        ' the hidden priority, employment code and hidden code.
        Dim grids()() As System.Windows.Forms.DataGridViewTextBoxColumn = {New System.Windows.Forms.DataGridViewTextBoxColumn() {Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.Column2, Me.Column5, Me.Column6}, New System.Windows.Forms.DataGridViewTextBoxColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.Column1, Me.Column3, Me.Column4}}
        For g As Integer = 0 To 1
            Dim headers() As String = {If(g = 0, "نام کسورات", "نام تعهدات"), "مبلغ", "تاریخ اجرا", "اولویت", "کد استخدام", "کد مخفی"}
            For c As Integer = 0 To 5
                grids(g)(c).HeaderText = headers(c)
                grids(g)(c).Visible = c < 3
            Next
            grids(g)(0).ReadOnly = True
            Dim grid As System.Windows.Forms.DataGridView = If(g = 0, Me.DataGridView1, Me.DataGridView2)
            grid.AllowUserToAddRows = False
            grid.Columns.AddRange(grids(g))
        Next
        Dim inputs As New System.Windows.Forms.FlowLayoutPanel
        inputs.Dock = System.Windows.Forms.DockStyle.Top
        inputs.AutoSize = True
        inputs.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.DataGridView1)
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridView2.Height = 180
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(inputs)
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Controls.Add(Me.BindingNavigator1)
        Me.BindingNavigator2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Controls.Add(Me.BindingNavigator2)
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton1)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton17)
        Me.ToolStripButton17.Text = "ToolStripButton17"
        Me.t2.Name = "t2"
        inputs.Controls.Add(Me.t2)
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton18)
        Me.ToolStripButton18.Text = "ToolStripButton18"
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton19)
        Me.ToolStripButton19.Text = "ToolStripButton19"
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton20)
        Me.ToolStripButton20.Text = "ToolStripButton20"
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton2)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton3)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton4)
        Me.ToolStripButton4.Text = "ToolStripButton4"
        Me.t1.Name = "t1"
        inputs.Controls.Add(Me.t1)
        Me.t4.Name = "t4"
        inputs.Controls.Add(Me.t4)
        Me.t5.Name = "t5"
        inputs.Controls.Add(Me.t5)
        Me.t6.Name = "t6"
        inputs.Controls.Add(Me.t6)
        Me.t3.Name = "t3"
        inputs.Controls.Add(Me.t3)
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton8)
        Me.ToolStripButton8.Text = "ToolStripButton8"
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton9)
        Me.ToolStripButton9.Text = "ToolStripButton9"
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton10)
        Me.ToolStripButton10.Text = "ToolStripButton10"
        Me.BindingNavigator1.Items.Add(Me.ToolStripButton11)
        Me.ToolStripButton11.Text = "ToolStripButton11"
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ResumeLayout(False)
    End Sub
End Class
