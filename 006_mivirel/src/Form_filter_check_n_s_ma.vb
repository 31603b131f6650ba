''' <summary>
''' Form_filter_check_n_s_ma: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_filter_check_n_s_ma
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox61 As TextBox
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox27 As TextBox
    Public code_h As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        TextBox9 = New TextBox
        TextBox9.Name = "TextBox9"
        flow.Controls.Add(TextBox9)
        TextBox61 = New TextBox
        TextBox61.Name = "TextBox61"
        flow.Controls.Add(TextBox61)
        TextBox25 = New TextBox
        TextBox25.Name = "TextBox25"
        flow.Controls.Add(TextBox25)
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
        TextBox24 = New TextBox
        TextBox24.Name = "TextBox24"
        flow.Controls.Add(TextBox24)
        TextBox1 = New TextBox
        TextBox1.Name = "TextBox1"
        flow.Controls.Add(TextBox1)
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
        TextBox10 = New TextBox
        TextBox10.Name = "TextBox10"
        flow.Controls.Add(TextBox10)
        TextBox27 = New TextBox
        TextBox27.Name = "TextBox27"
        flow.Controls.Add(TextBox27)
        Controls.Add(flow)
        Name = "Form_filter_check_n_s_ma"
        Text = "Form_filter_check_n_s_ma"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
