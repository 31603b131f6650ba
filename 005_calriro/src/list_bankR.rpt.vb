Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout list_bankR.rpt, as Form_Kh_Nagd.13.vb print it.</summary>
Public Class list_bankR
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "list_bankR.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.list_bankR.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
