Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout taraz_asli_8Jame.rpt, as Form_Show_Taraz2.7.vb print it.</summary>
Public Class taraz_asli_8Jame
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "taraz_asli_8Jame.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.taraz_asli_8Jame.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
