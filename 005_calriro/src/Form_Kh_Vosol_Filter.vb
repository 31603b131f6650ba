''' <summary>
''' Form_Kh_Vosol_Filter: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Kh_Vosol_Filter
    Inherits System.Windows.Forms.Form

    Friend WithEvents t9 As TextBox
    Friend WithEvents tb1 As TextBox
    Friend WithEvents tb12 As TextBox
    Friend WithEvents t10 As TextBox
    Friend WithEvents t11 As TextBox
    Friend WithEvents tb2 As TextBox
    Friend WithEvents tb22 As TextBox
    Friend WithEvents t12 As TextBox
    Public shart As String = ""
    Public gb1 As String = ""
    Public kb1 As String = ""
    Public mb1 As String = ""
    Public gb2 As String = ""
    Public kb2 As String = ""
    Public mb2 As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        t9 = New TextBox
        t9.Name = "t9"
        flow.Controls.Add(t9)
        tb1 = New TextBox
        tb1.Name = "tb1"
        flow.Controls.Add(tb1)
        tb12 = New TextBox
        tb12.Name = "tb12"
        flow.Controls.Add(tb12)
        t10 = New TextBox
        t10.Name = "t10"
        flow.Controls.Add(t10)
        t11 = New TextBox
        t11.Name = "t11"
        flow.Controls.Add(t11)
        tb2 = New TextBox
        tb2.Name = "tb2"
        flow.Controls.Add(tb2)
        tb22 = New TextBox
        tb22.Name = "tb22"
        flow.Controls.Add(tb22)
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
