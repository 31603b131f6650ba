Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout bodje_p_m_9n.rpt, as Form_Budget_Tafrig.5.vb print it.</summary>
Public Class bodje_p_m_9n
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "tafrig_bodje_9;1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_p_m_9n.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.bodje_p_m_9n.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
