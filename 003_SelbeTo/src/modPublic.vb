''' <summary>
''' Program-wide state of SelbeTo besides the session in set_data: the query helper, the reporting
''' scope the pickers choose (IdDeh: the dehyarientekab session, "0" for none), the current
''' village codes and the print settings.
''' </summary>
Public Module modPublic
    Public objDbfunctions As New ClsFunction
    ''' <summary>The scope session (dehyarientekab.Id) the reports filter by; "0" when none is chosen.</summary>
    Public IdDeh As String = "0"
    ''' <summary>The province, county, district, rural district and council the pickers chose.</summary>
    Public IdO As String = ""
    Public IdSh As String = ""
    Public IdB As String = ""
    Public IdD As String = ""
    Public IdA As String = ""
    ''' <summary>The rows a picker bulk-copies into dehyarientekab (columns added at Frm_main load).</summary>
    Public dtIdDeh As New DataTable
    Public mali_shardari_in_internet As Boolean
    ''' <summary>The company (shercat.id); 0 when there is none.</summary>
    Public id_shercat As Integer
    Public name_shercat As String = ""
    Public demo As Boolean
    ''' <summary>The server's date and time at start.</summary>
    Public dRemoteDate As Date
    ''' <summary>Whether the report heading prints the council's title.</summary>
    Public chap_samat As Boolean
    ''' <summary>"n": reports go to the preview; anything else prints after a question.</summary>
    Public noe_print As String = "n"
    ''' <summary>The council whose vouchers are viewed (Form_moro_asnad / Form_sanad_h).</summary>
    Public code_a As String = ""
    Public code_sh As String = ""
    Public code_b As String = ""
    Public code_da As String = ""
    Public code_dy As String = ""

    ''' <summary>The SQL Server sign-in of the start: the suite's account unless one was passed on.</summary>
    Public Sub set_user_pasword()
        If Trim(user_name) = "" Then user_name = "fensaro"
    End Sub
End Module
