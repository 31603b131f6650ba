''' <summary>
''' Form_Budget_Mosavab1: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Budget_Mosavab1
    Inherits System.Windows.Forms.Form

    Friend WithEvents t5 As TextBox
    Friend WithEvents t4 As TextBox
    Public noe_form As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        t5 = New TextBox
        t5.Name = "t5"
        flow.Controls.Add(t5)
        t4 = New TextBox
        t4.Name = "t4"
        flow.Controls.Add(t4)
        Controls.Add(flow)
        Name = "Form_Budget_Mosavab1"
        Text = "Form_Budget_Mosavab1"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
