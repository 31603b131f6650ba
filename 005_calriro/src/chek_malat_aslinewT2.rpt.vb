Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout chek_malat_aslinewT2.rpt, as Form_ChapChek1a.5.vb print it.</summary>
Public Class chek_malat_aslinewT2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "chek_malat_aslinewT2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.chek_malat_aslinewT2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
