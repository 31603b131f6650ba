Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Rpt_Tafsily_motabege_radif2.rpt, as Form_Show_Dafater_t.7.vb print it.</summary>
Public Class Rpt_Tafsily_motabege_radif2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Rpt_Tafsily_motabege_radif2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Rpt_Tafsily_motabege_radif2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
