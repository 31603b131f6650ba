Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout GabzResidAnbar2.rpt, as Form_DaramadTax.8.vb, Form_sorataglam2.7.vb, Form_soratvazyat.7.vb print it.</summary>
Public Class GabzResidAnbar2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "GabzResidAnbar2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.GabzResidAnbar2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
