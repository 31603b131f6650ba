Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout mosharekatC2.rpt, as Form_Kh_Daryaft2.9.vb, Form_Kh_DaryaftList.4.vb, Form_Kh_DaryaftListA.4.vb print it.</summary>
Public Class mosharekatC2
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "daryaftmaliprint"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "mosharekatC2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.mosharekatC2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
