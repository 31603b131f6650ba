''' <summary>
''' Form_sanad_aftatahe_a: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_sanad_aftatahe_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents TextBox10 As TextBox
    Public dtab As New DataTable
    Friend WithEvents TextBox2 As TextBox

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        TextBox3 = New TextBox
        TextBox3.Name = "TextBox3"
        flow.Controls.Add(TextBox3)
        TextBox1 = New TextBox
        TextBox1.Name = "TextBox1"
        flow.Controls.Add(TextBox1)
        DataGridView1 = New DataGridView
        DataGridView1.Name = "DataGridView1"
        DataGridView1.Size = New Size(760, 300)
        flow.Controls.Add(DataGridView1)
        TextBox10 = New TextBox
        TextBox10.Name = "TextBox10"
        flow.Controls.Add(TextBox10)
        TextBox2 = New TextBox
        TextBox2.Name = "TextBox2"
        flow.Controls.Add(TextBox2)
        Controls.Add(flow)
        Name = "Form_sanad_aftatahe_a"
        Text = "Form_sanad_aftatahe_a"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
