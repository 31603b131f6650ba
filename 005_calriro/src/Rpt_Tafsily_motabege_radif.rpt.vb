Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Rpt_Tafsily_motabege_radif.rpt, as Form_Show_Dafater.11.vb, Form_Show_Dafater.12.vb, Form_Show_Dafater_t.7.vb print it.</summary>
Public Class Rpt_Tafsily_motabege_radif
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Rpt_Tafsily_motabege_radif.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Rpt_Tafsily_motabege_radif.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
