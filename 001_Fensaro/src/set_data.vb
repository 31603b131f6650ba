Imports System.Data.SqlClient
Imports System.Globalization

''' <summary>
''' The session the main program sets up at sign-in and every part reads (Fensaro.set_data.*):
''' connections, the signed-in user, the chosen company and today's date. A module, so that
''' Fensaro's own forms reach the same fields without the prefix.
''' </summary>
Public Module set_data
    ''' <summary>The chosen company's database.</summary>
    Public con As New SqlConnection
    ''' <summary>The system database (setting.ini line 2, Fensaro_Sys).</summary>
    Public con_Sys As New SqlConnection
    ''' <summary>The company database again, for the uploads that run beside the forms.</summary>
    Public conErsal As New SqlConnection
    ''' <summary>The company's image database (&lt;database&gt;Image).</summary>
    Public conImage As New SqlConnection
    ''' <summary>The company connection string, for SqlBulkCopy.</summary>
    Public constring As String = ""
    Public ServerName As String = ""
    Public databaseName As String = ""
    Public DatabaseNameAnbar As String = ""
    Public NoeShabake As Integer

    Public demo As Boolean
    Public takkarbar As Boolean
    ''' <summary>Today in the Shamsi calendar, "yyyy/mm/dd".</summary>
    Public date_roze As String = ""
    Public name_karbar As String = ""
    Public code_karbar As Integer
    Public IdKarbar As String = ""
    Public user_nameKoli As String = ""
    Public user_pasKoli As String = ""
    Public name_shercat As String = ""
    Public name_shercatAsli As String = ""
    Public DatePoshtibani As String = ""
    Public AllowUpgradesDate As String = ""
    ''' <summary>The customer id (shercat.TIdk decrypted).</summary>
    Public TIdkaB As String = ""
    Public code_a As String = ""
    Public code_sh As String = ""
    Public code_b As String = ""
    Public code_da As String = ""
    Public code_dy As String = ""
    Public id_salmali As Integer
    Public BSH As Integer
    Public shorab As String = "0"
    Public SabtDarkhatKharid As String = ""
    ''' <summary>The SMS panel account texts are sent through (appSettings Fensaro.TelSms, Fensaro.RamzSms, Fensaro.NameSms: user, password, sender number).</summary>
    Public TelSms As String = If(System.Configuration.ConfigurationManager.AppSettings("Fensaro.TelSms"), "")
    Public RamzSms As String = If(System.Configuration.ConfigurationManager.AppSettings("Fensaro.RamzSms"), "")
    Public NameSms As String = If(System.Configuration.ConfigurationManager.AppSettings("Fensaro.NameSms"), "")

    ''' <summary>The customer id.</summary>
    Public Function getidk() As String
        Return TIdkaB
    End Function

    ''' <summary>Today for the status bar: the Persian weekday and the Shamsi date.</summary>
    Public Function Getroz() As String
        Dim names() As String = {"یکشنبه", "دوشنبه", "سه شنبه", "چهارشنبه", "پنجشنبه", "جمعه", "شنبه"}
        Return names(CInt(Today.DayOfWeek)) & " " & date_roze
    End Function
End Module
