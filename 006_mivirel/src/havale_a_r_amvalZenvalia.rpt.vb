Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout havale_a_r_amvalZenvalia.rpt, as Form_Havale_Anbar_riyali_amval.3.vb print it.</summary>
Public Class havale_a_r_amvalZenvalia
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "havale_a"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "havale_a_r_amvalZenvalia.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.havale_a_r_amvalZenvalia.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
