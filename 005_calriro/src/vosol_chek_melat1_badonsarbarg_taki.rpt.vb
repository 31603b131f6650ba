Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout vosol_chek_melat1_badonsarbarg_taki.rpt, as Form_Kh_Nagd.10.vb print it.</summary>
Public Class vosol_chek_melat1_badonsarbarg_taki
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "vosol_chek_melat1_badonsarbarg_taki.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.vosol_chek_melat1_badonsarbarg_taki.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
