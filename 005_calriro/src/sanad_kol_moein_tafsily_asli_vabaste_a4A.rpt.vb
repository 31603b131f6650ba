Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout sanad_kol_moein_tafsily_asli_vabaste_a4A.rpt, as Form_chape_sanad2.5.vb print it.</summary>
Public Class sanad_kol_moein_tafsily_asli_vabaste_a4A
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "sanad_kol_moein_tafsily_asli_vabaste_a4A.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.sanad_kol_moein_tafsily_asli_vabaste_a4A.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
