''' <summary>
''' Form_filter_factor_foa: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_filter_factor_foa
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents TextBox18 As TextBox
    Public code As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        TextBox8 = New TextBox
        TextBox8.Name = "TextBox8"
        flow.Controls.Add(TextBox8)
        TextBox13 = New TextBox
        TextBox13.Name = "TextBox13"
        flow.Controls.Add(TextBox13)
        TextBox20 = New TextBox
        TextBox20.Name = "TextBox20"
        flow.Controls.Add(TextBox20)
        TextBox18 = New TextBox
        TextBox18.Name = "TextBox18"
        flow.Controls.Add(TextBox18)
        Controls.Add(flow)
        Name = "Form_filter_factor_foa"
        Text = "Form_filter_factor_foa"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
