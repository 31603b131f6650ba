Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout havale_a_r_amvalAmodiZenvalia.rpt, as Form_Havale_Anbar_riyali_amval.5.vb print it.</summary>
Public Class havale_a_r_amvalAmodiZenvalia
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "havale_a"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "havale_a_r_amvalAmodiZenvalia.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.havale_a_r_amvalAmodiZenvalia.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
