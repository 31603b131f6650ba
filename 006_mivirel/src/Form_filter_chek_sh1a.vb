''' <summary>
''' Form_filter_chek_sh1a: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_filter_chek_sh1a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox61 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox2 As TextBox

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        TextBox61 = New TextBox
        TextBox61.Name = "TextBox61"
        flow.Controls.Add(TextBox61)
        TextBox9 = New TextBox
        TextBox9.Name = "TextBox9"
        flow.Controls.Add(TextBox9)
        TextBox25 = New TextBox
        TextBox25.Name = "TextBox25"
        flow.Controls.Add(TextBox25)
        TextBox12 = New TextBox
        TextBox12.Name = "TextBox12"
        flow.Controls.Add(TextBox12)
        TextBox2 = New TextBox
        TextBox2.Name = "TextBox2"
        flow.Controls.Add(TextBox2)
        Controls.Add(flow)
        Name = "Form_filter_chek_sh1a"
        Text = "Form_filter_chek_sh1a"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
