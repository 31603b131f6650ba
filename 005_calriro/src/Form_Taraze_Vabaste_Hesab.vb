''' <summary>
''' Form_Taraze_Vabaste_Hesab: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Taraze_Vabaste_Hesab
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents ComboBox29 As ComboBox

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        ComboBox1 = New ComboBox
        ComboBox1.Name = "ComboBox1"
        flow.Controls.Add(ComboBox1)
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
        TextBox5 = New TextBox
        TextBox5.Name = "TextBox5"
        flow.Controls.Add(TextBox5)
        TextBox6 = New TextBox
        TextBox6.Name = "TextBox6"
        flow.Controls.Add(TextBox6)
        TextBox9 = New TextBox
        TextBox9.Name = "TextBox9"
        flow.Controls.Add(TextBox9)
        TextBox10 = New TextBox
        TextBox10.Name = "TextBox10"
        flow.Controls.Add(TextBox10)
        ComboBox2 = New ComboBox
        ComboBox2.Name = "ComboBox2"
        flow.Controls.Add(ComboBox2)
        ComboBox29 = New ComboBox
        ComboBox29.Name = "ComboBox29"
        flow.Controls.Add(ComboBox29)
        Controls.Add(flow)
        Name = "Form_Taraze_Vabaste_Hesab"
        Text = "Form_Taraze_Vabaste_Hesab"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
