''' <summary>
''' Miritor's program-wide state (as calriro's modPublic): the query helper, the server's date, the
''' chosen fiscal year and organisation, and the bank account codes of the accounting chart.
''' </summary>
Public Module modPublic
    ''' <summary>All callers share this one instance.</summary>
    Public objDbfunctions As New ClsFunction
    Public objtest_abarat_sharti As New test_abarat_sharti
    ''' <summary>The server's date and time, read by the main window.</summary>
    Public dRemoteDate As Date = Now
    ''' <summary>The Shamsi start year of the chosen payroll fiscal year; 0 when none is chosen.</summary>
    Public DateSalentekhabi As Integer
    ''' <summary>Names of the chosen organisation levels (as Fensaro's user scope gives them).</summary>
    Public name_a As String = ""
    Public name_sh As String = ""
    Public name_b As String = ""
    Public name_da As String = ""
    Public name_dy As String = ""
    ''' <summary>shercat.SabtHogogBadonSanadMAhGAbl: a month's pay may be entered before the previous month's voucher.</summary>
    Public SabtHogogBadonSanadMAhGAbl As Boolean
    ''' <summary>The chart-of-accounts codes (kol, moein) under which the banks' accounts sit; set by SetNoeNarmafzar.</summary>
    Public code_k_bank As Integer = 12
    Public code_m_bank As Integer
    ''' <summary>Extra condition put before "salmali" in account queries ("" = every account).</summary>
    Public ShartCodeHesab As String = ""
    ''' <summary>Extra condition on hasab_kol that keeps the bank accounts ("" = every account).</summary>
    Public shart_bank As String = ""
    ''' <summary>The receipts (daryaft) module is installed.</summary>
    Public system_daryaft As Boolean

    ''' <summary>Today's Shamsi date "yyyy/mm/dd" by the server's clock.</summary>
    Public Function DateShamsi() As String
        Return MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
    End Function

    ''' <summary>The code calls both date conversions bare as tabdil; the arguments tell which.</summary>
    Public Function tabdil(ByVal year As Integer, ByVal month As Integer, ByVal day As Integer) As String
        Return MiladiToShamsi.tabdil(year, month, day)
    End Function

    Public Function tabdil(ByVal shamsi As String) As String
        Return shamsi_to_miliadi.tabdil(shamsi)
    End Function
End Module
