Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout basatan_hasab_d.rpt, as Cachedbasatan_hasab_d.designer.vb, Form_bastan_hasab_a.4.vb print it.</summary>
Public Class basatan_hasab_d
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "yaft_sanad_kol"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "basatan_hasab_d.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.basatan_hasab_d.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
