Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout gozareshe_mojoodye_kala_megdary2.rpt, as Form_gozaresh_Anbardaria.vb print it.</summary>
Public Class gozareshe_mojoodye_kala_megdary2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "gozareshe_mojoodye_kala_megdary2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.gozareshe_mojoodye_kala_megdary2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
