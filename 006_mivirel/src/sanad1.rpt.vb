Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout sanad1.rpt, as Form_search_sanad_kol_a.3.vb, Form_search_sanad_kol_a.4.vb print it.</summary>
Public Class sanad1
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "sanad"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "sanad1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.sanad1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
