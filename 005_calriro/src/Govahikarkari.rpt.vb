Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Govahikarkari.rpt, as Form_DaramadTax.12.vb, Form_sorataglam2.11.vb, Form_soratvazyat.10.vb print it.</summary>
Public Class Govahikarkari
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Govahikarkari.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Govahikarkari.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
