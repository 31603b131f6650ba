Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout sanad_mahianehGadim.rpt, as Form_chape_sanad2.4.vb print it.</summary>
Public Class sanad_mahianehGadim
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "sanad_kol"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "sanad_mahianehGadim.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.sanad_mahianehGadim.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
