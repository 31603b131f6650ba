Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout a_bodjeh1_2p.rpt, as Cacheda_bodjeh1_2p.Designer.vb print it.</summary>
Public Class a_bodjeh1_2p
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "a_bodjeh1_2p.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.a_bodjeh1_2p.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
