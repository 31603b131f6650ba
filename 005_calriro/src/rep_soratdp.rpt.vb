Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout rep_soratdp.rpt, as Form_SoratKh.vb print it.</summary>
Public Class rep_soratdp
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rep_soratdp.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.rep_soratdp.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
