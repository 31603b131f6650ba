Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Sanad_kol_moein_tafsily_asli_vabaste_a4_5.rpt, as Form_chape_sanad2.4.vb, Form_sanad_ha1Del.16.vb, Form_sanad_ha1a.10.vb print it.</summary>
Public Class Sanad_kol_moein_tafsily_asli_vabaste_a4_5
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "chap_sanad"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "Sanad_kol_moein_tafsily_asli_vabaste_a4_5.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Sanad_kol_moein_tafsily_asli_vabaste_a4_5.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
