Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout gozareshe_mojoodye_Amval_megdary2s.rpt, as Form_gozaresh_Anbardaria.vb print it.</summary>
Public Class gozareshe_mojoodye_Amval_megdary2s
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "gozareshe_mojoodye_Amval_megdary2s.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.gozareshe_mojoodye_Amval_megdary2s.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
