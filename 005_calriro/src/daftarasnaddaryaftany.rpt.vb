Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout daftarasnaddaryaftany.rpt, as Form_Kh_Daftar_As_Daryaftani.vb print it.</summary>
Public Class daftarasnaddaryaftany
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "daftarasnaddaryaftany.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.daftarasnaddaryaftany.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
