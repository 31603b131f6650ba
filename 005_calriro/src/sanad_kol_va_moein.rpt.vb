Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout sanad_kol_va_moein.rpt, as Form_chape_sanad2.4.vb print it.</summary>
Public Class sanad_kol_va_moein
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "sanad_kol"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "sanad_kol_va_moein.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.sanad_kol_va_moein.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
