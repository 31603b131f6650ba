''' <summary>
''' Form_gozarsh_anbar: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_gozarsh_anbar
    Inherits System.Windows.Forms.Form

    Friend WithEvents t1 As TextBox
    Friend WithEvents t3 As TextBox
    Friend WithEvents t9 As TextBox
    Friend WithEvents t11 As TextBox
    Friend WithEvents t13 As TextBox
    Friend WithEvents t15 As TextBox

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        t1 = New TextBox
        t1.Name = "t1"
        flow.Controls.Add(t1)
        t3 = New TextBox
        t3.Name = "t3"
        flow.Controls.Add(t3)
        t9 = New TextBox
        t9.Name = "t9"
        flow.Controls.Add(t9)
        t11 = New TextBox
        t11.Name = "t11"
        flow.Controls.Add(t11)
        t13 = New TextBox
        t13.Name = "t13"
        flow.Controls.Add(t13)
        t15 = New TextBox
        t15.Name = "t15"
        flow.Controls.Add(t15)
        Controls.Add(flow)
        Name = "Form_gozarsh_anbar"
        Text = "Form_gozarsh_anbar"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
