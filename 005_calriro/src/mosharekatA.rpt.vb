Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout mosharekatA.rpt, as Form_Kh_DaryaftList.2.vb, Form_Kh_DaryaftListA.2.vb print it.</summary>
Public Class mosharekatA
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "daryaftmaliprint"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "mosharekatA.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.mosharekatA.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
