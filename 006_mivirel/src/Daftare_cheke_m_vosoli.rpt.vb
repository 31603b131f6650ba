Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Daftare_cheke_m_vosoli.rpt, as Form_chek_moshtary_a.9.vb print it.</summary>
Public Class Daftare_cheke_m_vosoli
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "chek_vosoly_moshtary"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "Daftare_cheke_m_vosoli.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.Daftare_cheke_m_vosoli.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
