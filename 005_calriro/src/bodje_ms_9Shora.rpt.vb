Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout bodje_ms_9Shora.rpt, as Form_Budget_Tafrig.3.vb print it.</summary>
Public Class bodje_ms_9Shora
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_ms_9Shora.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.bodje_ms_9Shora.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
