Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Daftare_cheke_m_kol.rpt, as Form_chek_moshtary_a.12.vb print it.</summary>
Public Class Daftare_cheke_m_kol
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "chek_kol_m"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "Daftare_cheke_m_kol.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.Daftare_cheke_m_kol.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
