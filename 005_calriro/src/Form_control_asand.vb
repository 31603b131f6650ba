''' <summary>
''' Form_control_asand: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_control_asand
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As DataGridView

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        DataGridView1 = New DataGridView
        DataGridView1.Name = "DataGridView1"
        DataGridView1.Size = New Size(760, 300)
        flow.Controls.Add(DataGridView1)
        Controls.Add(flow)
        Name = "Form_control_asand"
        Text = "Form_control_asand"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
