Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Havale_a_kh_m.rpt, as Form_gozaresh_Anbardaria.6.vb print it.</summary>
Public Class Havale_a_kh_m
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "havale_a"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "Havale_a_kh_m.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.Havale_a_kh_m.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
