Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout RPTkol_jamsanadf_29B.rpt, as Form_Show_Dafater.10.vb print it.</summary>
Public Class RPTkol_jamsanadf_29B
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "RPTkol_jamsanadf_29B.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.RPTkol_jamsanadf_29B.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
