''' <summary>
''' Form_kardaks_kalaa1: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Partial Public Class Form_kardaks_kalaa1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents ComboBox5 As ComboBox
    Public c_g_k As String = ""
    Public c_m_k As String = ""
    Public t_m As Double
    Public m_v_m As Double
    Public NoeKalaAsli As Integer
    Public showprint As Boolean
    Public m_k_m As Double
    Public st1 As String = ""
    Public st2 As String = ""
    Public st3 As String = ""
    Public st4 As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        TextBox6 = New TextBox
        TextBox6.Name = "TextBox6"
        flow.Controls.Add(TextBox6)
        TextBox13 = New TextBox
        TextBox13.Name = "TextBox13"
        flow.Controls.Add(TextBox13)
        TextBox4 = New TextBox
        TextBox4.Name = "TextBox4"
        flow.Controls.Add(TextBox4)
        TextBox11 = New TextBox
        TextBox11.Name = "TextBox11"
        flow.Controls.Add(TextBox11)
        TextBox7 = New TextBox
        TextBox7.Name = "TextBox7"
        flow.Controls.Add(TextBox7)
        TextBox10 = New TextBox
        TextBox10.Name = "TextBox10"
        flow.Controls.Add(TextBox10)
        TextBox1 = New TextBox
        TextBox1.Name = "TextBox1"
        flow.Controls.Add(TextBox1)
        ComboBox5 = New ComboBox
        ComboBox5.Name = "ComboBox5"
        flow.Controls.Add(ComboBox5)
        Controls.Add(flow)
        Name = "Form_kardaks_kalaa1"
        Text = "Form_kardaks_kalaa1"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
