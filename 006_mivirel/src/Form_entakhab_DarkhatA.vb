''' <summary>
''' Form_entakhab_DarkhatA: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_entakhab_DarkhatA
    Inherits System.Windows.Forms.Form

    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        GridEX1 = New Janus.Windows.GridEX.GridEX
        GridEX1.Name = "GridEX1"
        GridEX1.Size = New Size(760, 300)
        flow.Controls.Add(GridEX1)
        Controls.Add(flow)
        Name = "Form_entakhab_DarkhatA"
        Text = "Form_entakhab_DarkhatA"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
