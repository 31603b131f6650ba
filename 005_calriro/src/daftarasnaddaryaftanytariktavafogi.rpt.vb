Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout daftarasnaddaryaftanytariktavafogi.rpt, as Form_Kh_Daftar_As_Daryaftani.vb print it.</summary>
Public Class daftarasnaddaryaftanytariktavafogi
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "daftarasnaddaryaftanytariktavafogi.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.daftarasnaddaryaftanytariktavafogi.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
