Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout factor_b_kharid.rpt, as Form_factor_b_kharid_A.6.vb print it.</summary>
Public Class factor_b_kharid
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "factor_b_kharid2"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "factor_b_kharid.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.factor_b_kharid.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
