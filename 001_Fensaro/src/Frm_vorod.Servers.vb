' The central server that the municipality's accounts and payroll are sent to. The code named a
' fixed address; it is read from the program's appSettings instead, and points at this machine
' (127.0.0.1) when no setting is given.
Partial Public Class Frm_vorod
    ''' <summary>appSetting Fensaro.CentralServer: the SQL server of CalriRoRADSh.</summary>
    Friend Shared ReadOnly Property CentralServer As String
        Get
            Return If(System.Configuration.ConfigurationManager.AppSettings("Fensaro.CentralServer"), "127.0.0.1")
        End Get
    End Property
End Class
