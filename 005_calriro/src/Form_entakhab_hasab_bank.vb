''' <summary>
''' Form_entakhab_hasab_bank: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_entakhab_hasab_bank
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As DataGridView
    Public noe As Integer

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        DataGridView1 = New DataGridView
        DataGridView1.Name = "DataGridView1"
        DataGridView1.Size = New Size(760, 300)
        flow.Controls.Add(DataGridView1)
        Controls.Add(flow)
        Name = "Form_entakhab_hasab_bank"
        Text = "Form_entakhab_hasab_bank"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
