Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout dayaft.rpt, as Form_daryaft_a.4.vb print it.</summary>
Public Class dayaft
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "daryaft1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "dayaft.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.dayaft.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
