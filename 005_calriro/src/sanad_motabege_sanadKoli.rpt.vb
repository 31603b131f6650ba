Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout sanad_motabege_sanadKoli.rpt, as Form_sanad_ha1Del.16.vb, Form_sanad_ha1a.10.vb print it.</summary>
Public Class sanad_motabege_sanadKoli
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "sanad_kol"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "sanad_motabege_sanadKoli.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.sanad_motabege_sanadKoli.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
