''' <summary>
''' Form_filter_asnad_a: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_filter_asnad_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents RadioButton1 As RadioButton

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        TextBox5 = New TextBox
        TextBox5.Name = "TextBox5"
        flow.Controls.Add(TextBox5)
        TextBox4 = New TextBox
        TextBox4.Name = "TextBox4"
        flow.Controls.Add(TextBox4)
        TextBox6 = New TextBox
        TextBox6.Name = "TextBox6"
        flow.Controls.Add(TextBox6)
        TextBox2 = New TextBox
        TextBox2.Name = "TextBox2"
        flow.Controls.Add(TextBox2)
        TextBox8 = New TextBox
        TextBox8.Name = "TextBox8"
        flow.Controls.Add(TextBox8)
        TextBox7 = New TextBox
        TextBox7.Name = "TextBox7"
        flow.Controls.Add(TextBox7)
        ComboBox3 = New ComboBox
        ComboBox3.Name = "ComboBox3"
        flow.Controls.Add(ComboBox3)
        TextBox1 = New TextBox
        TextBox1.Name = "TextBox1"
        flow.Controls.Add(TextBox1)
        TextBox16 = New TextBox
        TextBox16.Name = "TextBox16"
        flow.Controls.Add(TextBox16)
        TextBox15 = New TextBox
        TextBox15.Name = "TextBox15"
        flow.Controls.Add(TextBox15)
        TextBox17 = New TextBox
        TextBox17.Name = "TextBox17"
        flow.Controls.Add(TextBox17)
        TextBox3 = New TextBox
        TextBox3.Name = "TextBox3"
        flow.Controls.Add(TextBox3)
        ComboBox2 = New ComboBox
        ComboBox2.Name = "ComboBox2"
        flow.Controls.Add(ComboBox2)
        RadioButton1 = New RadioButton
        RadioButton1.Name = "RadioButton1"
        flow.Controls.Add(RadioButton1)
        Controls.Add(flow)
        Name = "Form_filter_asnad_a"
        Text = "Form_filter_asnad_a"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
