Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Havale_masraf_kh.rpt, as CachedHavale_masraf_kh.vb, Form_gozaresh_Anbardaria.3.vb print it.</summary>
Public Class Havale_masraf_kh
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "havala_masraf_dakhali1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "Havale_masraf_kh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.Havale_masraf_kh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
