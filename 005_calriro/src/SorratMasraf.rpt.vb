Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout SorratMasraf.rpt, as Form_DaramadTax.13.vb, Form_sorataglam2.12.vb, Form_soratvazyat.10.vb print it.</summary>
Public Class SorratMasraf
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SorratMasraf.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.SorratMasraf.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
