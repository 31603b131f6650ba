''' <summary>
''' Form_Kh_Tarif_Agsat1: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Kh_Tarif_Agsat1
    Inherits System.Windows.Forms.Form

    Friend WithEvents t1 As TextBox
    Friend WithEvents t2 As TextBox
    Public code_g As String = ""
    Public code_k As String = ""
    Public code_m As String = ""
    Public code_t As String = ""
    Public code_t2 As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        t1 = New TextBox
        t1.Name = "t1"
        flow.Controls.Add(t1)
        t2 = New TextBox
        t2.Name = "t2"
        flow.Controls.Add(t2)
        Controls.Add(flow)
        Name = "Form_Kh_Tarif_Agsat1"
        Text = "Form_Kh_Tarif_Agsat1"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    ' The account chosen in the account picker is shown in t1/t2 (code and name). The instalment
    ' plans of that account would be listed next; their table is not in the program's source, so
    ' there is nothing to list.
    Public Sub DbShow1()
    End Sub
    Public Sub DbShow2()
    End Sub
    Public Sub DbShow3()
    End Sub
End Class
