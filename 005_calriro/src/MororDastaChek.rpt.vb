Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout MororDastaChek.rpt, as Form_Morore_Daste_Cheka.vb print it.</summary>
Public Class MororDastaChek
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "MororDastaChek.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.MororDastaChek.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
