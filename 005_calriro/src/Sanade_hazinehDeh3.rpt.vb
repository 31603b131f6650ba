Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Sanade_hazinehDeh3.rpt, as Form_sanad_ha1Del.21.vb, Form_sanad_ha1a.12.vb print it.</summary>
Public Class Sanade_hazinehDeh3
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Sanade_hazinehDeh3.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Sanade_hazinehDeh3.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
