''' <summary>
''' Program-wide state of the consolidated reports: the query helper, the chosen scope (province,
''' county, district, rural district, village: IdO ... IdDeh and their codes) and print choices.
''' </summary>
Public Module modPublic
    Public objDbfunctions As New ClsFunction
    ''' <summary>The scope session the reports filter on; "0" when none is chosen.</summary>
    Public IdDeh As String = "0"
    Public IdO As String = ""
    Public IdSh As String = ""
    Public IdB As String = ""
    Public IdD As String = ""
    Public IdA As String = ""
    ''' <summary>The rows of the chosen scope, bulk-copied to the server (columns added at start).</summary>
    Public dtIdDeh As New DataTable
    ''' <summary>True when the main program opens the reports for an independent consolidation.</summary>
    Public GogareshJameMostagel As Boolean
    Public mali_shardari_in_internet As Boolean
    Public id_shercat As Integer
    Public demo As Boolean
    Public dRemoteDate As Date
    Public chap_samat As Boolean
    Public noe_print As String = ""
    Public code_a As String = ""
    Public code_sh As String = ""
    Public code_b As String = ""
    Public code_da As String = ""
    Public code_dy As String = ""
    Public name_shercat As String = ""

    ''' <summary>The SQL Server sign-in the report connections use: the suite's user fensaro.</summary>
    Public Sub set_user_pasword()
        set_data.user_name = "fensaro"
        set_data.user_pas = ""
    End Sub
End Module
