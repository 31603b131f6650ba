Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout SoratMasraf.rpt, as Form_DarkhastAsAnbar.4.vb, Form_DarkhastKar1.vb, Form_DarkhastKharid1.9.vb print it.</summary>
Public Class SoratMasraf
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SoratMasraf.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.SoratMasraf.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
