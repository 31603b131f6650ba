''' <summary>
''' Form_sanad_vosol_cheka: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_sanad_vosol_cheka
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label1 As Label

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        TextBox1 = New TextBox
        TextBox1.Name = "TextBox1"
        flow.Controls.Add(TextBox1)
        Label1 = New Label
        Label1.Name = "Label1"
        flow.Controls.Add(Label1)
        Controls.Add(flow)
        Name = "Form_sanad_vosol_cheka"
        Text = "Form_sanad_vosol_cheka"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
