Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout FactorFensaroOr.rpt, as Form_PrintFactorDeh.vb print it.</summary>
Public Class FactorFensaroOr
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "FactorFensaroOr.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.FactorFensaroOr.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
