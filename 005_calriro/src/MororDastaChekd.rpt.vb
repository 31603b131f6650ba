Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout MororDastaChekd.rpt, as Form_Morore_Daste_Chek.vb print it.</summary>
Public Class MororDastaChekd
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "MororDastaChekd.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.MororDastaChekd.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
