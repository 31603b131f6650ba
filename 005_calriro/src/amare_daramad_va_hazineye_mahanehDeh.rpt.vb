Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout amare_daramad_va_hazineye_mahanehDeh.rpt, as Form_Show_Amare_mahane.vb print it.</summary>
Public Class amare_daramad_va_hazineye_mahanehDeh
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "amare_daramad_va_hazineye_mahanehDeh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.amare_daramad_va_hazineye_mahanehDeh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
