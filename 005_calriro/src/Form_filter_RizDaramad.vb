''' <summary>
''' Form_filter_RizDaramad: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_filter_RizDaramad
    Inherits System.Windows.Forms.Form

    Friend WithEvents t11 As TextBox
    Friend WithEvents t12 As TextBox
    Friend WithEvents t13 As TextBox
    Friend WithEvents t14 As TextBox
    Public code_g1 As String = ""
    Public code_k1 As String = ""
    Public code_m1 As String = ""
    Public code_t1 As String = ""
    Public code_t12 As String = ""
    Public code_g2 As String = ""
    Public code_k2 As String = ""
    Public code_m2 As String = ""
    Public code_t2 As String = ""
    Public code_t22 As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        t11 = New TextBox
        t11.Name = "t11"
        flow.Controls.Add(t11)
        t12 = New TextBox
        t12.Name = "t12"
        flow.Controls.Add(t12)
        t13 = New TextBox
        t13.Name = "t13"
        flow.Controls.Add(t13)
        t14 = New TextBox
        t14.Name = "t14"
        flow.Controls.Add(t14)
        Controls.Add(flow)
        Name = "Form_filter_RizDaramad"
        Text = "Form_filter_RizDaramad"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
