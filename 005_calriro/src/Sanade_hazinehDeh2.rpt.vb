Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Sanade_hazinehDeh2.rpt, as Form_sanad_ha1Del.20.vb print it.</summary>
Public Class Sanade_hazinehDeh2
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "sanad_kol"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "Sanade_hazinehDeh2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Sanade_hazinehDeh2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
