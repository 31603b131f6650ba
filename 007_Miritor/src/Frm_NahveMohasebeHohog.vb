''' <summary>
''' "نحوه محاسبه": how one amount of the salary list was calculated. TextBox1 holds the formula,
''' DataGridView1 its steps (formula, amount), filled by G_Frm_M_gozaresh_Hogog_M0A.
''' </summary>
Public Class Frm_NahveMohasebeHohog
    Inherits System.Windows.Forms.Form

    Friend WithEvents OfficeFormAdorner1 As New Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents TextBox1 As New TextBox
    Friend WithEvents DataGridView1 As New DataGridView

    Public Sub New()
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(700, 420)
        OfficeFormAdorner1.Form = Me
        TextBox1.Dock = DockStyle.Top
        TextBox1.ReadOnly = True
        DataGridView1.Dock = DockStyle.Fill
        DataGridView1.ReadOnly = True
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.Columns.Add("Formol", "محاسبه")
        DataGridView1.Columns.Add("sal_moaser", "مبلغ")
        DataGridView1.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.Columns(1).DefaultCellStyle.Format = "N0"
        Controls.Add(DataGridView1)
        Controls.Add(TextBox1)
    End Sub
End Class
