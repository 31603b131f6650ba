Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Darkhast.rpt, as Form_Kh_Darkhast1.5.vb print it.</summary>
Public Class Darkhast
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Darkhast.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Darkhast.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
