Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Sanade_ExiteAnbar.rpt, as Form_DaramadTax.8.vb, Form_sorataglam2.7.vb, Form_soratvazyat.7.vb print it.</summary>
Public Class Sanade_ExiteAnbar
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "SoratAglam1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "Sanade_ExiteAnbar.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Sanade_ExiteAnbar.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
