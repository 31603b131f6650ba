''' <summary>
''' SelbeTo's typed Crystal reports (no .rpt layouts exist): each is a ReportClass of the
''' CrystalDecisions stand-in that keeps the data source and parameter values the forms give it;
''' its name is the class name. bodje_*: budget forms (p proposed, ms approved, mt_p proposed
''' supplement, mt approved supplement; 1, 3, 8-11 the form numbers), taraz_*_jam: trial balances,
''' BankDeh: bank balances per council, amalkard*: performance reports.
''' </summary>
Public Class bodje_p_1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_p_3
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_p_9
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_p_10
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_ms_1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_ms_3
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_ms_9
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_ms_10
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_mt_p_1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_mt_p_3
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_mt_p_9
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_mt_p_10
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_mt_1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_mt_3
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_mt_9
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_mt_10
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_p_8
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class bodje_p_11
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class taraz_2_jam
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class taraz_4_jam
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class BankDeh
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class amare_daramad_va_hazineye_mahanehDeh
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class amalkardmahRp
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class amalkardmahRp2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class amalkard
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
