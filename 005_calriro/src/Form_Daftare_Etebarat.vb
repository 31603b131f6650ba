''' <summary>
''' Form_Daftare_Etebarat: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Daftare_Etebarat
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents ComboBox1 As ComboBox
    Public s1 As String = ""
    Public s2 As String = ""
    Public code_g As String = ""
    Public code_k As String = ""
    Public code_m As String = ""
    Public code_t As String = ""
    Public code_t2 As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        TextBox5 = New TextBox
        TextBox5.Name = "TextBox5"
        flow.Controls.Add(TextBox5)
        TextBox6 = New TextBox
        TextBox6.Name = "TextBox6"
        flow.Controls.Add(TextBox6)
        ComboBox2 = New ComboBox
        ComboBox2.Name = "ComboBox2"
        flow.Controls.Add(ComboBox2)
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
        ComboBox1 = New ComboBox
        ComboBox1.Name = "ComboBox1"
        flow.Controls.Add(ComboBox1)
        Controls.Add(flow)
        Name = "Form_Daftare_Etebarat"
        Text = "Form_Daftare_Etebarat"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
