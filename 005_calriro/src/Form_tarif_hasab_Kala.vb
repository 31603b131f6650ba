''' <summary>
''' Form_tarif_hasab_Kala: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_tarif_hasab_Kala
    Inherits System.Windows.Forms.Form

    Friend WithEvents t6 As TextBox
    Friend WithEvents t1 As TextBox
    Friend WithEvents t2 As TextBox
    Friend WithEvents t3 As TextBox
    Friend WithEvents t4 As TextBox
    Friend WithEvents t5 As TextBox
    Friend WithEvents t7 As TextBox

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        t6 = New TextBox
        t6.Name = "t6"
        flow.Controls.Add(t6)
        t1 = New TextBox
        t1.Name = "t1"
        flow.Controls.Add(t1)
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
        t7 = New TextBox
        t7.Name = "t7"
        flow.Controls.Add(t7)
        Controls.Add(flow)
        Name = "Form_tarif_hasab_Kala"
        Text = "Form_tarif_hasab_Kala"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
