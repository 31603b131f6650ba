''' <summary>
''' Form_contorl_dar_pay: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_contorl_dar_pay
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox6 As TextBox

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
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
        CheckBox1 = New CheckBox
        CheckBox1.Name = "CheckBox1"
        flow.Controls.Add(CheckBox1)
        RadioButton1 = New RadioButton
        RadioButton1.Name = "RadioButton1"
        flow.Controls.Add(RadioButton1)
        CheckBox8 = New CheckBox
        CheckBox8.Name = "CheckBox8"
        flow.Controls.Add(CheckBox8)
        CheckBox4 = New CheckBox
        CheckBox4.Name = "CheckBox4"
        flow.Controls.Add(CheckBox4)
        CheckBox5 = New CheckBox
        CheckBox5.Name = "CheckBox5"
        flow.Controls.Add(CheckBox5)
        CheckBox2 = New CheckBox
        CheckBox2.Name = "CheckBox2"
        flow.Controls.Add(CheckBox2)
        TextBox5 = New TextBox
        TextBox5.Name = "TextBox5"
        flow.Controls.Add(TextBox5)
        TextBox8 = New TextBox
        TextBox8.Name = "TextBox8"
        flow.Controls.Add(TextBox8)
        TextBox12 = New TextBox
        TextBox12.Name = "TextBox12"
        flow.Controls.Add(TextBox12)
        TextBox10 = New TextBox
        TextBox10.Name = "TextBox10"
        flow.Controls.Add(TextBox10)
        TextBox9 = New TextBox
        TextBox9.Name = "TextBox9"
        flow.Controls.Add(TextBox9)
        TextBox6 = New TextBox
        TextBox6.Name = "TextBox6"
        flow.Controls.Add(TextBox6)
        Controls.Add(flow)
        Name = "Form_contorl_dar_pay"
        Text = "Form_contorl_dar_pay"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
