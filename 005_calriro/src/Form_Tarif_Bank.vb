''' <summary>
''' Form_Tarif_Bank: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Tarif_Bank
    Inherits System.Windows.Forms.Form

    Friend WithEvents te2 As TextBox
    Public code_b As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        te2 = New TextBox
        te2.Name = "te2"
        flow.Controls.Add(te2)
        Controls.Add(flow)
        Name = "Form_Tarif_Bank"
        Text = "Form_Tarif_Bank"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
