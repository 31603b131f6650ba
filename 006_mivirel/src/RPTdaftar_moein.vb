''' <summary>Report of the subsidiary ledger printed by Form_dafaterhesbdari_a.print_moein: table daftar plus the account's code, name and totals.</summary>
Public Class RPTdaftar_moein
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "RPTdaftar_moein.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.RPTdaftar_moein.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
