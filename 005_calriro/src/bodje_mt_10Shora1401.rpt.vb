Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout bodje_mt_10Shora1401.rpt, as Form_Budget_Tafrig.3.vb print it.</summary>
Public Class bodje_mt_10Shora1401
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_mt_10Shora1401.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.bodje_mt_10Shora1401.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
