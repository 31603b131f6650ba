Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout chek_malat_aslinewT.rpt, as Form_ChapChek1.4.vb, Form_ChapChek1a.2.vb, Form_ChapChek1a.3.vb print it.</summary>
Public Class chek_malat_aslinewT
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "chek_malat_aslinewT.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.chek_malat_aslinewT.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
