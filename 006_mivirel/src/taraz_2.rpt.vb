Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout taraz_2.rpt, as Form_showTaraz2a.vb print it.</summary>
Public Class taraz_2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "taraz_2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.taraz_2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
