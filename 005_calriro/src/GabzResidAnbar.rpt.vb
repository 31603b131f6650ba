Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout GabzResidAnbar.rpt, as Form_DaramadTax.8.vb, Form_sorataglam2.7.vb, Form_soratvazyat.7.vb print it.</summary>
Public Class GabzResidAnbar
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "GabzResidAnbar.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.GabzResidAnbar.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
