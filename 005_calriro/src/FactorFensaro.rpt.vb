Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout FactorFensaro.rpt, as Form_PrintFactorDeh.vb print it.</summary>
Public Class FactorFensaro
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "FactorFensaro.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.FactorFensaro.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
