Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout RPTrozname_kol.rpt, as Form_dafaterhesbdari_a.3.vb print it.</summary>
Public Class RPTrozname_kol
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "daftarrozname"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "RPTrozname_kol.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.RPTrozname_kol.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
