Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout MororDastaChek1d.rpt, as Form_Morore_Daste_Chek.vb print it.</summary>
Public Class MororDastaChek1d
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "MororDastaChek1d.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.MororDastaChek1d.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
