Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout daftar_amval2.rpt, as Form_gozarsh_amval.5.vb print it.</summary>
Public Class daftar_amval2
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "daftar_amval"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "daftar_amval2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.daftar_amval2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
