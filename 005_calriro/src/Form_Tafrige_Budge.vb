''' <summary>
''' Form_Tafrige_Budge: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Tafrige_Budge
    Inherits System.Windows.Forms.Form

    Friend WithEvents t2 As TextBox
    Friend WithEvents t3 As TextBox
    Friend WithEvents t4 As TextBox
    Friend WithEvents t5 As TextBox
    Friend WithEvents ComboBox1 As ComboBox
    Public code_g1 As String = ""
    Public code_k1 As String = ""
    Public code_m1 As String = ""
    Public code_t1 As String = ""
    Public code_t12 As String = ""
    Public code_g2 As String = ""
    Public code_k2 As String = ""
    Public code_m2 As String = ""
    Public code_t2 As String = ""
    Public code_t22 As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        t2 = New TextBox
        t2.Name = "t2"
        flow.Controls.Add(t2)
        t3 = New TextBox
        t3.Name = "t3"
        flow.Controls.Add(t3)
        t4 = New TextBox
        t4.Name = "t4"
        flow.Controls.Add(t4)
        t5 = New TextBox
        t5.Name = "t5"
        flow.Controls.Add(t5)
        ComboBox1 = New ComboBox
        ComboBox1.Name = "ComboBox1"
        flow.Controls.Add(ComboBox1)
        Controls.Add(flow)
        Name = "Form_Tafrige_Budge"
        Text = "Form_Tafrige_Budge"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
