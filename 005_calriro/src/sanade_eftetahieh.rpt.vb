Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout sanade_eftetahieh.rpt, as Form_sanad_aftatahe.4.vb print it.</summary>
Public Class sanade_eftetahieh
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "sanad"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "sanade_eftetahieh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.sanade_eftetahieh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
