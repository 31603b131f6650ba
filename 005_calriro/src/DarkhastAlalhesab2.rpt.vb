Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout DarkhastAlalhesab2.rpt, as Form_sanad_ha1Del.31.vb print it.</summary>
Public Class DarkhastAlalhesab2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "DarkhastAlalhesab2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.DarkhastAlalhesab2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
