''' <summary>
''' Form_Kh_Mororetebarat: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Kh_Mororetebarat
    Inherits System.Windows.Forms.Form

    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents TextboxX1 As TextBox
    Friend WithEvents CheckBox1 As CheckBox

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        GridEX1 = New Janus.Windows.GridEX.GridEX
        GridEX1.Name = "GridEX1"
        GridEX1.Size = New Size(760, 300)
        flow.Controls.Add(GridEX1)
        TextboxX1 = New TextBox
        TextboxX1.Name = "TextboxX1"
        flow.Controls.Add(TextboxX1)
        CheckBox1 = New CheckBox
        CheckBox1.Name = "CheckBox1"
        flow.Controls.Add(CheckBox1)
        Controls.Add(flow)
        Name = "Form_Kh_Mororetebarat"
        Text = "Form_Kh_Mororetebarat"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
