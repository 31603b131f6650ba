Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Tarazname.rpt, as Form_Tarazname.vb print it.</summary>
Public Class Tarazname
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "sod"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "Tarazname.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Tarazname.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
