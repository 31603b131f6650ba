''' <summary>
''' Form_Kh_AsnadSarrsidShodeh1: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Kh_AsnadSarrsidShodeh1
    Inherits System.Windows.Forms.Form

    Friend WithEvents t4 As TextBox
    Friend WithEvents TextBoxX1 As TextBox
    Friend WithEvents TextBoxX2 As TextBox
    Friend WithEvents t3 As TextBox
    Friend WithEvents DataGridView1 As Janus.Windows.GridEX.GridEX

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        t4 = New TextBox
        t4.Name = "t4"
        flow.Controls.Add(t4)
        TextBoxX1 = New TextBox
        TextBoxX1.Name = "TextBoxX1"
        flow.Controls.Add(TextBoxX1)
        TextBoxX2 = New TextBox
        TextBoxX2.Name = "TextBoxX2"
        flow.Controls.Add(TextBoxX2)
        t3 = New TextBox
        t3.Name = "t3"
        flow.Controls.Add(t3)
        DataGridView1 = New Janus.Windows.GridEX.GridEX
        DataGridView1.Name = "DataGridView1"
        DataGridView1.Size = New Size(760, 300)
        flow.Controls.Add(DataGridView1)
        Controls.Add(flow)
        Name = "Form_Kh_AsnadSarrsidShodeh1"
        Text = "Form_Kh_AsnadSarrsidShodeh1"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
