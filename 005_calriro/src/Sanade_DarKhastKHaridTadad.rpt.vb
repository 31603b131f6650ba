Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Sanade_DarKhastKHaridTadad.rpt, as Form_DaramadTax.7.vb, Form_sorataglam2.6.vb print it.</summary>
Public Class Sanade_DarKhastKHaridTadad
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "SoratAglam1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "Sanade_DarKhastKHaridTadad.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Sanade_DarKhastKHaridTadad.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
