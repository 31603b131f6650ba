Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Govahikar.rpt, as Form_DaramadTax.12.vb, Form_sorataglam2.11.vb, Form_soratvazyat.9.vb print it.</summary>
Public Class Govahikar
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Govahikar.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Govahikar.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
