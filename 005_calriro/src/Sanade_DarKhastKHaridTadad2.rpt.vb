Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout Sanade_DarKhastKHaridTadad2.rpt, as Form_DaramadTax.7.vb, Form_sorataglam2.6.vb print it.</summary>
Public Class Sanade_DarKhastKHaridTadad2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Sanade_DarKhastKHaridTadad2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Sanade_DarKhastKHaridTadad2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
