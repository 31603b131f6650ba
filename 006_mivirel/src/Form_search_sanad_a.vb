''' <summary>
''' Form_search_sanad_a: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_search_sanad_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox10 As TextBox

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        ComboBox1 = New ComboBox
        ComboBox1.Name = "ComboBox1"
        flow.Controls.Add(ComboBox1)
        TextBox6 = New TextBox
        TextBox6.Name = "TextBox6"
        flow.Controls.Add(TextBox6)
        TextBox13 = New TextBox
        TextBox13.Name = "TextBox13"
        flow.Controls.Add(TextBox13)
        TextBox7 = New TextBox
        TextBox7.Name = "TextBox7"
        flow.Controls.Add(TextBox7)
        TextBox12 = New TextBox
        TextBox12.Name = "TextBox12"
        flow.Controls.Add(TextBox12)
        TextBox5 = New TextBox
        TextBox5.Name = "TextBox5"
        flow.Controls.Add(TextBox5)
        TextBox4 = New TextBox
        TextBox4.Name = "TextBox4"
        flow.Controls.Add(TextBox4)
        TextBox2 = New TextBox
        TextBox2.Name = "TextBox2"
        flow.Controls.Add(TextBox2)
        TextBox3 = New TextBox
        TextBox3.Name = "TextBox3"
        flow.Controls.Add(TextBox3)
        TextBox1 = New TextBox
        TextBox1.Name = "TextBox1"
        flow.Controls.Add(TextBox1)
        ComboBox3 = New ComboBox
        ComboBox3.Name = "ComboBox3"
        flow.Controls.Add(ComboBox3)
        TextBox8 = New TextBox
        TextBox8.Name = "TextBox8"
        flow.Controls.Add(TextBox8)
        TextBox14 = New TextBox
        TextBox14.Name = "TextBox14"
        flow.Controls.Add(TextBox14)
        TextBox11 = New TextBox
        TextBox11.Name = "TextBox11"
        flow.Controls.Add(TextBox11)
        TextBox9 = New TextBox
        TextBox9.Name = "TextBox9"
        flow.Controls.Add(TextBox9)
        TextBox10 = New TextBox
        TextBox10.Name = "TextBox10"
        flow.Controls.Add(TextBox10)
        Controls.Add(flow)
        Name = "Form_search_sanad_a"
        Text = "Form_search_sanad_a"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
