Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Fish2.rpt, as Form_Kh_Fish.6.vb print it.</summary>
Public Class Fish2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Fish2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Fish2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
