Option Compare Text

' The servers the sending of vouchers to the national system talks to. The code named fixed
' addresses; they are read from the program's appSettings instead, and point at this machine
' (127.0.0.1) when no setting is given.
Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    ''' <summary>appSetting calriro.SamaneHost: the host of the national system's web API and site database.</summary>
    Friend Shared ReadOnly Property SamaneHost As String
        Get
            Return If(System.Configuration.ConfigurationManager.AppSettings("calriro.SamaneHost"), "127.0.0.1")
        End Get
    End Property

    ''' <summary>appSetting calriro.CentralServer: the SQL server of the central databases (CalriRoCentral, CalriRoRAD, CalriRoRADKol).</summary>
    Friend Shared ReadOnly Property CentralServer As String
        Get
            Return If(System.Configuration.ConfigurationManager.AppSettings("calriro.CentralServer"), "127.0.0.1")
        End Get
    End Property
End Class
