Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Gabze_a_tafz.rpt, as Form_gozaresh_Anbardaria.4.vb print it.</summary>
Public Class Gabze_a_tafz
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "g_anbar"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "Gabze_a_tafz.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.Gabze_a_tafz.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
