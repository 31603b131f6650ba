Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Daftare_cheke_sh_v_sh.rpt, as Form_chek_sherkat_a.3.vb print it.</summary>
Public Class Daftare_cheke_sh_v_sh
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "chek_vosolshode_shercat"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "Daftare_cheke_sh_v_sh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.Daftare_cheke_sh_v_sh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
