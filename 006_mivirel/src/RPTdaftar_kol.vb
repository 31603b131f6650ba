''' <summary>Report of the general ledger printed by Form_dafaterhesbdari_a.print_kol: table daftar plus the account's code, name and totals.</summary>
Public Class RPTdaftar_kol
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "RPTdaftar_kol.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.RPTdaftar_kol.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
