Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout daryaft.rpt, as Form_Kh_Daryaft2.6.vb print it.</summary>
Public Class daryaft
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "daryaft1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "daryaft.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.daryaft.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
