Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout daftare_etebarat_t.rpt, as Form_Show_Daftare_Etebarat.vb print it.</summary>
Public Class daftare_etebarat_t
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "daftar_atabarat"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "daftare_etebarat_t.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.daftare_etebarat_t.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
