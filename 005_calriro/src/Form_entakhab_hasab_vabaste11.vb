''' <summary>
''' Form_entakhab_hasab_vabaste11: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Partial Public Class Form_entakhab_hasab_vabaste11
    Inherits System.Windows.Forms.Form

    Public dtab As New DataTable
    Friend WithEvents DataGridView1 As Janus.Windows.GridEX.GridEX
    Public shart As String = ""
    Public noe As Integer

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        DataGridView1 = New Janus.Windows.GridEX.GridEX
        DataGridView1.Name = "DataGridView1"
        DataGridView1.Size = New Size(760, 300)
        flow.Controls.Add(DataGridView1)
        Controls.Add(flow)
        Name = "Form_entakhab_hasab_vabaste11"
        Text = "Form_entakhab_hasab_vabaste11"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
