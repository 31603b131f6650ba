Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout bodje_p_9b.rpt, as Form_Budget_Tafrig.7.vb print it.</summary>
Public Class bodje_p_9b
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_p_9b.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.bodje_p_9b.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
