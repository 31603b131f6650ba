Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout RPTroznem_motabg_radif.rpt, as Form_dafaterhesbdari_a.3.vb print it.</summary>
Public Class RPTroznem_motabg_radif
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "yaft_sanad_kol"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "RPTroznem_motabg_radif.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.RPTroznem_motabg_radif.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
