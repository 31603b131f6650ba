Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout gozareshe_tafsiliye_f_b_fo.rpt, as Form_gozaresh_factora.5.vb print it.</summary>
Public Class gozareshe_tafsiliye_f_b_fo
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "gozareshe_tafsiliye_f_b_fo.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.gozareshe_tafsiliye_f_b_fo.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
