Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout bastane_hesabe_movagat.rpt, as Form_bastan_hasabDeh.vb, Form_bastan_hasabKhB.vb print it.</summary>
Public Class bastane_hesabe_movagat
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "sanad"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bastane_hesabe_movagat.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.bastane_hesabe_movagat.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
