Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout rep_soratmali.rpt, as Form_SoratKh.vb print it.</summary>
Public Class rep_soratmali
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rep_soratmali.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.rep_soratmali.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
