''' <summary>
''' Form_Kh_Vosol_Filter: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Kh_Vosol_Filter
    Inherits System.Windows.Forms.Form

    Friend WithEvents t9 As TextBox
    Friend WithEvents t10 As TextBox
    Friend WithEvents t11 As TextBox
    Friend WithEvents t12 As TextBox
    Public shart As String = ""
    Public gb1 As String = ""
    Public kb1 As String = ""
    Public mb1 As String = ""
    Public tb1 As String = ""
    Public tb12 As String = ""
    Public gb2 As String = ""
    Public kb2 As String = ""
    Public mb2 As String = ""
    Public tb2 As String = ""
    Public tb22 As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        t9 = New TextBox
        t9.Name = "t9"
        flow.Controls.Add(t9)
        t10 = New TextBox
        t10.Name = "t10"
        flow.Controls.Add(t10)
        t11 = New TextBox
        t11.Name = "t11"
        flow.Controls.Add(t11)
        t12 = New TextBox
        t12.Name = "t12"
        flow.Controls.Add(t12)
        Controls.Add(flow)
        Name = "Form_Kh_Vosol_Filter"
        Text = "Form_Kh_Vosol_Filter"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
