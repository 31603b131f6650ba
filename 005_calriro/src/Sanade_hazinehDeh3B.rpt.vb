Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Sanade_hazinehDeh3B.rpt, as Form_sanad_ha1a.13.vb print it.</summary>
Public Class Sanade_hazinehDeh3B
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Sanade_hazinehDeh3B.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Sanade_hazinehDeh3B.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
