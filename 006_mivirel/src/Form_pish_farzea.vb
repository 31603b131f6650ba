''' <summary>
''' Form_pish_farzea: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_pish_farzea
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView2 As DataGridView

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        DataGridView2 = New DataGridView
        DataGridView2.Name = "DataGridView2"
        DataGridView2.Size = New Size(760, 300)
        flow.Controls.Add(DataGridView2)
        Controls.Add(flow)
        Name = "Form_pish_farzea"
        Text = "Form_pish_farzea"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
