Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout gabz_a_r_amval.rpt, as Form_Gabz_Anbar_riyali_amval1.4.vb print it.</summary>
Public Class gabz_a_r_amval
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "g_anbar"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "gabz_a_r_amval.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.gabz_a_r_amval.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
