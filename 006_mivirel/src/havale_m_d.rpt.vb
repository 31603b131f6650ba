Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout havale_m_d.rpt, as Form_havala_masraf_dakhalia.5.vb print it.</summary>
Public Class havale_m_d
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "havala_masraf_dakhali2"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "havale_m_d.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.havale_m_d.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
