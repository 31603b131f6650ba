''' <summary>
''' Form_shomaregozari_asnada: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_shomaregozari_asnada
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As TextBox

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        TextBox1 = New TextBox
        TextBox1.Name = "TextBox1"
        flow.Controls.Add(TextBox1)
        Controls.Add(flow)
        Name = "Form_shomaregozari_asnada"
        Text = "Form_shomaregozari_asnada"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
