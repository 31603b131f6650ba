Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout mosharekatC.rpt, as Form_Kh_Daryaft2.7.vb print it.</summary>
Public Class mosharekatC
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "daryaftmaliprint"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "mosharekatC.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.mosharekatC.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
