Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout factor_forosh.rpt, as Form_factor_forosh_a.6.vb print it.</summary>
Public Class factor_forosh
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "factor_forosh2"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "factor_forosh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.factor_forosh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
