Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout gozaresh_morore__asnad.rpt, as Form_moro_asnad_a.vb print it.</summary>
Public Class gozaresh_morore__asnad
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "yaft_sanad_kol"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "gozaresh_morore__asnad.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.gozaresh_morore__asnad.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
