Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout GabzDarkhastAnbar.rpt, as Form_DaramadTax.9.vb, Form_sorataglam2.8.vb, Form_soratvazyat.7.vb print it.</summary>
Public Class GabzDarkhastAnbar
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "GabzDarkhastAnbar.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.GabzDarkhastAnbar.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
