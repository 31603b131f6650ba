Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout RPTmoin_motabege_radif.rpt, as Form_Show_Dafater.12.vb print it.</summary>
Public Class RPTmoin_motabege_radif
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "RPTmoin_motabege_radif.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.RPTmoin_motabege_radif.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
