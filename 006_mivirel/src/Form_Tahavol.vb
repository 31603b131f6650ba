''' <summary>
''' Form_Tahavol: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Tahavol
    Inherits System.Windows.Forms.Form

    Friend WithEvents t3 As TextBox
    Friend WithEvents t5 As TextBox
    Public ga As String = ""
    Public ka As String = ""
    Public gb As String = ""
    Public kb As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        t3 = New TextBox
        t3.Name = "t3"
        flow.Controls.Add(t3)
        t5 = New TextBox
        t5.Name = "t5"
        flow.Controls.Add(t5)
        Controls.Add(flow)
        Name = "Form_Tahavol"
        Text = "Form_Tahavol"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
