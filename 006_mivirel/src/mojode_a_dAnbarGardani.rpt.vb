Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout mojode_a_dAnbarGardani.rpt, as Form_anbargardani.vb print it.</summary>
Public Class mojode_a_dAnbarGardani
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "mojode_aval_dore"
        End Get
    End Property

    ' The layout's table keeps the opening balance's name (its formula's), located at the stock count of goods.
    Public Overrides ReadOnly Property SourceLocation() As String
        Get
            Return "anbargardanik"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "mojode_a_dAnbarGardani.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.mojode_a_dAnbarGardani.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
