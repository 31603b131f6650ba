Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout sabte_boodjeye_mosavab.rpt, as Form_Sabte_Budge.vb print it.</summary>
Public Class sabte_boodjeye_mosavab
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "boje_kol"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "sabte_boodjeye_mosavab.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.sabte_boodjeye_mosavab.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
