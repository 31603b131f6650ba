Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout SanadGathi.rpt, as Form_sanad_ha1Del.26.vb, Form_sanad_ha1a.16.vb print it.</summary>
Public Class SanadGathi
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SanadGathi.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.SanadGathi.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
