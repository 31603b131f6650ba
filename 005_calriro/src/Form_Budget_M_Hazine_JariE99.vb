''' <summary>
''' Form_Budget_M_Hazine_JariE99: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Budget_M_Hazine_JariE99
    Inherits System.Windows.Forms.Form

    Friend WithEvents t2 As TextBox
    Public OfficeFormAdorner1 As New Janus.Windows.Ribbon.OfficeFormAdorner
    Public Noe As Integer

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        t2 = New TextBox
        t2.Name = "t2"
        flow.Controls.Add(t2)
        Controls.Add(flow)
        Name = "Form_Budget_M_Hazine_JariE99"
        Text = "Form_Budget_M_Hazine_JariE99"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
