Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout chek_malatnew1.rpt, as Form_ChapChek1.vb print it.</summary>
Public Class chek_malatnew1
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "chek_malatnew1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.chek_malatnew1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
