Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout SoratAglamTanlhah.rpt, as Form_DaramadTax.11.vb, Form_sorataglam2.10.vb, Form_soratvazyat.9.vb print it.</summary>
Public Class SoratAglamTanlhah
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SoratAglamTanlhah.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.SoratAglamTanlhah.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
