''' <summary>
''' Form_Daftare_Rozname: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Daftare_Rozname
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        TextBox3 = New TextBox
        TextBox3.Name = "TextBox3"
        flow.Controls.Add(TextBox3)
        TextBox4 = New TextBox
        TextBox4.Name = "TextBox4"
        flow.Controls.Add(TextBox4)
        Controls.Add(flow)
        Name = "Form_Daftare_Rozname"
        Text = "Form_Daftare_Rozname"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
