''' <summary>
''' Form_MororHesab2: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_MororHesab2
    Inherits System.Windows.Forms.Form

    Friend WithEvents c1 As ComboBox
    Friend WithEvents th1 As TextBox
    Friend WithEvents th2 As TextBox
    Public noe As Integer ' a number, as the pickers compare it
    Public g1 As String = ""
    Public k1 As String = ""
    Public m1 As String = ""
    Public t11 As String = ""
    Public g2 As String = ""
    Public k2 As String = ""
    Public m2 As String = ""
    Public t12 As String = ""
    Public t21 As String = ""
    Public t22 As String = ""
    Public v11 As String = ""
    Public v12 As String = ""
    Public v21 As String = ""
    Public v22 As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        c1 = New ComboBox
        c1.Name = "c1"
        flow.Controls.Add(c1)
        th1 = New TextBox
        th1.Name = "th1"
        flow.Controls.Add(th1)
        th2 = New TextBox
        th2.Name = "th2"
        flow.Controls.Add(th2)
        Controls.Add(flow)
        Name = "Form_MororHesab2"
        Text = "Form_MororHesab2"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
