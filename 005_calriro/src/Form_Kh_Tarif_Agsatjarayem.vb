''' <summary>
''' Form_Kh_Tarif_Agsatjarayem: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Kh_Tarif_Agsatjarayem
    Inherits System.Windows.Forms.Form

    Friend WithEvents t2 As TextBox
    Friend WithEvents t1 As TextBox
    Public dta As New DataTable
    Friend WithEvents t9 As TextBox
    Friend WithEvents t10 As TextBox
    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX
    Public code_g_daramad As String = ""
    Public code_k_daramad As String = ""
    Public code_m_daramad As String = ""
    Public code_t_daramad As String = ""
    Public code_t2_daramad As String = ""
    Public code_gv_daramad As Integer
    Public code_zv_daramad As Integer

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        t2 = New TextBox
        t2.Name = "t2"
        flow.Controls.Add(t2)
        t1 = New TextBox
        t1.Name = "t1"
        flow.Controls.Add(t1)
        t9 = New TextBox
        t9.Name = "t9"
        flow.Controls.Add(t9)
        t10 = New TextBox
        t10.Name = "t10"
        flow.Controls.Add(t10)
        GridEX1 = New Janus.Windows.GridEX.GridEX
        GridEX1.Name = "GridEX1"
        GridEX1.Size = New Size(760, 300)
        flow.Controls.Add(GridEX1)
        Controls.Add(flow)
        Name = "Form_Kh_Tarif_Agsatjarayem"
        Text = "Form_Kh_Tarif_Agsatjarayem"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
    ''' <summary>
    ''' The late-payment fines of the instalments set for this income account (code_*_daramad) and its
    ''' related group/sub-group, due from t1 to t2; callers add up column 10 of dta. The instalment
    ''' definitions (Form_Kh_Tarif_Agsat1) and their table are not in the program's source, so no plan
    ''' is stored and dta keeps its columns with no rows: no fine is added.
    ''' </summary>
    Public Sub Mohasebe(ByVal code_gv As Integer, ByVal code_zv As Integer)
        code_gv_daramad = code_gv
        code_zv_daramad = code_zv
        If dta.Columns.Count = 0 Then
            For c As Integer = 0 To 10
                dta.Columns.Add("c" & c)
            Next
        End If
        dta.Rows.Clear()
    End Sub
End Class
