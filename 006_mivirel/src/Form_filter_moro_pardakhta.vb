''' <summary>
''' Form_filter_moro_pardakhta: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_filter_moro_pardakhta
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents ComboBox3 As ComboBox
    Public code As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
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
        TextBox6 = New TextBox
        TextBox6.Name = "TextBox6"
        flow.Controls.Add(TextBox6)
        TextBox2 = New TextBox
        TextBox2.Name = "TextBox2"
        flow.Controls.Add(TextBox2)
        TextBox8 = New TextBox
        TextBox8.Name = "TextBox8"
        flow.Controls.Add(TextBox8)
        TextBox13 = New TextBox
        TextBox13.Name = "TextBox13"
        flow.Controls.Add(TextBox13)
        TextBox20 = New TextBox
        TextBox20.Name = "TextBox20"
        flow.Controls.Add(TextBox20)
        TextBox18 = New TextBox
        TextBox18.Name = "TextBox18"
        flow.Controls.Add(TextBox18)
        TextBox11 = New TextBox
        TextBox11.Name = "TextBox11"
        flow.Controls.Add(TextBox11)
        TextBox10 = New TextBox
        TextBox10.Name = "TextBox10"
        flow.Controls.Add(TextBox10)
        TextBox9 = New TextBox
        TextBox9.Name = "TextBox9"
        flow.Controls.Add(TextBox9)
        TextBox5 = New TextBox
        TextBox5.Name = "TextBox5"
        flow.Controls.Add(TextBox5)
        TextBox4 = New TextBox
        TextBox4.Name = "TextBox4"
        flow.Controls.Add(TextBox4)
        TextBox1 = New TextBox
        TextBox1.Name = "TextBox1"
        flow.Controls.Add(TextBox1)
        TextBox22 = New TextBox
        TextBox22.Name = "TextBox22"
        flow.Controls.Add(TextBox22)
        TextBox21 = New TextBox
        TextBox21.Name = "TextBox21"
        flow.Controls.Add(TextBox21)
        ComboBox3 = New ComboBox
        ComboBox3.Name = "ComboBox3"
        flow.Controls.Add(ComboBox3)
        Controls.Add(flow)
        Name = "Form_filter_moro_pardakhta"
        Text = "Form_filter_moro_pardakhta"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
