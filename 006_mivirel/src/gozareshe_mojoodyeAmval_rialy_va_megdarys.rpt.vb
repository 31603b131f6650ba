Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout gozareshe_mojoodyeAmval_rialy_va_megdarys.rpt, as Form_gozaresh_Anbardaria.vb print it.</summary>
Public Class gozareshe_mojoodyeAmval_rialy_va_megdarys
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "gozareshe_mojoodyeAmval_rialy_va_megdarys.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.gozareshe_mojoodyeAmval_rialy_va_megdarys.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
