Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout hasabkol.rpt, as Form_tarif_hasab_a.3.vb print it.</summary>
Public Class hasabkol
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "hasab_kol"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "hasabkol.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.hasabkol.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
