''' <summary>
''' Form_MogayratBank: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_MogayratBank
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Public g As String = ""
    Public k As String = ""
    Public m As String = ""
    Public t1 As String = ""
    Public t2 As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        TextBox5 = New TextBox
        TextBox5.Name = "TextBox5"
        flow.Controls.Add(TextBox5)
        TextBox6 = New TextBox
        TextBox6.Name = "TextBox6"
        flow.Controls.Add(TextBox6)
        Controls.Add(flow)
        Name = "Form_MogayratBank"
        Text = "Form_MogayratBank"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
