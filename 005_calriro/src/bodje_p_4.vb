Imports CrystalDecisions.CrystalReports.Engine

' The report bodje_p_4: its callers set its data source and parameters; the layout (bodje_p_4.rpt) is not held.
Public Class bodje_p_4
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_p_4.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.bodje_p_4.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
