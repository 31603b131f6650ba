Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout entegal_b_a_m.rpt, as Form_entegal_anbar_m.4.vb print it.</summary>
Public Class entegal_b_a_m
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "entegal_anbar_m"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "entegal_b_a_m.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.entegal_b_a_m.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
