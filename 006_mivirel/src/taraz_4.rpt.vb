Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout taraz_4.rpt, as Form_showTaraz4a.vb print it.</summary>
Public Class taraz_4
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "taraz_4.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.taraz_4.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
