' Holds program-wide shared state in one module: a single SQL connection and a ClsFunction
' instance, flags, bank account code defaults, filter strings and copy fields, all readable and
' writable from any form. The two properties at the end forward to set_data, so buffer and salmali
' there and here never diverge.
Imports System.Data.SqlClient
Public Module modPublic
    ''' <summary>
    ''' Created with no connection string, so one must be set before Open is called.
    ''' </summary>
    Public con_payrol As New SqlConnection
    Public objDbfunctions As New ClsFunction
    Public chap_samat As Boolean = False
    Public date_as As String
    Public date_ta As String
    Public name_a As String
    Public name_sh As String
    Public name_b As String
    Public name_da As String
    Public name_dy As String
    Public demo As Boolean = False
    Public TedadKol As Integer
    Public TedadMoein As Integer
    Public TedadT1 As Integer
    Public TedadT2 As Integer
    Public TedadV2 As Integer
    Public code_bank As String
    Public code_g_bank As Integer = 1
    Public code_k_bank As Integer = 12
    ''' <summary>
    ''' Unlike the two codes above, this has no initializer and starts at 0.
    ''' </summary>
    Public code_m_bank As Integer
    Public TagsimArgam As Integer = 1000000
    Public ArgaBe As String = ""
    ''' <summary>
    ''' With no As clause, its type is Boolean under Option Infer On and Object otherwise.
    ''' </summary>
    Public TabileArgamBeMelion = False
    Public TagsimArgamDarErsalExil As Integer = 1000000
    Public shart_bank As String
    Public shartForm_MororHesabK As String = ""
    Public shartForm_MororHesabM As String = ""
    Public shartForm_MororHesabT1 As String = ""
    Public shartForm_MororHesabT2 As String = ""
    Public shartForm_MororHesabV1 As String = ""
    Public ShartCodeHesab As String
    Public dRemoteDate As Date
    Public Form_MororHesabM As Form_MororHesab1
    Public CodeGDaramad As Integer
    Public CodeGHazine As Integer
    Public NoeShahr As String
    Public NameShahr As String
    Public NameTableVorod As String
    Public NextPrint As Boolean
    Public copy_code_s As Integer = 0
    ''' <summary>
    ''' The integer -1 is converted implicitly to the string "-1".
    ''' </summary>
    Public copy_r As String = -1
    Public copy_salmali As Integer = 0
    Public copy_codedy As String = ""
    Public copy_codeda As String = ""

    Public DastrasiKarbaranJadid As Boolean = False
    Public sal99 As Boolean = False
    Public FrmFont As String = "Tahoma"
    ''' <summary>The program folder (set_data.buffer), for the forms that name it alone.</summary>
    Public ReadOnly Property buffer As String
        Get
            Return set_data.buffer
        End Get
    End Property
    ''' <summary>The chosen fiscal year (set_data.salmali), for the forms that name it alone.</summary>
    Public Property salmali As Integer
        Get
            Return set_data.salmali
        End Get
        Set(ByVal value As Integer)
            ' Writes straight to set_data, so any reader of set_data.salmali sees the change.
            set_data.salmali = value
        End Set
    End Property
End Module
