Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout DarkhastAnbar.rpt, as Form_DarkhastAsAnbar.3.vb print it.</summary>
Public Class DarkhastAnbar
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "DarkastAnbar"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "DarkhastAnbar.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.DarkhastAnbar.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
