''' <summary>
''' Form_filter_chek_sh4a: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_filter_chek_sh4a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox61 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents TextBox36 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents TextBox4 As TextBox

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        TextBox61 = New TextBox
        TextBox61.Name = "TextBox61"
        flow.Controls.Add(TextBox61)
        TextBox9 = New TextBox
        TextBox9.Name = "TextBox9"
        flow.Controls.Add(TextBox9)
        TextBox25 = New TextBox
        TextBox25.Name = "TextBox25"
        flow.Controls.Add(TextBox25)
        TextBox2 = New TextBox
        TextBox2.Name = "TextBox2"
        flow.Controls.Add(TextBox2)
        TextBox12 = New TextBox
        TextBox12.Name = "TextBox12"
        flow.Controls.Add(TextBox12)
        TextBox5 = New TextBox
        TextBox5.Name = "TextBox5"
        flow.Controls.Add(TextBox5)
        TextBox33 = New TextBox
        TextBox33.Name = "TextBox33"
        flow.Controls.Add(TextBox33)
        TextBox3 = New TextBox
        TextBox3.Name = "TextBox3"
        flow.Controls.Add(TextBox3)
        TextBox32 = New TextBox
        TextBox32.Name = "TextBox32"
        flow.Controls.Add(TextBox32)
        TextBox6 = New TextBox
        TextBox6.Name = "TextBox6"
        flow.Controls.Add(TextBox6)
        TextBox31 = New TextBox
        TextBox31.Name = "TextBox31"
        flow.Controls.Add(TextBox31)
        TextBox8 = New TextBox
        TextBox8.Name = "TextBox8"
        flow.Controls.Add(TextBox8)
        TextBox29 = New TextBox
        TextBox29.Name = "TextBox29"
        flow.Controls.Add(TextBox29)
        TextBox20 = New TextBox
        TextBox20.Name = "TextBox20"
        flow.Controls.Add(TextBox20)
        TextBox17 = New TextBox
        TextBox17.Name = "TextBox17"
        flow.Controls.Add(TextBox17)
        TextBox30 = New TextBox
        TextBox30.Name = "TextBox30"
        flow.Controls.Add(TextBox30)
        TextBox14 = New TextBox
        TextBox14.Name = "TextBox14"
        flow.Controls.Add(TextBox14)
        TextBox36 = New TextBox
        TextBox36.Name = "TextBox36"
        flow.Controls.Add(TextBox36)
        TextBox7 = New TextBox
        TextBox7.Name = "TextBox7"
        flow.Controls.Add(TextBox7)
        TextBox35 = New TextBox
        TextBox35.Name = "TextBox35"
        flow.Controls.Add(TextBox35)
        TextBox4 = New TextBox
        TextBox4.Name = "TextBox4"
        flow.Controls.Add(TextBox4)
        Controls.Add(flow)
        Name = "Form_filter_chek_sh4a"
        Text = "Form_filter_chek_sh4a"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
