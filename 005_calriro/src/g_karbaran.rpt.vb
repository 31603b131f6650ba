Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout g_karbaran.rpt, as Form_amalkard_karbar.vb print it.</summary>
Public Class g_karbaran
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "g_karbaran"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "g_karbaran.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.g_karbaran.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
