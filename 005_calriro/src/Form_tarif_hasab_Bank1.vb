''' <summary>
''' Form_tarif_hasab_Bank1: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_tarif_hasab_Bank1
    Inherits System.Windows.Forms.Form

    Friend WithEvents c1 As ComboBox
    Friend WithEvents c2 As ComboBox
    Friend WithEvents ch1 As CheckBox
    Friend WithEvents t1 As TextBox
    Friend WithEvents t2 As TextBox
    Friend WithEvents t3 As TextBox
    Friend WithEvents t4 As TextBox
    Friend WithEvents t5 As TextBox
    Friend WithEvents t6 As TextBox
    Friend WithEvents t7 As TextBox
    Friend WithEvents t8 As TextBox
    Friend WithEvents TShSheba As TextBox
    Public h_fish As String = ""
    Public v_fish As String = ""
    Public h_date_barge As String = ""
    Public v_date_barge As String = ""
    Public h_namesh As String = ""
    Public v_namesh As String = ""
    Public h_tadavagh As String = ""
    Public v_tadavagh As String = ""
    Public h_shomarehasab As String = ""
    Public v_shomarehasab As String = ""
    Public h_namesahebhesab As String = ""
    Public v_namesahebhesab As String = ""
    Public h_address As String = ""
    Public v_address As String = ""
    Public h_telphon As String = ""
    Public v_telphon As String = ""
    Public h_date1 As String = ""
    Public v_date1 As String = ""
    Public h_shchek1 As String = ""
    Public v_shchek1 As String = ""
    Public h_shhasab1 As String = ""
    Public v_shhasab1 As String = ""
    Public h_namebank As String = ""
    Public v_namebank As String = ""
    Public h_mab1 As String = ""
    Public v_mab1 As String = ""
    Public h_daramad As String = ""
    Public v_daramad As String = ""
    Public h_mabh As String = ""
    Public v_mabh As String = ""
    Public h_shobepayin As String = ""
    Public v_shobepayin As String = ""
    Public h_malek As String = ""
    Public v_malek As String = ""
    Public h_plak As String = ""
    Public v_plak As String = ""
    Public h_Shmeli As String = ""
    Public v_Shmeli As String = ""

    Public Sub New()
        Dim flow As New FlowLayoutPanel
        flow.Dock = DockStyle.Fill
        flow.AutoScroll = True
        c1 = New ComboBox
        c1.Name = "c1"
        flow.Controls.Add(c1)
        c2 = New ComboBox
        c2.Name = "c2"
        ' The kind of account (moshakhasat_bank.noe_hasab) and the deposit-slip print format
        ' (format_chap_chek: 0 none, 1-4 the formats Form_Kh_Nagd prints), both by position.
        c1.Items.AddRange(New Object() {"جاری", "پس انداز", "سپرده"})
        c2.Items.AddRange(New Object() {"بدون فرمت", "فرمت 1", "فرمت 2", "فرمت 3", "فرمت 4"})
        flow.Controls.Add(c2)
        ch1 = New CheckBox
        ch1.Name = "ch1"
        flow.Controls.Add(ch1)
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
        t6 = New TextBox
        t6.Name = "t6"
        flow.Controls.Add(t6)
        t7 = New TextBox
        t7.Name = "t7"
        flow.Controls.Add(t7)
        t8 = New TextBox
        t8.Name = "t8"
        flow.Controls.Add(t8)
        TShSheba = New TextBox
        TShSheba.Name = "TShSheba"
        flow.Controls.Add(TShSheba)
        Controls.Add(flow)
        Name = "Form_tarif_hasab_Bank1"
        Text = "Form_tarif_hasab_Bank1"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
