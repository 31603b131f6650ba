Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Darkhastkar1.rpt, as Form_DarkhastAsAnbar.3.vb print it.</summary>
Public Class Darkhastkar1
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "DarkastKar"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "Darkhastkar1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.Darkhastkar1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
