Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout gozareshe_sarresideh_chek_moshtarian.rpt, as Form_sarresid_cheka.vb, Form_sarreside_ch_ma.vb print it.</summary>
Public Class gozareshe_sarresideh_chek_moshtarian
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "chek_kol_m"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "gozareshe_sarresideh_chek_moshtarian.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.gozareshe_sarresideh_chek_moshtarian.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
