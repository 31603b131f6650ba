Imports System.Data.SqlClient

''' <summary>
''' Program-wide state of the main program besides the session in set_data: the query helper,
''' the signed-in user as the modules receive it, and the other servers' connections.
''' </summary>
Public Module modPublic
    Public objDbfunctions As New ClsFunction
    ''' <summary>The chosen company (shercat.id); 0 when none is chosen.</summary>
    Public id_shercat As Integer
    Public user_name As String = ""
    Public user_pas As String = ""
    Public user_name_sys As String = ""
    ''' <summary>This program's version, compared with the vendor's Table_Version.</summary>
    Public Version As String = "1"
    Public mali_shardari_in_internet As Boolean
    ''' <summary>The session mark written to User_Sys.Flag at sign-in (one session per user).</summary>
    Public FlagKarbar As Integer
    ''' <summary>
    ''' The vendor's customer database (versions, licences, SMS credit), FENSARO_Dabirkhane on the server
    ''' of appSetting Fensaro.VendorServer: this machine unless set.
    ''' </summary>
    Public cone As New SqlConnection("server=" & If(System.Configuration.ConfigurationManager.AppSettings("Fensaro.VendorServer"), "127.0.0.1") & "; database=FENSARO_Dabirkhane ;user id =fensaro ; password= ")
    ''' <summary>The central reports database (CalriRoRAD).</summary>
    Public conRAD As New SqlConnection
    ''' <summary>The warehouse database (set_data.DatabaseNameAnbar).</summary>
    Public con_Anbar As New SqlConnection
    ''' <summary>The server's date and time at start.</summary>
    Public dRemoteDate As Date
    ''' <summary>The closing backup kind, from shercat.BakupNoe.</summary>
    Public NoeBakup As Integer
    Public GogareshJameMostagel As Boolean
    ''' <summary>The customer id read at start (shercat.TIdk decrypted).</summary>
    Public TIdka As String = ""
    Public codesalmali As String = ""
    Public IdDeh As String = "0"
End Module
