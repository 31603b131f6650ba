''' <summary>
''' Form_Amare_MahaneDeh: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Amare_MahaneDeh
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents TextBoxX5 As TextBox
    Friend WithEvents TextBoxX2 As TextBox
    Friend WithEvents TextBoxX7 As TextBox
    Friend WithEvents TextBoxX3 As TextBox
    Public min_date As String = ""
    Public max_date As String = ""
    Public code_g1 As String = ""
    Public code_k1 As String = ""
    Public code_g2 As String = ""
    Public code_k2 As String = ""
    Public noe As Integer ' a number, as the pickers compare it

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        ComboBox3 = New ComboBox
        ComboBox3.Name = "ComboBox3"
        flow.Controls.Add(ComboBox3)
        TextBoxX5 = New TextBox
        TextBoxX5.Name = "TextBoxX5"
        flow.Controls.Add(TextBoxX5)
        TextBoxX2 = New TextBox
        TextBoxX2.Name = "TextBoxX2"
        flow.Controls.Add(TextBoxX2)
        TextBoxX7 = New TextBox
        TextBoxX7.Name = "TextBoxX7"
        flow.Controls.Add(TextBoxX7)
        TextBoxX3 = New TextBox
        TextBoxX3.Name = "TextBoxX3"
        flow.Controls.Add(TextBoxX3)
        Controls.Add(flow)
        Name = "Form_Amare_MahaneDeh"
        Text = "Form_Amare_MahaneDeh"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
