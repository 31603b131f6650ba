''' <summary>
''' Form_Sanad_Ekhtetamy: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Sanad_Ekhtetamy
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBoxX2 As TextBox

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        TextBoxX2 = New TextBox
        TextBoxX2.Name = "TextBoxX2"
        flow.Controls.Add(TextBoxX2)
        Controls.Add(flow)
        Name = "Form_Sanad_Ekhtetamy"
        Text = "Form_Sanad_Ekhtetamy"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
