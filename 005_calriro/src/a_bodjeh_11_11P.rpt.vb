Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout a_bodjeh_11_11P.rpt, as Form_Budget_Tafrig.4.vb print it.</summary>
Public Class a_bodjeh_11_11P
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "a_bodjeh_11_11P.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.a_bodjeh_11_11P.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
