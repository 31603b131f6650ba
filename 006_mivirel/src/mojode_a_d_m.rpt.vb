Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout mojode_a_d_m.rpt, as Form_mojode_aval_dorea_m.4.vb print it.</summary>
Public Class mojode_a_d_m
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "mojode_aval_dore_m"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "mojode_a_d_m.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.mojode_a_d_m.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
