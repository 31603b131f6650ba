''' <summary>
''' Form_Kh_Daryaft2PrintObsavo: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Kh_Daryaft2PrintObsavo
    Inherits System.Windows.Forms.Form

    Friend WithEvents t1 As TextBox
    Friend WithEvents t2 As TextBox
    Friend WithEvents t15 As TextBox
    Public code_d As String = ""
    Public Noeprintobsavo2 As Integer

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        t1 = New TextBox
        t1.Name = "t1"
        flow.Controls.Add(t1)
        t2 = New TextBox
        t2.Name = "t2"
        flow.Controls.Add(t2)
        t15 = New TextBox
        t15.Name = "t15"
        flow.Controls.Add(t15)
        Controls.Add(flow)
        Name = "Form_Kh_Daryaft2PrintObsavo"
        Text = "Form_Kh_Daryaft2PrintObsavo"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
