Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Estelambaha.rpt, as Form_DaramadTax.11.vb, Form_sorataglam2.10.vb, Form_soratvazyat.8.vb print it.</summary>
Public Class Estelambaha
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Estelambaha.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Estelambaha.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
