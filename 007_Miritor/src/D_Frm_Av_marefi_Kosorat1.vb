Partial Public Class D_Frm_Av_marefi_Kosorat1
    Dim dt As New DataTable
    Dim s1, s2 As String
    Public code_t As Integer
    Public code_m As Integer
    Public code_k As Integer
    Public code_g As Integer
    Public code_t2 As Integer
    Public code_v1 As Integer
    Public code_v2 As Integer
    Public code_m1 As Integer
    Public code_m2 As Integer
    Public code_m3 As Integer
    Dim olaviat_kosorat As Integer
    Dim code_kosorat As Integer
    Dim allow_tabChenge As Boolean
    Dim s_estekhdam As String = ""
    Private IdEstekhdamCopy As String
    Private IdKhososiyatCoy As String
    Private salcopy As String
    Private mahcopy As String
    Private NamekosoratCopy As String
    Private Noekosorat As String
    Private NamekosoratKoliCopy As String
    Private NoekosoratCopy As String

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so code added here must come after it, or
    ''' those WithEvents fields are still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The validity month (GroupBox2, تاریخ اعتبار) is made as Combobox_chekad1; the save's checks
        ' read it as Combobox_fensaro1. One control under both names.
        Combobox_fensaro1 = Combobox_chekad1
    End Sub

End Class
