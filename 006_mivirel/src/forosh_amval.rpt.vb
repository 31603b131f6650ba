Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout forosh_amval.rpt, as Form_forosh_amval.vb print it.</summary>
Public Class forosh_amval
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "forosh_amval_show"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "forosh_amval.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.forosh_amval.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
