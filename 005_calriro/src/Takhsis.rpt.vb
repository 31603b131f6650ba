Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Takhsis.rpt, as CachedTakhsis.Designer.vb, Form_Kh_Takhsis1.6.vb print it.</summary>
Public Class Takhsis
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Takhsis.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Takhsis.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
