Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout MororDastaChek1.rpt, as Form_Morore_Daste_Cheka.vb print it.</summary>
Public Class MororDastaChek1
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "MororDastaChek1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.MororDastaChek1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
