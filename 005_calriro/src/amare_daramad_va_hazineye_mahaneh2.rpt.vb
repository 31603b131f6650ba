Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout amare_daramad_va_hazineye_mahaneh2.rpt, as Form_Amare_Mahane.3.vb print it.</summary>
Public Class amare_daramad_va_hazineye_mahaneh2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "amare_daramad_va_hazineye_mahaneh2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.amare_daramad_va_hazineye_mahaneh2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
