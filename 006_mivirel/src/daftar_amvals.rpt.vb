Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout daftar_amvals.rpt, as Form_gozarsh_amval.2.vb print it.</summary>
Public Class daftar_amvals
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "daftar_amval"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "daftar_amvals.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.daftar_amvals.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
