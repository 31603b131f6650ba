Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Rpt_Markaze_hazineh_jame_sanad_hasab.rpt, as Form_Show_Dafater.12.vb print it.</summary>
Public Class Rpt_Markaze_hazineh_jame_sanad_hasab
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Rpt_Markaze_hazineh_jame_sanad_hasab.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Rpt_Markaze_hazineh_jame_sanad_hasab.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
