Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout sanad.rpt, as Form_sanada.5.vb, Form_search_sanad_kol_a.4.vb print it.</summary>
Public Class sanad
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "sanad_1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "sanad.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.sanad.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
