Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout list_bankrizMali.rpt, as Form_Kh_Nagd.13.vb print it.</summary>
Public Class list_bankrizMali
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "nagde_vagozari_daryafty1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "list_bankrizMali.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.list_bankrizMali.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
