Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout groh.rpt, as Form_tarif_kala_a.5.vb print it.</summary>
Public Class groh
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "groh_kala"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "groh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.groh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
