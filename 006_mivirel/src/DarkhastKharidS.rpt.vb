Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout DarkhastKharidS.rpt, as Form_DarkhastKharid1.6.vb, Form_DarkhastKharid2.4.vb print it.</summary>
Public Class DarkhastKharidS
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "Darkhastkharid"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "DarkhastKharidS.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.DarkhastKharidS.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
