''' <summary>
''' Form_bargash_sabt_asnad_a: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_bargash_sabt_asnad_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        RadioButton1 = New RadioButton
        RadioButton1.Name = "RadioButton1"
        flow.Controls.Add(RadioButton1)
        TextBox11 = New TextBox
        TextBox11.Name = "TextBox11"
        flow.Controls.Add(TextBox11)
        TextBox1 = New TextBox
        TextBox1.Name = "TextBox1"
        flow.Controls.Add(TextBox1)
        TextBox2 = New TextBox
        TextBox2.Name = "TextBox2"
        flow.Controls.Add(TextBox2)
        TextBox3 = New TextBox
        TextBox3.Name = "TextBox3"
        flow.Controls.Add(TextBox3)
        TextBox4 = New TextBox
        TextBox4.Name = "TextBox4"
        flow.Controls.Add(TextBox4)
        Controls.Add(flow)
        Name = "Form_bargash_sabt_asnad_a"
        Text = "Form_bargash_sabt_asnad_a"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
