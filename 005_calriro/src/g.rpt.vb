Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout g.rpt, as Form_Tarife_Gharardad.7.vb print it.</summary>
Public Class g
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "garardad"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "g.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.g.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
