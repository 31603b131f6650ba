''' <summary>
''' Form_Dafatere_Bank_a: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Dafatere_Bank_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox4 As TextBox

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        TextBox1 = New TextBox
        TextBox1.Name = "TextBox1"
        flow.Controls.Add(TextBox1)
        TextBox4 = New TextBox
        TextBox4.Name = "TextBox4"
        flow.Controls.Add(TextBox4)
        Controls.Add(flow)
        Name = "Form_Dafatere_Bank_a"
        Text = "Form_Dafatere_Bank_a"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
