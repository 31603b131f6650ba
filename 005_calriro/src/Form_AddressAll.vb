''' <summary>
''' Form_AddressAll: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_AddressAll
    Inherits System.Windows.Forms.Form

    Friend WithEvents te3 As TextBox
    Friend WithEvents te4 As TextBox
    Public g As String = ""
    Public k As String = ""
    Public m As String = ""
    Public t1 As String = ""
    Public t2 As Integer
    Public v1 As Integer
    Public v2 As Integer

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        te3 = New TextBox
        te3.Name = "te3"
        flow.Controls.Add(te3)
        te4 = New TextBox
        te4.Name = "te4"
        flow.Controls.Add(te4)
        Controls.Add(flow)
        Name = "Form_AddressAll"
        Text = "Form_AddressAll"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
