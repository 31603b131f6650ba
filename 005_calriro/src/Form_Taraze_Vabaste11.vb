''' <summary>
''' Form_Taraze_Vabaste11: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Taraze_Vabaste11
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBoxX3 As TextBox
    Friend WithEvents t1 As TextBox
    Friend WithEvents t2 As TextBox
    Friend WithEvents t3 As TextBox
    Friend WithEvents TextBoxX4 As TextBox
    Friend WithEvents t4 As TextBox
    Friend WithEvents t5 As TextBox
    Friend WithEvents t6 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents ComboBox29 As ComboBox
    Public noe As String = ""
    Public m1 As String = ""
    Public m2 As String = ""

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
        TextBox9 = New TextBox
        TextBox9.Name = "TextBox9"
        flow.Controls.Add(TextBox9)
        TextBox11 = New TextBox
        TextBox11.Name = "TextBox11"
        flow.Controls.Add(TextBox11)
        TextBoxX3 = New TextBox
        TextBoxX3.Name = "TextBoxX3"
        flow.Controls.Add(TextBoxX3)
        t1 = New TextBox
        t1.Name = "t1"
        flow.Controls.Add(t1)
        t2 = New TextBox
        t2.Name = "t2"
        flow.Controls.Add(t2)
        t3 = New TextBox
        t3.Name = "t3"
        flow.Controls.Add(t3)
        TextBoxX4 = New TextBox
        TextBoxX4.Name = "TextBoxX4"
        flow.Controls.Add(TextBoxX4)
        t4 = New TextBox
        t4.Name = "t4"
        flow.Controls.Add(t4)
        t5 = New TextBox
        t5.Name = "t5"
        flow.Controls.Add(t5)
        t6 = New TextBox
        t6.Name = "t6"
        flow.Controls.Add(t6)
        TextBox10 = New TextBox
        TextBox10.Name = "TextBox10"
        flow.Controls.Add(TextBox10)
        TextBox12 = New TextBox
        TextBox12.Name = "TextBox12"
        flow.Controls.Add(TextBox12)
        TextBox19 = New TextBox
        TextBox19.Name = "TextBox19"
        flow.Controls.Add(TextBox19)
        TextBox13 = New TextBox
        TextBox13.Name = "TextBox13"
        flow.Controls.Add(TextBox13)
        ComboBox2 = New ComboBox
        ComboBox2.Name = "ComboBox2"
        flow.Controls.Add(ComboBox2)
        ComboBox29 = New ComboBox
        ComboBox29.Name = "ComboBox29"
        flow.Controls.Add(ComboBox29)
        Controls.Add(flow)
        Name = "Form_Taraze_Vabaste11"
        Text = "Form_Taraze_Vabaste11"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
