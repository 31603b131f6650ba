Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout gozareshe_asnade_hesabdari.rpt, as Form_yafte_sanad_kol.3.vb print it.</summary>
Public Class gozareshe_asnade_hesabdari
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "gozareshe_asnade_hesabdari.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.gozareshe_asnade_hesabdari.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
