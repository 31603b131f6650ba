Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout vosol_chek_melatA4.rpt, as Form_Kh_Nagd.12.vb, Form_Kh_Nagd.15.vb print it.</summary>
Public Class vosol_chek_melatA4
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "nagde_vagozari_daryafty1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "vosol_chek_melatA4.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.vosol_chek_melatA4.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
