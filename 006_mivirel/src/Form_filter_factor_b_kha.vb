''' <summary>
''' Form_filter_factor_b_kha: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_filter_factor_b_kha
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox13 As TextBox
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
        Controls.Add(flow)
        Name = "Form_filter_factor_b_kha"
        Text = "Form_filter_factor_b_kha"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
