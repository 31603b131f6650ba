Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Entegale_kala_kh.rpt, as Form_gozaresh_Anbardaria.2.vb print it.</summary>
Public Class Entegale_kala_kh
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "entegal_anbar"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "Entegale_kala_kh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.Entegale_kala_kh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
