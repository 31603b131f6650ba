Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout taed_chek.rpt, as Form_Sanad_ha1Del.24.vb, Form_sanad_ha1a.15.vb print it.</summary>
Public Class taed_chek
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "taed_chek.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.taed_chek.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
