' The central server that the municipality's accounts and payroll are sent to. The code named a
' fixed address; it is read from the program's appSettings instead and, when no setting is given,
' is the server the program itself uses (setting.ini line 1: this machine, 127.0.0.1).
Partial Public Class Frm_vorod
    ''' <summary>appSetting Fensaro.CentralServer: the SQL server of CalriRoRADSh.</summary>
    Friend Shared ReadOnly Property CentralServer As String
        Get
            Dim own As String = My.Forms.Frm_vorod.sting1
            Return If(System.Configuration.ConfigurationManager.AppSettings("Fensaro.CentralServer"), If(own = "", "127.0.0.1", own))
        End Get
    End Property
End Class
