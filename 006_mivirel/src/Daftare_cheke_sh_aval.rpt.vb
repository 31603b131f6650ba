Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Daftare_cheke_sh_aval.rpt, as Form_chek_aval_dore_sharcat_a.vb print it.</summary>
Public Class Daftare_cheke_sh_aval
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "chek_avaldore_sharkat"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "Daftare_cheke_sh_aval.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.Daftare_cheke_sh_aval.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
